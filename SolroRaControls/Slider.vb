Namespace SolroRa.ControlsV

    ''' <summary>
    ''' A slider of Range positions centred on 0 (Range 5 gives -2 to 2), moved by Steps with the
    ''' mouse (click or drag) or the arrow keys; ValueChanged tells the new value.
    ''' </summary>
    Public Class KryptonSlider
        Inherits Control

        Public Class SliderEventArgs
            Inherits EventArgs

            Public ReadOnly Property OldValue As Integer
            Public ReadOnly Property NewValue As Integer

            Public Sub New(ByVal oldValue As Integer, ByVal newValue As Integer)
                Me.OldValue = oldValue
                Me.NewValue = newValue
            End Sub
        End Class

        Public Event ValueChanged(ByVal sender As KryptonSlider, ByVal e As SliderEventArgs)

        Private _range As Integer = 5
        Private _value As Integer

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
            Size = New Size(125, 16)
        End Sub

        Public Property Steps As Integer = 1

        Public Property Range As Integer
            Get
                Return _range
            End Get
            Set(ByVal value As Integer)
                _range = Math.Max(1, value)
                Me.Value = _value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property Minimum As Integer
            Get
                Return -((_range - 1) \ 2)
            End Get
        End Property

        Private ReadOnly Property Maximum As Integer
            Get
                Return Minimum + _range - 1
            End Get
        End Property

        ''' <summary>The position; setting it raises no ValueChanged, which tells the user's moves only.</summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal value As Integer)
                _value = Math.Max(Minimum, Math.Min(Maximum, value))
                Invalidate()
            End Set
        End Property

        Private Sub UserMove(ByVal newValue As Integer)
            Dim old As Integer = _value
            Value = newValue
            If _value <> old Then RaiseEvent ValueChanged(Me, New SliderEventArgs(old, _value))
        End Sub

        Private Function XOf(ByVal v As Integer) As Integer
            Dim track As Integer = Width - 12
            Return 6 + If(_range > 1, CInt(track * (v - Minimum) / (_range - 1)), track \ 2)
        End Function

        Private Sub MoveTo(ByVal x As Integer)
            Dim track As Integer = Math.Max(1, Width - 12)
            Dim v As Integer = Minimum + CInt(Math.Round((x - 6) * (_range - 1) / track))
            UserMove(CInt(Math.Round(v / CDbl(Math.Max(1, Steps)))) * Math.Max(1, Steps))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button = MouseButtons.Left Then MoveTo(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then MoveTo(e.X)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.Left OrElse keyData = Keys.Right OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Left Then UserMove(_value - Steps)
            If e.KeyCode = Keys.Right Then UserMove(_value + Steps)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, 6, y, Width - 6, y)
            For v As Integer = Minimum To Maximum
                e.Graphics.DrawLine(If(v = 0, SystemPens.ControlText, SystemPens.ControlDark), XOf(v), y - If(v = 0, 4, 2), XOf(v), y + If(v = 0, 4, 2))
            Next
            Dim thumb As New Rectangle(XOf(_value) - 4, y - 6, 8, 12)
            e.Graphics.FillRectangle(If(Enabled, SystemBrushes.Highlight, SystemBrushes.ControlDark), thumb)
            e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, thumb)
        End Sub
    End Class

    ''' <summary>A KryptonSlider on a tool strip.</summary>
    Public Class KryptonSliderBar
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New KryptonSlider With {.BackColor = Color.Transparent})
        End Sub

        Public ReadOnly Property Tracker As KryptonSlider
            Get
                Return DirectCast(Control, KryptonSlider)
            End Get
        End Property

        Public Property Value As Integer
            Get
                Return Tracker.Value
            End Get
            Set(ByVal value As Integer)
                Tracker.Value = value
            End Set
        End Property
    End Class

End Namespace
