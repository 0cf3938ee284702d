Imports System.Drawing.Drawing2D

Namespace SolroRa.Controls

    ''' <summary>A ring of spokes that spins while Active, the brightest spoke leading.</summary>
    Public Class LoadingCircle
        Inherits Control

        Public Enum StylePresets
            MacOSX
            Firefox
            IE7
            Ripple
            Custom
        End Enum

        Private WithEvents _timer As New Timer With {.Interval = 80}
        Private _position As Integer
        Private _color As Color = Color.DarkGray
        Private _preset As StylePresets = StylePresets.Custom

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
        End Sub

        Public Property InnerCircleRadius As Integer = 8
        Public Property OuterCircleRadius As Integer = 10
        Public Property NumberSpoke As Integer = 10
        Public Property SpokeThickness As Integer = 4

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Milliseconds between two steps of the spin.</summary>
        Public Property RotationSpeed As Integer
            Get
                Return _timer.Interval
            End Get
            Set(ByVal value As Integer)
                If value > 0 Then _timer.Interval = value
            End Set
        End Property

        Public Property Active As Boolean
            Get
                Return _timer.Enabled
            End Get
            Set(ByVal value As Boolean)
                _timer.Enabled = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Sets the radii, spokes and thickness of a known look.</summary>
        Public Property StylePreset As StylePresets
            Get
                Return _preset
            End Get
            Set(ByVal value As StylePresets)
                _preset = value
                Select Case value
                    Case StylePresets.MacOSX : SetShape(5, 11, 12, 2)
                    Case StylePresets.Firefox : SetShape(6, 7, 9, 4)
                    Case StylePresets.IE7 : SetShape(8, 9, 24, 4)
                    Case StylePresets.Ripple : SetShape(4, 12, 16, 3)
                End Select
            End Set
        End Property

        Private Sub SetShape(ByVal inner As Integer, ByVal outer As Integer, ByVal spokes As Integer, ByVal thickness As Integer)
            InnerCircleRadius = inner
            OuterCircleRadius = outer
            NumberSpoke = spokes
            SpokeThickness = thickness
            Invalidate()
        End Sub

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            _position = (_position + 1) Mod Math.Max(1, NumberSpoke)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If NumberSpoke <= 0 Then Return
            e.Graphics.SmoothingMode = SmoothingMode.HighQuality
            Dim centre As New PointF(Width / 2.0F, Height / 2.0F)
            For i As Integer = 0 To NumberSpoke - 1
                ' The spoke at the current position is the brightest; the ones behind it fade out.
                Dim age As Integer = (_position - i + NumberSpoke) Mod NumberSpoke
                Dim alpha As Integer = If(Active, CInt(255 * (1 - age / NumberSpoke)), 90)
                Dim angle As Double = Math.PI * 2 * i / NumberSpoke
                Dim cos As Single = CSng(Math.Cos(angle)), sin As Single = CSng(Math.Sin(angle))
                Using pen As New Pen(Color.FromArgb(Math.Max(alpha, 30), _color), SpokeThickness) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round}
                    e.Graphics.DrawLine(pen, centre.X + cos * InnerCircleRadius, centre.Y + sin * InnerCircleRadius, centre.X + cos * OuterCircleRadius, centre.Y + sin * OuterCircleRadius)
                End Using
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A loading circle on a tool strip or menu.</summary>
    Public Class LoadingCircleToolStripMenuItem
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New LoadingCircle With {.BackColor = Color.Transparent})
        End Sub

        Public ReadOnly Property LoadingCircleControl As LoadingCircle
            Get
                Return DirectCast(Control, LoadingCircle)
            End Get
        End Property
    End Class

End Namespace
