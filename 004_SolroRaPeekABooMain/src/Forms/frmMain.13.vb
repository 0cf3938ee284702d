Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Dialogs
Imports SolroRa.Controls.PopupControl
Imports SolroRa.EntrySet.Lists
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO

Namespace Forms
    Partial Public Class frmMain
        Inherits KryptonForm

        Friend Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
        Friend Declare Function SetFocus Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
        Private Declare Auto Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
        Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hWnd As IntPtr, ByVal hPrinter As IntPtr, ByRef pDeviceName As String, ByVal pDevModeOutput As IntPtr, ByVal pDevModeInput As IntPtr, ByVal fMode As Integer) As Integer

#Region "Update From External"

        ''' <summary>
        ''' Called when a file or folder has been created, changed or deleted
        ''' </summary>
        Private Sub HandleFileSystemChange(ByVal e As Object, ByVal m As FileSystemEventArgs)
            Try
                If Not _ignoreEvents Then
                    ' Only the lowercased path is tested for ".url". Every other path, whatever
                    ' its extension, is handled as a folder.
                    If m.FullPath.ToLower.EndsWith(".url") Then
                        Dim bookmarkRow As Bookmarks.peek_bookmarksRow = _
                            BookmarkDB.GetBookmarkByFileName(m.FullPath)
                        Select Case m.ChangeType
                            Case WatcherChangeTypes.Changed
                                If bookmarkRow IsNot Nothing Then
                                    Dim info As New IO.FileInfo(m.FullPath)
                                    ' The name is updated only when the file name without ".url"
                                    ' differs from the stored name. For example, "News.url" gives
                                    ' "News".
                                    If bookmarkRow.bookmark_name <> info.Name.Replace(".url", String.Empty) Then
                                        bookmarkRow.bookmark_name = info.Name.Replace(".url", String.Empty)
                                        bookmarkRow.Update(m.FullPath)
                                        BookmarkDB.UpdateDS()
                                        ' Find searches nested menus too. The text changes only
                                        ' when exactly one item has the key.
                                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(bookmarkRow.Key, True)
                                        If menuItems.Length = 1 Then
                                            menuItems(0).Text = bookmarkRow.MenuName
                                        End If
                                        Dim entryNode As Node = GetEntryTree().GetNodeByKey(bookmarkRow.Key)
                                        If entryNode IsNot Nothing Then
                                            entryNode = BuildBookmarkNode(bookmarkRow, Nothing)
                                        End If
                                        Dim rows = From row As DataGridViewRow In GetDataGridView2().Rows Select row
                                        For Each row As DataGridViewRow In rows
                                            If CallByName(row.Cells(FirstTextColumn().Name).Value, _
                                                ResourceStrings.DecodeString(118717763), CallType.Get) = bookmarkRow.bookmark_name.ToLower Then
                                            End If
                                        Next
                                    End If
                                End If
                            Case WatcherChangeTypes.Created
                                ' A Created event that arrives while _isClosing is set is
                                ' swallowed. Both flags are reset, and the file is neither
                                ' imported nor added to any view.
                                If _isClosing OrElse _ignoreEvents Then
                                    _isClosing = False
                                    _ignoreEvents = False
                                ElseIf bookmarkRow Is Nothing Then
                                    bookmarkRow = BookmarkDB.BookmarkAddIE(m.FullPath)
                                    Select Case True
                                        ' Select Case True adds the item only to the first checked
                                        ' view button, in this order.
                                        Case GetToolStripButtonPrimary().Checked : AddToPrimaryView(bookmarkRow.Key, True)
                                        Case GetToolStripButtonSecondary().Checked : AddToSecondaryView(bookmarkRow.Key)
                                        Case GetToolStripButtonTertiary().Checked : AddToTertiaryView(bookmarkRow.Key)
                                        Case GetToolStripButtonFourth().Checked : AddToFourthView(bookmarkRow.Key)
                                    End Select

                                    ' When the affected folder is the one loaded in the thumbnail
                                    ' panel, both Tags are cleared and the folder is loaded again.
                                    If GetThumbnailPanel().Tag = bookmarkRow.KeyFolder Then
                                        GetDataGridView2().Tag = String.Empty
                                        GetThumbnailPanel().Tag = String.Empty
                                        LoadFolder(bookmarkRow.KeyFolder)
                                    End If

                                    ' DateDiff counts whole second boundaries crossed, not elapsed
                                    ' time. Events at 0.9 s and 1.5 s past a minute give 1, so the
                                    ' dialog stays closed. Only a gap that crosses two or more
                                    ' boundaries opens it.
                                    If DateDiff(DateInterval.Second, _lastEventTime, _
                                    Now) > 1 Then
                                        Dim helper As New InternetOptionsHelper
                                        bookmarkRow.notes = helper.GetNotes(bookmarkRow)

                                        Dim dialog As New frmNewBookmark
                                        dialog.AddChosenHandler(AddressOf AddListItem)
                                        dialog.SetBookmark(bookmarkRow)
                                        dialog.NotesTextBox().Text = bookmarkRow.notes
                                        If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                                            bookmarkRow.notes = dialog.NotesTextBox().Text
                                        End If
                                        helper.GetNotes(bookmarkRow, False)
                                        helper = Nothing
                                    End If
                                    BookmarkDB.UpdateDS()
                                End If
                                ' This stamp is taken on every Created event, including skipped
                                ' ones. In a burst of creations, each new event is measured
                                ' against the one just before it.
                                _lastEventTime = Now
                            Case WatcherChangeTypes.Deleted
                                If bookmarkRow IsNot Nothing Then
                                    RemoveMenuItem(_bookmarkMenu.Items, bookmarkRow.Key)
                                    Dim entryNode As Node = GetEntryTree().GetNodeByKey(bookmarkRow.Key)
                                    If entryNode IsNot Nothing Then
                                        entryNode.Visible = False
                                        entryNode.Remove()
                                    End If
                                    ' The loop runs backwards so RemoveAt does not shift rows that
                                    ' are still to be checked. Only the first matching row is
                                    ' removed.
                                    For i As Integer = GetDataGridView2().Rows.Count - 1 To 0 Step -1
                                        If CallByName(GetDataGridView2().Rows(i).Cells(FirstTextColumn().Name).Value, _
                                            ResourceStrings.DecodeString(118717763), CallType.Get) = bookmarkRow.bookmark_name.ToLower Then
                                            GetDataGridView2().Rows.RemoveAt(i)
                                            Exit For
                                        End If
                                    Next
                                    ' Key and bookmark_name are read above, so the row is deleted
                                    ' only after the menu, tree and grid entries are gone.
                                    bookmarkRow.Delete(True)
                                    BookmarkDB.UpdateDS()
                                End If
                        End Select
                        RefreshAfterChange()
                    Else
                        Dim folderRow As Bookmarks.peek_foldersRow = _
                            BookmarkDB.GetFolderByFolderName(m.FullPath)
                        Select Case m.ChangeType
                            Case WatcherChangeTypes.Created
                                If folderRow Is Nothing Then
                                    Dim folderId As Integer = BookmarkDB.CreateNewFolder(m.FullPath, _
                                        AppServices.GetCurrentUser().Name, 0, 0)
                                    folderRow = BookmarkDB.GetFolderByKey(String.Format( _
                                        "{0}{1}", AppServices.GetCurrentUser().Name, folderId).ToLower)
                                    BookmarkDB.UpdateDS()
                                    If folderRow IsNot Nothing Then
                                        Select Case True
                                            Case GetToolStripButtonPrimary().Checked : AddToPrimaryView(folderRow.Key, True)
                                            Case GetToolStripButtonSecondary().Checked : AddToSecondaryView(folderRow.Key)
                                            Case GetToolStripButtonTertiary().Checked : AddToTertiaryView(folderRow.Key)
                                            Case GetToolStripButtonFourth().Checked : AddToFourthView(folderRow.Key)
                                        End Select
                                    End If
                                End If
                            Case WatcherChangeTypes.Deleted
                                If folderRow IsNot Nothing Then
                                    RemoveMenuItem(_bookmarkMenu.Items, folderRow.Key)
                                    Dim folderNode As Node = GetEntryTree().GetNodeByKey(folderRow.Key)
                                    If folderNode IsNot Nothing Then
                                        ' The selection moves to the parent folder's node before
                                        ' the node is removed. If the parent is not in the tree,
                                        ' the lookup gives Nothing.
                                        GetEntryTree().SelectedNode = _
                                            GetEntryTree().GetNodeByKey(folderRow.KeyParent)
                                        folderNode.Visible = False
                                        folderNode.Remove()
                                    End If

                                    folderRow.Delete(True)
                                    BookmarkDB.UpdateDS()
                                End If
                        End Select
                    End If
                End If
                ' Both Tags are cleared after every handled event, even when _ignoreEvents skipped
                ' it. They are not cleared when an exception is caught.
                GetThumbnailPanel().Tag = String.Empty
                GetDataGridView2().Tag = String.Empty
            Catch ex As Exception
                ' Any failure is shown in a message box, and the rest of the update is skipped.
                MessageBoxHelper.ShowMessage(String.Format("Error updating from external database source." & vbCrLf & _
                    "{0}", ex.Message), LocalizedResources.GetText356(), True)
            End Try
        End Sub

        ''' <summary>
        ''' Called when a bookmark or folder is renamed
        ''' </summary>
        Private Sub HandleFileRenamed(ByVal e As Object, ByVal m As RenamedEventArgs)
            ' The kind is decided by the old path. A ".url" file renamed to another extension
            ' still takes the bookmark branch.
            If m.OldFullPath.ToLower.EndsWith(".url") Then
                Dim info As New IO.FileInfo(m.FullPath)
                Dim bookmarkRow As Bookmarks.peek_bookmarksRow = Nothing
                ' The parent is looked up from the old path with the Favorites folder stripped,
                ' lowercased. For example, Favorites "c:\fav" and old path "c:\fav\news\a.url"
                ' give "\news\a.url".
                Dim parentId As Integer = BookmarkDB.FindDirectoryParentID(m.OldFullPath.ToLower. _
                    Replace(Environment.GetFolderPath(Environment.SpecialFolder.Favorites). _
                    ToLower, String.Empty))
                ' The old file name comes from OldName, because the row still holds the name from
                ' before the rename.
                Dim pathParts() As String = m.OldName.Split("\"c)
                bookmarkRow = BookmarkDB.GetBookmark(".url", pathParts(pathParts.Length - 1), parentId, AppServices.GetCurrentUser().Name.ToLower)
                If bookmarkRow IsNot Nothing Then
                    If bookmarkRow.file_name <> info.Name Then
                        ' The node and menu items are found by the key before Rename. The node's
                        ' Key is then reset from the row afterwards.
                        Dim entryNode As Node = GetEntryTree().GetNodeByKey(bookmarkRow.Key)
                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(bookmarkRow.Key, True)
                        ' The new name is cut at its last ".url". For example, "News.url" becomes
                        ' "News".
                        bookmarkRow.Rename(info.Name.Substring(0, info.Name.LastIndexOf(".url")))

                        If entryNode IsNot Nothing Then
                            entryNode.Text = bookmarkRow.bookmark_name
                            entryNode.Key = bookmarkRow.Key
                        End If

                        If menuItems.Length > 0 Then
                            menuItems(0).Text = bookmarkRow.bookmark_name
                        End If
                        ' Make sure to change the name in the document listing
                        Dim rows = From row As DataGridViewRow In GetDataGridView2().Rows Select row
                        For Each row As DataGridViewRow In rows
                            If row.Tag IsNot Nothing Then
                                If MessageBoxHelper.ToText(row.Tag) = bookmarkRow.Key Then
                                    row.Cells(FirstTextColumn().Name).Value = bookmarkRow.bookmark_name
                                    Exit For
                                End If
                            End If
                        Next

                        ' Every control in the thumbnail panel is cast to ImageViewer, so the
                        ' panel must hold nothing else.
                        For Each viewer As SolroRa.Controls.ThumbnailViewer.ImageViewer In GetThumbnailPanel().Controls
                            If MessageBoxHelper.ToText(viewer.Tag) = bookmarkRow.Key Then
                                viewer.TitleName = bookmarkRow.bookmark_name
                                ' A page image already on disk is loaded. Otherwise one is built
                                ' from the row. Both are 512 x 512.
                                If File.Exists(bookmarkRow.HTMLImagePage) Then
                                    viewer.TitleName = bookmarkRow.MenuName
                                    viewer.LoadImage(bookmarkRow.HTMLImagePage, 512, 512)
                                Else
                                    CType(viewer.lblName, Label).Text = bookmarkRow.MenuName
                                    viewer.Image = bookmarkRow.GetHTMLImage(512, 512, Nothing, True)
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End If
            Else
                ' FOLDER 
                Dim folderRow As Bookmarks.peek_foldersRow = _
                    BookmarkDB.GetFolderByFolderName(m.OldFullPath)
                If folderRow IsNot Nothing Then
                    If folderRow.folder_name <> m.Name Then
                        Dim entryNode As Node = GetEntryTree().GetNodeByKey(folderRow.Key)
                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(folderRow.Key, True)
                        folderRow.Rename(m.Name)
                        If entryNode IsNot Nothing Then
                            entryNode.Text = folderRow.folder_name
                            entryNode.Key = folderRow.Key
                        End If
                        If menuItems.Length > 0 Then
                            menuItems(0).Text = folderRow.folder_name
                        End If
                    End If
                End If
            End If
            ' This runs after every rename, even when no row matched.
            BookmarkDB.UpdateDS()
        End Sub

#End Region


        ''' <summary>
        ''' The Tags are cleared after the text is applied and before the search runs.
        ''' </summary>
        Private Sub ResetAndSearch(ByVal e As String)
            ApplySearchText(e)
            TextBox().Tag = Nothing
            GetSearchTextBox().Tag = Nothing
            Search(e)
        End Sub

        Private Sub AddListItem(ByVal e As String)
            ' A single-item list is built from the chosen value.
            Dim items As New List(Of String)(New String() {MessageBoxHelper.ToText(e)})
            EditSchedules(items)
        End Sub

        Private Sub SetAnchorPoint(ByVal e As Point)
            _anchorPoint = e
        End Sub

        Private Sub OnPopupTimerTick(ByVal e As Object, ByVal m As EventArgs)
            ' The sender is matched against the three popups in this order. Only the matching
            ' popup's timers are touched.
            If TryCast(e, Popup) Is _menuPopup Then
                GetMenuHideTimer().Start()
            ElseIf TryCast(e, Popup) Is _activePopup Then
                GetPopupShowTimer().Stop()
                GetPopupHideTimer().Start()
            ElseIf TryCast(e, Popup) Is _contextPopup Then
                GetContextHideTimer().Start()
            End If
        End Sub

        Private Sub OnSubPopupClosed(ByVal e As Object, ByVal m As EventArgs)
            ' _activePopup must be set when this runs. The docked context browser is hidden along
            ' with it.
            _activePopup.Close()
            SetDockedWindowVisible("solrora.peekaboo.contextbrowser", False)
        End Sub

        Private Sub OnTrayPopupOpened(ByVal e As Object, ByVal m As EventArgs)
            GetContextHideTimer().Start()
        End Sub

        Private Sub RestartPopupTimers(ByVal e As Object, ByVal m As EventArgs)
            ' Each timer is tested for Nothing before use.
            If GetContextShowTimer() IsNot Nothing Then
                GetContextShowTimer().Stop()
            End If
            If GetContextHideTimer() IsNot Nothing Then
                GetContextHideTimer().Start()
            End If
            If GetMenuHideTimer() IsNot Nothing Then
                GetMenuHideTimer().Start()
            End If
        End Sub

#Region " On FormClosing "

        Private Sub HandleFormClosing(ByVal e As Object, ByVal m As FormClosingEventArgs)
            ' Only shutdown and owner closing actually tear down the app.
            Select Case m.CloseReason
                Case CloseReason.WindowsShutDown, _
                CloseReason.FormOwnerClosing
                    TrayIcon().Visible = False
                    TrayIcon().Icon = Nothing
                    Shutdown()
                Case CloseReason.ApplicationExitCall
                    ' An error while saving settings is ignored so the exit goes ahead.
                    Try
                        SettingsAccessor.GetSettings().Save()
                    Catch ex As Exception
                    End Try
                Case Else
                    ' Every other close is cancelled and the window state saved, so the form stays
                    ' alive.
                    m.Cancel = True
                    SaveWindowState()
            End Select
        End Sub

#End Region

        ''' <summary>
        ''' Hide the popup list
        ''' </summary>
        Private Sub HideMenuPopup(ByVal e As Object, ByVal m As EventArgs)
            If _menuPopup IsNot Nothing Then
                _menuPopup.Hide()
            End If
        End Sub

        Private Sub OnFormLoad(ByVal e As Object, ByVal m As EventArgs)
            Application.EnableVisualStyles()
            ' The form is shown far off screen so its window exists without being seen. It is
            ' hidden again before InitializeMainWindow, and only then moved to the saved location.
            Me.Location = New Point(-10000, -10000)
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            Me.Size = SettingsAccessor.GetSettings().Option_Window_Size

            If AppServices.GetApplicationInfo().CommandLineArgs.Count > 0 Then
                For Each arg As String In AppServices.GetApplicationInfo().CommandLineArgs
                    ' All "--" and "/" are removed and the result is compared in upper case.
                    ' "--mdi", "/MDI" and "mdi" all set _isFiltering.
                    arg = arg.Replace("--", String.Empty). _
                        Replace("/", String.Empty)
                    Select Case arg.ToUpper
                        Case "MDI" : _isFiltering = True
                    End Select
                Next
            End If

            Me.Visible = False
            InitializeMainWindow()
            _isMouseDown = False
            Me.Location = SettingsAccessor.GetSettings().Option_Window_Location
            ' Only a negative X resets the position to (10, 10). Y is used as stored.
            If Me.Location.X < 0 Then
                Me.Location = New Point(10, 10)
            End If
            Me.Size = SettingsAccessor.GetSettings().Option_Window_Size

            ' The saved state is only kept here; nothing in this method applies it.
            _savedWindowState = CType(SettingsAccessor.GetSettings().Option_WindowState, FormWindowState)
            TrimWorkingSet()
        End Sub

        ''' <summary>
        ''' Make sure all popup menus and toolbars are closed
        ''' </summary>
        Private Sub HidePopups(ByVal e As Object, ByVal m As EventArgs)
            If _contextPopup IsNot Nothing Then
                _contextPopup.Close()
            End If
            If _menuPopup IsNot Nothing Then
                _menuPopup.Hide()
            End If
        End Sub


        ''' <summary>
        ''' Updates the options automatically if they have changed
        ''' </summary>
        Private Sub ApplyCheckedButtons(ByVal e As Object, ByVal m As EventArgs)
            ' SetImageZoom runs once for each unchecked button, in the order shown, with that
            ' button's Text.
            If GetButtonSpecFirst().Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(GetButtonSpecFirst().Text)
            End If
            If ClearButtonGroup().Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(ClearButtonGroup().Text)
            End If
            If GetButtonSpecThird().Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(GetButtonSpecThird().Text)
            End If
        End Sub


#Region " DockingManager events "
        Private Sub ToggleBookmarkPanelDock()
            ' Checked docks the page and unchecked auto-hides it. The string is the page name
            ' passed to the docking manager.
            If GetRibbonButton34().Checked Then
                GetDockingManager().MakeDockedRequest("Favorites")
            Else
                GetDockingManager().MakeAutoHiddenRequest("Favorites")
            End If
        End Sub

        Private Sub ToggleFolderPanelDock()
            If GetFolderPanelButton().Checked Then
                GetDockingManager().MakeDockedRequest("Categories")
            Else
                GetDockingManager().MakeAutoHiddenRequest("Categories")
            End If
        End Sub
#End Region

        ''' <summary>
        ''' Sets the color palette based on the currently selected option
        ''' </summary>
        Private Sub OnPaletteModeChanged(ByVal e As Object, ByVal m As EventArgs)
            ' The index must follow the gallery's item order. An index outside 0 to 10 leaves the
            ' mode unchanged, but ApplyTheme still runs.
            Select Case GetRibbonGroupGallery().SelectedIndex
                Case 0 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2010Blue
                Case 1 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2010Silver
                Case 2 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2010Black
                Case 3 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2007Blue
                Case 4 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2007Silver
                Case 5 : ThemeManager().GlobalPaletteMode = PaletteModeManager.Office2007Black
                Case 6 : ThemeManager().GlobalPaletteMode = PaletteModeManager.SparkleBlue
                Case 7 : ThemeManager().GlobalPaletteMode = PaletteModeManager.SparkleOrange
                Case 8 : ThemeManager().GlobalPaletteMode = PaletteModeManager.SparklePurple
                Case 9 : ThemeManager().GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                Case 10 : ThemeManager().GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
            End Select
            ApplyTheme()
        End Sub
    End Class

End Namespace
