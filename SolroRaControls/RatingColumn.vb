Namespace SolroRa.Controls.DataViewColumns

    ''' <summary>A grid column showing its number (0 to 5) as stars; a click on a star sets the rating unless the cell is read-only.</summary>
    Public Class RatingColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New RatingCell())
        End Sub
    End Class

    Public Class RatingCell
        Inherits DataGridViewTextBoxCell

        Public Const Stars As Integer = 5

        Public Sub New()
            ValueType = GetType(Integer)
        End Sub

        Private Shared Function Rating(ByVal value As Object) As Integer
            Dim n As Double
            If value Is Nothing OrElse IsDBNull(value) OrElse Not Double.TryParse(value.ToString(), n) Then Return 0
            Return CInt(Math.Max(0, Math.Min(Stars, Math.Round(n))))
        End Function

        Private Shared Function StarBounds(ByVal cell As Rectangle, ByVal index As Integer) As Rectangle
            Dim side As Integer = Math.Max(4, Math.Min(cell.Height - 4, (cell.Width - 4) \ Stars))
            Return New Rectangle(cell.Left + 2 + index * side, cell.Top + (cell.Height - side) \ 2, side, side)
        End Function

        Private Shared Function StarShape(ByVal r As Rectangle) As PointF()
            Dim pts(9) As PointF
            For i As Integer = 0 To 9
                Dim radius As Double = If(i Mod 2 = 0, r.Width / 2.0, r.Width / 5.0)
                Dim angle As Double = -Math.PI / 2 + i * Math.PI / 5
                pts(i) = New PointF(CSng(r.Left + r.Width / 2.0 + radius * Math.Cos(angle)), CSng(r.Top + r.Height / 2.0 + radius * Math.Sin(angle)))
            Next
            Return pts
        End Function

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, String.Empty, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            Dim filled As Integer = Rating(value)
            graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For i As Integer = 0 To Stars - 1
                Dim shape As PointF() = StarShape(StarBounds(cellBounds, i))
                If i < filled Then graphics.FillPolygon(Brushes.Gold, shape)
                graphics.DrawPolygon(Pens.DarkGoldenrod, shape)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnMouseClick(e)
            If DataGridView Is Nothing OrElse [ReadOnly] OrElse DataGridView.ReadOnly Then Return
            Dim local As Rectangle = DataGridView.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            local.Location = Point.Empty
            For i As Integer = 0 To Stars - 1
                If e.X < StarBounds(local, i).Right Then
                    ' A click on the only lit star clears the rating.
                    Dim newValue As Integer = If(Rating(Value) = i + 1 AndAlso i = 0, 0, i + 1)
                    Value = newValue
                    DataGridView.NotifyCurrentCellDirty(True)
                    Return
                End If
            Next
        End Sub
    End Class

End Namespace
