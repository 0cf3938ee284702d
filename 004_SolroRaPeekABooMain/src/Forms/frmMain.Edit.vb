Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports AppResources = SolroRa.PeekABoo.Main.My.Resources.Resources

Namespace Forms

    Partial Public Class frmMain

        ''' <summary>
        ''' Joins the edit commands: cut, copy and paste, drops on the tree and the list, the details'
        ''' notes, tags and rating stars, and e-mail.
        ''' </summary>
        Private Sub JoinEditCommands()
            AddHandler _favoriteEditCutButton.Click, Sub() PutOnClipboard(True)
            AddHandler _favoriteEditCutMenuItem.Click, Sub() PutOnClipboard(True)
            AddHandler _favoriteEditCopyButton.Click, Sub() PutOnClipboard(False)
            AddHandler _favoriteEditCopyMenuItem.Click, Sub() PutOnClipboard(False)
            AddHandler _favoriteEditPasteButton.Click, Sub() PasteFromClipboard()
            AddHandler _favoriteEditPasteMenuItem.Click, Sub() PasteFromClipboard()
            AddHandler _editPasteMenuItem.Click, Sub() PasteFromClipboard()
            For Each target As Control In New Control() {_bookmarksTreeView, _linksDataGridView}
                target.AllowDrop = True
                AddHandler target.DragEnter, AddressOf OnItemDragEnter
                AddHandler target.DragDrop, AddressOf OnItemDropped
            Next
            AddHandler _notesSaveButton.Click, Sub() SaveNotes()
            AddHandler _notesUndoButton.Click, Sub() ShowKeptDetails(SelectedBookmark(), True, False)
            AddHandler _notesGetButton.Click, Sub() If SelectedBookmark() IsNot Nothing Then _notesTextBox.Text = New InternetOptionsHelper().GetNotes(SelectedBookmark())
            AddHandler _tagsSaveButton.Click, Sub() SaveTags()
            AddHandler _tagsUndoButton.Click, Sub() ShowKeptDetails(SelectedBookmark(), False, True)
            Dim stars() As PictureBox = {_starPictureBox1, _starPictureBox2, _starPictureBox3, _starPictureBox4, _starPictureBox5}
            For i As Integer = 0 To stars.Length - 1
                Dim rating As Integer = i + 1
                AddHandler stars(i).Click, Sub() SetStarRating(rating)
            Next
            AddHandler _favoriteEmailButton.Click, Sub() MailBookmark(SelectedBookmark())
        End Sub

        Private Function SelectedBookmark() As Bookmarks.peek_bookmarksRow
            Return BookmarkDB.GetBookmarkByKey(GetSelectedKeys().FirstOrDefault())
        End Function

