Imports System.Drawing.Printing

Namespace SolroRa.ControlsV

    ''' <summary>A flat button showing a green arrow before its text, as a link to a choice of a dialog.</summary>
    Public Class CommandLink
        Inherits Button

        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
            FlatAppearance.MouseOverBackColor = Color.FromArgb(229, 241, 251)
            TextAlign = ContentAlignment.MiddleLeft
            Padding = New Padding(28, 0, 0, 0)
            Font = New Font(Font.FontFamily, 9.75!)
            ForeColor = Color.FromArgb(21, 28, 85)
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = Height \ 2
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim ink As Color = If(Enabled, Color.ForestGreen, SystemColors.GrayText)
            Using pen As New Pen(ink, 3), head As New SolidBrush(ink)
                e.Graphics.DrawLine(pen, 6, y, 14, y)
                e.Graphics.FillPolygon(head, {New Point(13, y - 6), New Point(21, y), New Point(13, y + 6)})
            End Using
        End Sub
    End Class

    ''' <summary>A progress bar that writes its percentage, or its Text, over the bar.</summary>
    Public Class ProgressBarEx
        Inherits ProgressBar

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim r As New Rectangle(0, 0, Width, Height)
            If ProgressBarRenderer.IsSupported Then ProgressBarRenderer.DrawHorizontalBar(e.Graphics, r) Else e.Graphics.FillRectangle(SystemBrushes.Control, r)
            Dim fraction As Double = If(Maximum > Minimum, (Value - Minimum) / CDbl(Maximum - Minimum), 0)
            e.Graphics.FillRectangle(SystemBrushes.Highlight, 1, 1, CInt((Width - 2) * fraction), Height - 2)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            TextRenderer.DrawText(e.Graphics, If(String.IsNullOrEmpty(Text), CInt(fraction * 100) & "%", Text), Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A grid column whose cells show their number (0 to 100) as a bar with the percentage.</summary>
    Public Class DataGridViewProgressColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New DataGridViewProgressCell())
        End Sub
    End Class

    Public Class DataGridViewProgressCell
        Inherits DataGridViewTextBoxCell

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, String.Empty, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            Dim percent As Double
            If value Is Nothing OrElse IsDBNull(value) OrElse Not Double.TryParse(value.ToString(), percent) Then Return
            percent = Math.Max(0, Math.Min(100, percent))
            Dim bar As New Rectangle(cellBounds.X + 2, cellBounds.Y + 3, cellBounds.Width - 5, cellBounds.Height - 7)
            graphics.FillRectangle(Brushes.YellowGreen, bar.X, bar.Y, CInt(bar.Width * percent / 100), bar.Height)
            graphics.DrawRectangle(Pens.DarkGray, bar)
            TextRenderer.DrawText(graphics, percent.ToString("0.#") & "%", cellStyle.Font, bar, cellStyle.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A rich text box that prints its text onto the pages of a PrintDocument.</summary>
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>Prints the characters from charFrom (up to charTo) that fit in the page's margins; returns the index of the first one left over.</summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            Dim rest As String = Text.Substring(charFrom, Math.Max(0, Math.Min(charTo, Text.Length) - charFrom))
            Dim area As RectangleF = e.MarginBounds
            Dim fitted, lines As Integer
            Using format As New StringFormat(StringFormat.GenericTypographic) With {.Trimming = StringTrimming.Word}
                e.Graphics.MeasureString(rest, Font, area.Size, format, fitted, lines)
                Using ink As New SolidBrush(ForeColor)
                    e.Graphics.DrawString(rest.Substring(0, fitted), Font, ink, area, format)
                End Using
            End Using
            Return charFrom + fitted
        End Function
    End Class

    ''' <summary>The route tracer the program keeps a field of; nothing calls it, so it holds nothing.</summary>
    Public Class Tracert
        Inherits System.ComponentModel.Component
    End Class

End Namespace
