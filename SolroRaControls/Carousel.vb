' Stand-in for the maker's WPF carousel view (Mono has no WPF): it keeps the pages, selection, caption and
' gradient colours the main window gives it, without drawing them.
Namespace SolroRa.Controls
    Public Class Carousel
        Private ReadOnly _elementFlow As New System.Windows.Controls.Primitives.Selector
        Private ReadOnly _txtBookmark As New System.Windows.Controls.TextBlock
        Private ReadOnly _gradientUpperTop As New System.Windows.Media.GradientStop
        Private ReadOnly _gradientUpperBottom As New System.Windows.Media.GradientStop
        Private ReadOnly _gradientBottom As New System.Windows.Media.GradientStop

        Public Property Tag As Object

        Public Function GetElementFlow() As System.Windows.Controls.Primitives.Selector
            Return _elementFlow
        End Function

        Public Function GetTxtBookmark() As System.Windows.Controls.TextBlock
            Return _txtBookmark
        End Function

        Public Function GetGradientUpperTop() As System.Windows.Media.GradientStop
            Return _gradientUpperTop
        End Function

        Public Function GetGradientUpperBottom() As System.Windows.Media.GradientStop
            Return _gradientUpperBottom
        End Function

        Public Function GetGradientBottom() As System.Windows.Media.GradientStop
            Return _gradientBottom
        End Function
    End Class
End Namespace
