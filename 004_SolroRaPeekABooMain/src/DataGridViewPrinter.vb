Imports System.Drawing.Printing

''' <summary>
''' Prints a grid page by page: the title, the column headers and as many rows as fit, the visible
''' columns scaled down to the page width. PrintPage calls DrawDataGridView until it returns False.
''' </summary>
Friend NotInheritable Class DataGridViewPrinter
    Private ReadOnly m_Grid As DataGridView
    Private ReadOnly m_Document As PrintDocument
    Private ReadOnly m_Center, m_HasTitle, m_Paging As Boolean
    Private ReadOnly m_Title As String
    Private ReadOnly m_TitleFont As Font
    Private ReadOnly m_TitleColor As Color
    Private m_Row, m_Page As Integer

    ''' <summary>
    ''' withPaging adds the page number under each page.
    ''' </summary>
    Friend Sub New(ByVal grid As DataGridView, ByVal document As PrintDocument, ByVal printAtCenter As Boolean, ByVal hasTitle As Boolean, ByVal title As String, ByVal titleFont As Font, ByVal titleColor As Color, ByVal withPaging As Boolean)
        m_Grid = grid : m_Document = document : m_Center = printAtCenter : m_HasTitle = hasTitle
        m_Title = title : m_TitleFont = titleFont : m_TitleColor = titleColor : m_Paging = withPaging
    End Sub

    ''' <summary>
    ''' Draws the next page; True while rows remain for another page.
    ''' </summary>
    Friend Function DrawDataGridView(ByVal g As Graphics) As Boolean
        Dim ps As PageSettings = m_Document.DefaultPageSettings
        Dim left As Single = ps.Margins.Left, top As Single = ps.Margins.Top
        Dim width As Single = ps.Bounds.Width - ps.Margins.Left - ps.Margins.Right
        Dim bottom As Single = ps.Bounds.Height - ps.Margins.Bottom
        Dim cols As List(Of DataGridViewColumn) = m_Grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim total As Single = Math.Max(1, cols.Sum(Function(c) c.Width))
        Dim scale As Single = Math.Min(1.0F, width / total)
        If m_Center Then left += (width - total * scale) / 2
        Dim font As Font = m_Grid.DefaultCellStyle.Font
        If font Is Nothing Then font = m_Grid.Font
        Dim fmt As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter, .LineAlignment = StringAlignment.Center}
        m_Page += 1
        If m_HasTitle Then
            Using b As New SolidBrush(m_TitleColor)
                g.DrawString(m_Title, m_TitleFont, b, New RectangleF(left, top, total * scale, m_TitleFont.GetHeight(g)), New StringFormat With {.Alignment = StringAlignment.Center})
            End Using
            top += m_TitleFont.GetHeight(g) + 10
        End If
        Dim rowHeight As Single = font.GetHeight(g) + 6
        Dim cells As Action(Of Func(Of DataGridViewColumn, String), Boolean) =
            Sub(text, header)
                Dim x As Single = left
                For Each c As DataGridViewColumn In cols
                    Dim r As New RectangleF(x, top, c.Width * scale, rowHeight)
                    If header Then g.FillRectangle(Brushes.LightGray, r)
                    g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height)
                    g.DrawString(text(c), font, Brushes.Black, r, fmt)
                    x += r.Width
                Next
                top += rowHeight
            End Sub
        cells(Function(c) c.HeaderText, True)
        Dim more As Boolean = False
        Do While m_Row < m_Grid.Rows.Count
            Dim row As DataGridViewRow = m_Grid.Rows(m_Row)
            If Not row.IsNewRow Then
                If top + rowHeight > bottom Then
                    more = True
                    Exit Do
                End If
                cells(Function(c) Convert.ToString(row.Cells(c.Index).FormattedValue), False)
            End If
            m_Row += 1
        Loop
        If m_Paging Then g.DrawString(m_Page.ToString(), font, Brushes.Black, left, bottom + 4)
        If Not more Then
            m_Row = 0
            m_Page = 0
        End If
        Return more
    End Function
End Class
