Namespace SolroRa.Controls.PopupControl

    ''' <summary>
    ''' Shows a control in a borderless drop-down at a point of the screen. It closes when it loses the
    ''' focus (AutoClose) or by Close; it can fade in and can be resized from its lower right corner.
    ''' </summary>
    Public Class Popup
        Inherits ToolStripDropDown

        Private Const Grip As Integer = 8
        Private ReadOnly _host As ToolStripControlHost
        Private WithEvents _fade As New Timer With {.Interval = 20}
        Private _targetOpacity As Double = 1
        Private _dragFrom As Point?

        Public Sub New(ByVal content As Control)
            Padding = Padding.Empty
            Margin = Padding.Empty
            AutoSize = False
            DropShadowEnabled = False
            _host = New ToolStripControlHost(content) With {.AutoSize = False, .ControlAlign = ContentAlignment.TopLeft, .Margin = Padding.Empty, .Padding = Padding.Empty}
            Items.Add(_host)
            ' Mono's host disposes its control from the finalizer too, which fails once the display is gone at exit.
            GC.SuppressFinalize(_host)
            Size = content.Size
            AddHandler content.MouseDown, AddressOf OnContentMouseDown
            AddHandler content.MouseMove, AddressOf OnContentMouseMove
            AddHandler content.MouseUp, Sub() _dragFrom = Nothing
        End Sub

        ''' <summary>Whether Show gives the content the focus.</summary>
        Public Property FocusOnOpen As Boolean = True
        Public Property UseFadeEffect As Boolean
        Public Property Resizable As Boolean

        ''' <summary>Kept between 0 and 1 as on Windows, so that a fade that steps past 0 ends at 0 (Mono's drop-down keeps any value).</summary>
        Public Shadows Property Opacity As Double
            Get
                Return MyBase.Opacity
            End Get
            Set(ByVal value As Double)
                MyBase.Opacity = Math.Max(0, Math.Min(1, value))
            End Set
        End Property

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            If _host IsNot Nothing Then _host.Size = New Size(Width - Padding.Horizontal, Height - Padding.Vertical)
        End Sub

        Protected Overrides Sub OnOpening(ByVal e As System.ComponentModel.CancelEventArgs)
            If UseFadeEffect Then
                _targetOpacity = If(Opacity > 0, Opacity, 1)
                Opacity = 0.05
                _fade.Start()
            End If
            MyBase.OnOpening(e)
        End Sub

        Protected Overrides Sub OnOpened(ByVal e As EventArgs)
            MyBase.OnOpened(e)
            If FocusOnOpen Then _host.Control.Focus()
        End Sub

        Private Sub _fade_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _fade.Tick
            Opacity = Math.Min(_targetOpacity, Opacity + 0.1)
            If Opacity >= _targetOpacity Then _fade.Stop()
        End Sub

        Private Function InGrip(ByVal p As Point) As Boolean
            Return Resizable AndAlso p.X >= _host.Control.Width - Grip AndAlso p.Y >= _host.Control.Height - Grip
        End Function

        Private Sub OnContentMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left AndAlso InGrip(e.Location) Then _dragFrom = Cursor.Position
        End Sub

        Private Sub OnContentMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            _host.Control.Cursor = If(InGrip(e.Location) OrElse _dragFrom.HasValue, Cursors.SizeNWSE, Cursors.Default)
            If Not _dragFrom.HasValue Then Return
            Dim now As Point = Cursor.Position
            Size = New Size(Math.Max(Grip * 4, Width + now.X - _dragFrom.Value.X), Math.Max(Grip * 4, Height + now.Y - _dragFrom.Value.Y))
            _dragFrom = now
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _fade.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
