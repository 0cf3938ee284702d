Imports System.IO
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.Bookmarks

''' <summary>
''' The thumbnail view: the page image of one bookmark above its name, address, last visit and notes.
''' A left click asks its popup to close (CloseParent); its menu picks the thumbnail size (ItemSelected
''' "Thumbnail", as the panel's size items do).
''' </summary>
Friend Class ToolTipView
    Inherits UserControl

    Friend Event CloseParent As EventHandler
    Friend Event ItemSelected As SearchPanel.ItemSelectedHandler

    Private ReadOnly picPage As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Private ReadOnly lblDetails As New Label With {.Dock = DockStyle.Bottom, .Height = 100, .AutoEllipsis = True}
    Private m_Bookmark As peek_bookmarksRow

    Public Sub New()
        ' The bottom padding leaves the popup's resize grip uncovered.
        Padding = New Padding(4, 4, 4, 8)
        Controls.Add(picPage)
        Controls.Add(lblDetails)
        ContextMenuStrip = New ContextMenuStrip
        For Each strSize As String In {"Large", "Medium", "Small"}
            ContextMenuStrip.Items.Add(strSize, Nothing, Sub(s, e) RaiseEvent ItemSelected(Me, New LabelPair("Thumbnail", DirectCast(s, ToolStripItem).Text)))
        Next
        For Each ctl As Control In {Me, picPage, lblDetails}
            AddHandler ctl.MouseClick, Sub(s, e) If e.Button = MouseButtons.Left Then RaiseEvent CloseParent(Me, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>The bookmark with this key; RefreshView shows it.</summary>
    Friend Sub LoadBookmark(ByVal key As String)
        m_Bookmark = BLL.BookmarkDB.GetBookmarkByKey(key)
    End Sub

    ''' <summary>Shows the loaded bookmark's page image (the file its HTMLImagePage names, read into memory so that
    ''' the extracted file can go while it shows) and details.</summary>
    Friend Sub RefreshView()
        Dim imgOld As Image = picPage.Image
        picPage.Image = Nothing
        If imgOld IsNot Nothing Then imgOld.Dispose()
        lblDetails.Text = String.Empty
        If m_Bookmark Is Nothing Then Return
        Dim strImage As String = m_Bookmark.HTMLImagePage(False)
        If File.Exists(strImage) Then picPage.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(strImage)))
        lblDetails.Text = String.Format("{0}{1}{2}{1}{3:g}  ({4}){1}{5}", m_Bookmark.bookmark_name, Environment.NewLine, m_Bookmark("url"),
                                        m_Bookmark("date_last_visited"), m_Bookmark("count_visited"), m_Bookmark("notes"))
        Refresh()
    End Sub
End Class