#Region " Cut, copy, paste and drop "

        ''' <summary>
        ''' The clipboard formats that UpdateCommandState enables Paste by: the keys of cut items, and
        ''' of copied ones.
        ''' </summary>
        Private Shared Function ClipboardFormat(ByVal cut As Boolean) As String
            Return ResourceStrings.DecodeString(If(cut, 118704224, 118704541))
        End Function

        ''' <summary>
        ''' Puts the keys of the selection on the clipboard, as cut or as copied items.
        ''' </summary>
        Private Sub PutOnClipboard(ByVal cut As Boolean)
            Dim keys As List(Of String) = GetSelectedKeys()
            If keys.Count = 0 Then Exit Sub
            Clipboard.SetDataObject(New DataObject(ClipboardFormat(cut), String.Join(ControlChars.Lf, keys)), False)
            UpdateCommandState(False, keys(0))
        End Sub

        ''' <summary>
        ''' Moves the cut items, or copies the copied ones, into the selected folder (a selected
        ''' bookmark's folder).
        ''' </summary>
        Private Sub PasteFromClipboard()
            Dim target As String = FolderKeyOf(GetSelectedKeys().FirstOrDefault())
            If target Is Nothing Then Exit Sub
            For Each cut As Boolean In New Boolean() {True, False}
                Dim keys As String = TryCast(Clipboard.GetData(ClipboardFormat(cut)), String)
                If keys IsNot Nothing Then MoveItems(keys.Split(ControlChars.Lf), target, cut)
            Next
        End Sub

        ''' <summary>
        ''' The folder a paste or drop on key goes into: a folder's own key, a bookmark's folder.
        ''' </summary>
        Private Shared Function FolderKeyOf(ByVal key As String) As String
            Dim bookmark As Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If bookmark IsNot Nothing Then Return bookmark.KeyFolder
            Return If(BookmarkDB.GetFolderByKey(key) Is Nothing, Nothing, key)
        End Function

        Private Sub MoveItems(ByVal keys As IEnumerable(Of String), ByVal target As String, ByVal dragging As Boolean)
            For Each key As String In keys
                ' An item already in the target (a folder onto itself) stays.
                Dim from As String = FolderKeyOf(key)
                If from IsNot Nothing AndAlso from <> target Then MoveItem(key, target, dragging)
            Next
            RefreshAfterChange()
        End Sub

        ''' <summary>
        ''' A thumbnail (its key as text) or a tree node may be dropped.
        ''' </summary>
        Private Sub OnItemDragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
            e.Effect = If(e.Data.GetDataPresent(DataFormats.Text) OrElse e.Data.GetDataPresent(GetType(SolroRa.EntrySet.Lists.Node)), DragDropEffects.Move, DragDropEffects.None)
        End Sub

        ''' <summary>
        ''' A drop on a tree node or a list row moves the dragged item into that folder (that
        ''' bookmark's folder).
        ''' </summary>
        Private Sub OnItemDropped(ByVal sender As Object, ByVal e As DragEventArgs)
            Dim dragged As String
            If e.Data.GetDataPresent(GetType(SolroRa.EntrySet.Lists.Node)) Then
                dragged = CType(e.Data.GetData(GetType(SolroRa.EntrySet.Lists.Node)), SolroRa.EntrySet.Lists.Node).Key
            Else
                dragged = CStr(e.Data.GetData(DataFormats.Text))
            End If
            Dim point As Point = CType(sender, Control).PointToClient(New Point(e.X, e.Y))
            Dim target As String = Nothing
            If sender Is _bookmarksTreeView Then
                Dim node As SolroRa.EntrySet.Lists.Node = _bookmarksTreeView.GetNodeAt(point)
                If node IsNot Nothing Then target = node.Key
            Else
                Dim hit As DataGridView.HitTestInfo = _linksDataGridView.HitTest(point.X, point.Y)
                If hit.RowIndex >= 0 Then target = MessageBoxHelper.ToSafeString(_linksDataGridView.Rows(hit.RowIndex).Tag)
            End If
            target = FolderKeyOf(target)
            If target IsNot Nothing Then MoveItems(New String() {dragged}, target, True)
        End Sub

#End Region

#Region " Notes, tags and rating "

        ''' <summary>
        ''' Shows the bookmark's kept notes and tags (as asked) and its rating in the details.
        ''' </summary>
        Private Sub ShowKeptDetails(ByVal bookmark As Bookmarks.peek_bookmarksRow, ByVal notes As Boolean, ByVal tags As Boolean)
            If notes Then _notesTextBox.Text = If(bookmark Is Nothing OrElse bookmark.IsnotesNull(), String.Empty, bookmark.notes)
            If tags Then _tagsTextBox.Text = If(bookmark Is Nothing, String.Empty, bookmark.GetTags())
            Dim stars() As PictureBox = {_starPictureBox1, _starPictureBox2, _starPictureBox3, _starPictureBox4, _starPictureBox5}
            For i As Integer = 0 To stars.Length - 1
                stars(i).Image = If(bookmark IsNot Nothing AndAlso Not bookmark.Isstar_ratingNull() AndAlso i < bookmark.star_rating, AppResources.Favorite_Manage, AppResources.Favorite_Manage_Gray)
            Next
        End Sub

        ''' <summary>
        ''' Keeps the notes box's text as the selected bookmark's notes, as the properties dialog does.
        ''' </summary>
        Private Sub SaveNotes()
            Dim bookmark As Bookmarks.peek_bookmarksRow = SelectedBookmark()
            If bookmark Is Nothing Then Exit Sub
            bookmark.notes = _notesTextBox.Text
            BookmarkDB.UpdateDS(False)
        End Sub

        ''' <summary>
        ''' Keeps the tags box's comma separated tags as the selected bookmark's tags, as the
        ''' properties dialog does.
        ''' </summary>
        Private Sub SaveTags()
            KeepTags(SelectedBookmark(), _tagsTextBox.Text)
        End Sub

        ''' <summary>
        ''' Keeps the comma separated tags as the bookmark's tags.
        ''' </summary>
        Private Sub KeepTags(ByVal bookmark As Bookmarks.peek_bookmarksRow, ByVal tags As String)
            If bookmark Is Nothing OrElse tags = bookmark.GetTags() Then Exit Sub
            For Each tag As Bookmarks.peek_tagsRow In bookmark.Getpeek_tagsRows()
                tag.Delete()
            Next
            For Each tag As String In tags.Split(","c)
                If tag.Trim().Length > 0 Then BookmarkDB.ds.peek_tags.Addpeek_tagsRow(bookmark, tag.Trim())
            Next
            BookmarkDB.UpdateDS(False)
        End Sub

        Private Sub SetStarRating(ByVal rating As Integer)
            Dim bookmark As Bookmarks.peek_bookmarksRow = SelectedBookmark()
            If bookmark Is Nothing Then Exit Sub
            bookmark.star_rating = rating
            BookmarkDB.UpdateDS(False)
            ShowKeptDetails(bookmark, False, False)
            ShowGridInfo(bookmark.Key)
        End Sub

#End Region

        ''' <summary>
        ''' Opens a new mail with the bookmark's name as its subject and its address as its text.
        ''' </summary>
        Private Sub MailBookmark(ByVal bookmark As Bookmarks.peek_bookmarksRow)
            If bookmark Is Nothing Then Exit Sub
            OpenDocument(String.Format("mailto:?subject={0}&body={1}", Uri.EscapeDataString(bookmark.bookmark_name), Uri.EscapeDataString(If(bookmark.IsurlNull(), String.Empty, bookmark.url))), False)
        End Sub

    End Class

End Namespace
