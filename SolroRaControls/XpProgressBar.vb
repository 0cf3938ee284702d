Imports System.Drawing.Drawing2D

Namespace SolroRa.Controls

    Public Enum GradientMode
        ''' <summary>Light in the middle, darker toward the top and bottom edges.</summary>
        Y
        ''' <summary>Dark at the bottom, light at the top.</summary>
        Up
    End Enum

    ''' <summary>A progress bar drawn as steps of a gradient bar, with its text (or the percentage) over it.</summary>
    Public Class XpProgressBar
        Inherits Control

        Private _position As Integer
        Private _min As Integer
        Private _max As Integer = 100

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property ColorBackGround As Color = Color.White
        Public Property ColorBarBorder As Color = Color.FromArgb(170, 240, 170)
        Public Property ColorBarCenter As Color = Color.FromArgb(10, 150, 10)
        Public Property ColorText As Color = Color.Black
        Public Property GradientStyle As GradientMode = GradientMode.Y
        Public Property SteepDistance As Byte = 2
        Public Property SteepWidth As Byte = 6
        Public Property TextShadow As Boolean = True

        Public Property PositionMin As Integer
            Get
                Return _min
            End Get
            Set(ByVal value As Integer)
                _min = value
                Invalidate()
            End Set
        End Property

        Public Property PositionMax As Integer
            Get
                Return _max
            End Get
            Set(ByVal value As Integer)
                _max = value
                Invalidate()
            End Set
        End Property

        Public Property Position As Integer
            Get
                Return _position
            End Get
            Set(ByVal value As Integer)
                _position = Math.Max(_min, Math.Min(_max, value))
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(ColorBackGround)
            Dim inner As New Rectangle(1, 1, Width - 3, Height - 3)
            If inner.Width <= 0 OrElse inner.Height <= 0 Then Return
            Dim fraction As Double = If(_max > _min, (_position - _min) / CDbl(_max - _min), 0)
            Dim filled As Integer = CInt(inner.Width * fraction)
            If filled > 0 Then
                Using brush As New LinearGradientBrush(inner, ColorBarBorder, ColorBarCenter, LinearGradientMode.Vertical)
                    If GradientStyle = GradientMode.Y Then
                        brush.InterpolationColors = New ColorBlend() With {.Colors = {ColorBarBorder, ColorBarCenter, ColorBarBorder}, .Positions = {0.0F, 0.5F, 1.0F}}
                    Else
                        brush.LinearColors = {ColorBarBorder, ColorBarCenter}
                    End If
                    Dim stepWidth As Integer = Math.Max(1, CInt(SteepWidth))
                    ' The bar is drawn as steps of SteepWidth pixels with SteepDistance pixels between them.
                    Dim x As Integer = inner.Left
                    While x < inner.Left + filled
                        g.FillRectangle(brush, x, inner.Top, Math.Min(stepWidth, inner.Left + filled - x), inner.Height)
                        x += stepWidth + SteepDistance
                    End While
                End Using
            End If
            Using pen As New Pen(ColorBarBorder)
                g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
            Dim caption As String = If(String.IsNullOrEmpty(Text), CInt(fraction * 100) & "%", Text)
            Dim format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            If TextShadow Then
                Using shadow As New SolidBrush(Color.FromArgb(90, Color.Black))
                    g.DrawString(caption, Font, shadow, New RectangleF(1, 1, Width, Height), format)
                End Using
            End If
            Using text As New SolidBrush(ColorText)
                g.DrawString(caption, Font, text, New RectangleF(0, 0, Width, Height), format)
            End Using
        End Sub
    End Class

End Namespace
