Imports ComponentFactory.Krypton.Toolkit

Namespace SolroRa.Controls.OutlookStyleControls

    ''' <summary>
    ''' A grid that shows the rows of a data table and, once a column header is clicked, groups them by
    ''' that column as Outlook does: a heading row per value (with ExpandIcon or CollapseIcon) that shows
    ''' or hides its rows when clicked.
    ''' </summary>
    Public Class OutlookGrid
        Inherits KryptonDataGridView

        Private _table As DataTable

        Public Property ExpandIcon As Image
        Public Property CollapseIcon As Image

        ''' <summary>Shows the rows of the table named dataMember (the first table when there is none of that name).</summary>
        Public Sub BindData(ByVal dataSource As DataSet, ByVal dataMember As String)
            _table = If(dataSource.Tables.Contains(dataMember), dataSource.Tables(dataMember), If(dataSource.Tables.Count > 0, dataSource.Tables(0), Nothing))
            Rows.Clear()
            Columns.Clear()
            If _table Is Nothing Then Return
            For Each c As DataColumn In _table.Columns
                Columns(Columns.Add(c.ColumnName, c.Caption)).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            For Each r As DataRow In _table.Rows
                Rows.Add(r.ItemArray)
            Next
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If _table Is Nothing OrElse e.ColumnIndex >= _table.Columns.Count Then Return
            Rows.Clear()
            For Each group In _table.Rows.Cast(Of DataRow)().GroupBy(Function(r) r(e.ColumnIndex).ToString()).OrderBy(Function(g) g.Key)
                Dim heading As Integer = Rows.Add()
                Rows(heading).Tag = True
                Rows(heading).Cells(0).Value = String.Format("{0}: {1} ({2})", Columns(e.ColumnIndex).HeaderText, group.Key, group.Count())
                Rows(heading).DefaultCellStyle.Font = New Font(Font, FontStyle.Bold)
                Rows(heading).DefaultCellStyle.BackColor = SystemColors.ControlLight
                Rows(heading).DefaultCellStyle.Padding = New Padding(20, 0, 0, 0)
                For Each r As DataRow In group
                    Rows.Add(r.ItemArray)
                Next
            Next
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex < 0 OrElse Rows(e.RowIndex).Tag Is Nothing Then Return
            Dim expanded As Boolean = CBool(Rows(e.RowIndex).Tag)
            Rows(e.RowIndex).Tag = Not expanded
            CurrentCell = Nothing
            Dim i As Integer = e.RowIndex + 1
            While i < Rows.Count AndAlso Rows(i).Tag Is Nothing
                Rows(i).Visible = Not expanded
                i += 1
            End While
        End Sub

        Protected Overrides Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If Rows(e.RowIndex).Tag Is Nothing Then Return
            Dim icon As Image = If(CBool(Rows(e.RowIndex).Tag), CollapseIcon, ExpandIcon)
            Dim left As Integer = e.RowBounds.Left + If(RowHeadersVisible, RowHeadersWidth, 0) + 2
            If icon IsNot Nothing Then
                e.Graphics.DrawImage(icon, left, e.RowBounds.Top + (e.RowBounds.Height - 16) \ 2, 16, 16)
            Else
                TextRenderer.DrawText(e.Graphics, If(CBool(Rows(e.RowIndex).Tag), "-", "+"), Font, New Rectangle(left, e.RowBounds.Top, 16, e.RowBounds.Height), ForeColor)
            End If
        End Sub
    End Class

End Namespace
