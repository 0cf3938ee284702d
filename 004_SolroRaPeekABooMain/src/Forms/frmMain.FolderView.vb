' Keeps the bookmark database, the bookmark tree, the bookmark menu, the bookmark list and the
' thumbnail panel in step with .url files and folders that change on disk. It also handles the
' form's start, closing, popups, theme, docking, folder display and search. Watcher events reach
' HandleFileSystemChange and HandleFileRenamed, which find the matching row through BookmarkDB,
' change it, save with UpdateDS, and then patch each view by the row's Key. OnFormLoad calls
' InitializeMainWindow, which builds the popups, loads the database and only then points and
' starts the file watchers. LoadFolder fills the list and the thumbnails and stamps both Tags with
' the key it showed; the watcher handler clears those Tags so that the next LoadFolder rebuilds.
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

#Region "Update From External"

        ''' <summary>
        ''' Called when a file or folder has been created, changed or deleted
        ''' </summary>
        Private Sub HandleFileSystemChange(ByVal sender As Object, ByVal e As FileSystemEventArgs)
            ' Any exception is caught and shown as a message box instead of leaving the handler,
            ' so the watcher's event does not end in an unhandled error on the form's thread.
            Try
                ' While _ignoreEvents is set nothing is applied, but the list and thumbnail Tags
                ' below are still cleared.
                If Not _ignoreEvents Then
                    ' Only a path ending in ".url", compared lowercased, is taken as a bookmark;
                    ' every other path goes to the folder branch below.
                    If e.FullPath.ToLower.EndsWith(".url") Then
                        ' The row is looked up before the switch, so on Deleted it is still found
                        ' in the database; Nothing means the file is not known yet.
                        Dim bookmarkRow As Bookmarks.peek_bookmarksRow = _
                            BookmarkDB.GetBookmarkByFileName(e.FullPath)
                        Select Case e.ChangeType
                            ' Changed: the bookmark name follows the file name with ".url"
                            ' removed, for example "Daily News.url" gives "Daily News". Nothing is
                            ' written when the name already matches.
                            Case WatcherChangeTypes.Changed
                                If bookmarkRow IsNot Nothing Then
                                    Dim info As New IO.FileInfo(e.FullPath)
                                    If bookmarkRow.bookmark_name <> info.Name.Replace(".url", String.Empty) Then
                                        bookmarkRow.bookmark_name = info.Name.Replace(".url", String.Empty)
                                        ' The row is written with its path and then saved by
                                        ' UpdateDS before the views are patched.
                                        bookmarkRow.Update(e.FullPath)
                                        BookmarkDB.UpdateDS()
                                        ' Find searches the menu and its submenus by item Name,
                                        ' which is the row's Key; the text changes only when
                                        ' exactly one item matches.
                                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(bookmarkRow.Key, True)
                                        If menuItems.Length = 1 Then
                                            menuItems(0).Text = bookmarkRow.MenuName
                                        End If
                                        Dim entryNode As Node = _bookmarksTreeView.GetNodeByKey(bookmarkRow.Key)
                                        If entryNode IsNot Nothing Then
                                            entryNode = BuildBookmarkNode(bookmarkRow, Nothing)
                                        End If
                                        Dim rows = From row As DataGridViewRow In _linksDataGridView.Rows Select row
                                        For Each row As DataGridViewRow In rows
                                            If CallByName(row.Cells(_pageNameColumn.Name).Value, _
                                                ResourceStrings.DecodeString(118717763), CallType.Get) = bookmarkRow.bookmark_name.ToLower Then
                                            End If
                                        Next
                                    End If
                                End If
                            ' Created: a .url unknown to the database is added by BookmarkAddIE
                            ' and shown in the current view. Only the folder view passes True to
                            ' ShowFolderPrimary; the other three views use the one-argument form.
                            Case WatcherChangeTypes.Created
                                If _isClosing OrElse _ignoreEvents Then
                                    _isClosing = False
                                    _ignoreEvents = False
                                ElseIf bookmarkRow Is Nothing Then
                                    bookmarkRow = BookmarkDB.BookmarkAddIE(e.FullPath)
                                    Select Case True
                                        Case _viewByFolderButton.Checked : ShowFolderPrimary(bookmarkRow.Key, True)
                                        Case _viewByAtoZButton.Checked : ShowFolderPrimary(bookmarkRow.Key)
                                        Case _viewByWebSiteButton.Checked : ShowFolderPrimary(bookmarkRow.Key)
                                        Case _viewByTagsButton.Checked : ShowFolderPrimary(bookmarkRow.Key)
                                    End Select

                                    ' The notes dialog opens only when more than one whole second
                                    ' has passed since the last Created event. For example, a last
                                    ' event at 10:00:00 and now 10:00:01 gives 1, which is not
                                    ' more than 1, so no dialog opens. Files created together in a
                                    ' burst therefore add no dialog each.
                                    If DateDiff(DateInterval.Second, _lastEventTime, _
                                    Now) > 1 Then
                                        Dim helper As New InternetOptionsHelper
                                        bookmarkRow.notes = helper.GetNotes(bookmarkRow)

                                        ' AddListItem is given to the dialog as its chosen
                                        ' handler. The notes edited in the dialog are copied back
                                        ' to the row only when it closes with OK.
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
                                    ' The new row is saved whether or not the dialog ran.
                                    BookmarkDB.UpdateDS()
                                    ' The Details pane was filled before the dialog; it shows the stored notes.
                                    ShowKeptDetails(SelectedBookmark(), True, True)
                                End If
                                ' Every Created event stamps the time, including ones that added
                                ' nothing, so the one-second window above runs from the latest
                                ' event.
                                _lastEventTime = Now
                            ' Deleted: the bookmark leaves the menu, the tree, the list and then
                            ' the database. The row is deleted last because the steps before it
                            ' read its Key and name.
                            Case WatcherChangeTypes.Deleted
                                If bookmarkRow IsNot Nothing Then
                                    RemoveMenuItem(_bookmarkMenu.Items, bookmarkRow.Key)
                                    Dim entryNode As Node = _bookmarksTreeView.GetNodeByKey(bookmarkRow.Key)
                                    If entryNode IsNot Nothing Then
                                        entryNode.Visible = False
                                        entryNode.Remove()
                                    End If
                                    ' Walking backwards keeps RemoveAt from shifting rows not yet
                                    ' visited; Exit For means at most one list row is removed.
                                    For i As Integer = _linksDataGridView.Rows.Count - 1 To 0 Step -1
                                        If CallByName(_linksDataGridView.Rows(i).Cells(_pageNameColumn.Name).Value, _
                                            ResourceStrings.DecodeString(118717763), CallType.Get) = bookmarkRow.bookmark_name.ToLower Then
                                            _linksDataGridView.Rows.RemoveAt(i)
                                            Exit For
                                        End If
                                    Next
                                    ' Delete(True) marks the row, and UpdateDS then writes the
                                    ' removal to the database.
                                    bookmarkRow.Delete(True)
                                    BookmarkDB.UpdateDS()
                                End If
                        End Select
                        ' Counts and the status bar are refreshed after every .url event, even one
                        ' that changed nothing.
                        RefreshAfterChange()
                    Else
                        ' Folder branch: the folder row is looked up by its full path before the
                        ' change type is examined.
                        Dim folderRow As Bookmarks.peek_foldersRow = _
                            BookmarkDB.GetFolderByFolderName(e.FullPath)
                        Select Case e.ChangeType
                            Case WatcherChangeTypes.Created
                                If folderRow Is Nothing Then
                                    ' Folders are kept under the computer's name; the new row is
                                    ' found by its id.
                                    Dim folderId As Integer = BookmarkDB.CreateNewFolder(e.FullPath, _
                                        AppServices.GetComputer().Name, 0, 0)
                                    ' The row is found again by the id CreateNewFolder returned,
                                    ' and is shown in the current view only when that lookup finds
                                    ' it.
                                    folderRow = BookmarkDB.ds.peek_folders.FindByfolder_id(folderId)
                                    BookmarkDB.UpdateDS()
                                    If folderRow IsNot Nothing Then
                                        Select Case True
                                            Case _viewByFolderButton.Checked : ShowFolderPrimary(folderRow.Key, True)
                                            Case _viewByAtoZButton.Checked : ShowFolderPrimary(folderRow.Key)
                                            Case _viewByWebSiteButton.Checked : ShowFolderPrimary(folderRow.Key)
                                            Case _viewByTagsButton.Checked : ShowFolderPrimary(folderRow.Key)
                                        End Select
                                    End If
                                End If
                            ' Deleted folder: the tree's selection is moved to the parent's node
                            ' before the folder's node is hidden and removed, so the selection is
                            ' left on the parent.
                            Case WatcherChangeTypes.Deleted
                                If folderRow IsNot Nothing Then
                                    RemoveMenuItem(_bookmarkMenu.Items, folderRow.Key)
                                    Dim folderNode As Node = _bookmarksTreeView.GetNodeByKey(folderRow.Key)
                                    If folderNode IsNot Nothing Then
                                        _bookmarksTreeView.SelectedNode = _
                                            _bookmarksTreeView.GetNodeByKey(folderRow.KeyParent)
                                        folderNode.Visible = False
                                        folderNode.Remove()
                                    End If

                                    ' As for bookmarks, the row is deleted and saved only after
                                    ' the views stop using its Key.
                                    folderRow.Delete(True)
                                    BookmarkDB.UpdateDS()
                                End If
                        End Select
                    End If
                End If
                ' Clearing both Tags makes LoadFolder's already-shown check fail, so the next
                ' LoadFolder rebuilds the list and thumbnails from the changed data. This runs
                ' after every event, including ignored ones.
                _thumbnailFlowPanel.Tag = String.Empty
                _linksDataGridView.Tag = String.Empty
            Catch ex As Exception
                ' The exception's message is shown under the fixed heading; no change is rolled
                ' back.
                MessageBoxHelper.ShowMessage(String.Format("Error updating from external database source." & vbCrLf & _
                    "{0}", ex.Message), LocalizedResources.GetText356(), True)
            End Try
        End Sub

        ''' <summary>
        ''' Called when a bookmark or folder is renamed
        ''' </summary>
        Private Sub HandleFileRenamed(ByVal sender As Object, ByVal e As RenamedEventArgs)
            ' Whether a rename is a bookmark is judged by the old path. A file renamed away from
            ' .url is still handled as a bookmark, and one renamed to .url goes to the folder
            ' branch.
            If e.OldFullPath.ToLower.EndsWith(".url") Then
                Dim info As New IO.FileInfo(e.FullPath)
                Dim bookmarkRow As Bookmarks.peek_bookmarksRow = Nothing
                ' The parent is looked up from the old path with the watched Favorites folder
                ' stripped, lowercased. For example, Favorites "c:\fav" and old path
                ' "c:\fav\news\a.url" give "\news\a.url".
                Dim parentId As Integer = BookmarkDB.FindDirectoryParentID(e.OldFullPath.ToLower. _
                    Replace(BookmarkDB.FavoritesFolder.ToLower, String.Empty))
                ' The old file name comes from OldName, because the row still holds the name from
                ' before the rename. Mono parts its folders with "/".
                Dim pathParts() As String = e.OldName.Split("\"c, "/"c)
                ' The bookmark is matched by extension, old file name, parent id and the
                ' computer's name lowercased.
                bookmarkRow = BookmarkDB.GetBookmark(".url", pathParts(pathParts.Length - 1), parentId, AppServices.GetComputer().Name.ToLower)
                If bookmarkRow IsNot Nothing Then
                    ' When the file name did not change, none of the views are touched.
                    If bookmarkRow.file_name <> info.Name Then
                        ' The tree node and menu items are found before Rename, while they still
                        ' carry the row's old Key. The node is then given the row's Key as it
                        ' stands after the rename.
                        Dim entryNode As Node = _bookmarksTreeView.GetNodeByKey(bookmarkRow.Key)
                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(bookmarkRow.Key, True)
                        ' The new name is taken without its extension, whatever its case. For
                        ' example, "News.url" and "News.URL" become "News".
                        bookmarkRow.Rename(IO.Path.GetFileNameWithoutExtension(info.Name))

                        If entryNode IsNot Nothing Then
                            entryNode.Text = bookmarkRow.bookmark_name
                            entryNode.Key = bookmarkRow.Key
                        End If

                        ' Only the first found menu item is renamed.
                        If menuItems.Length > 0 Then
                            menuItems(0).Text = bookmarkRow.bookmark_name
                        End If
                        ' Make sure to change the name in the document listing
                        Dim rows = From row As DataGridViewRow In _linksDataGridView.Rows Select row
                        ' List rows carry the bookmark's Key in Tag, as set by FillGridRow; the
                        ' first row that matches gets the new name.
                        For Each row As DataGridViewRow In rows
                            If row.Tag IsNot Nothing Then
                                If MessageBoxHelper.ToText(row.Tag) = bookmarkRow.Key Then
                                    row.Cells(_pageNameColumn.Name).Value = bookmarkRow.bookmark_name
                                    Exit For
                                End If
                            End If
                        Next

                        ' Each thumbnail with the Key gets the new title. A saved page image is
                        ' loaded at 512 by 512 when its file exists; otherwise the image comes
                        ' from GetHTMLImage at the same size.
                        For Each viewer As SolroRa.Controls.ThumbnailViewer.ImageViewer In _thumbnailFlowPanel.Controls
                            If MessageBoxHelper.ToText(viewer.Tag) = bookmarkRow.Key Then
                                viewer.TitleName = bookmarkRow.bookmark_name
                                If File.Exists(bookmarkRow.HTMLImagePage) Then
                                    viewer.TitleName = bookmarkRow.MenuName
                                    viewer.LoadImage(bookmarkRow.HTMLImagePage, 512, 512)
                                Else
                                    viewer.lblName.Text = bookmarkRow.MenuName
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
                    BookmarkDB.GetFolderByFolderName(e.OldFullPath)
                If folderRow IsNot Nothing Then
                    ' The watcher's Name is the path below Favorites; the row takes the folder's own name.
                    Dim newName As String = IO.Path.GetFileName(e.FullPath)
                    ' Nothing changes when the folder's last path part is the same as before.
                    If folderRow.folder_name <> newName Then
                        ' As for bookmarks, the node and menu items are found by the old Key
                        ' before Rename, and the node's Key is renewed afterwards.
                        Dim entryNode As Node = _bookmarksTreeView.GetNodeByKey(folderRow.Key)
                        Dim menuItems() As ToolStripItem = _bookmarkMenu.Items.Find(folderRow.Key, True)
                        folderRow.Rename(newName)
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
            ' UpdateDS runs for every rename event, even when no row matched.
            BookmarkDB.UpdateDS()
        End Sub

#End Region


        ''' <summary>
        ''' Shows the term in the search box and its history, clears the Tag of the notes and tags
        ''' boxes, and then runs the search.
        ''' </summary>
        Private Sub ResetAndSearch(ByVal e As String)
            ApplySearchText(e)
            _notesTextBox.Tag = Nothing
            _tagsTextBox.Tag = Nothing
            Search(e)
        End Sub

        Private Sub AddListItem(ByVal e As String)
            ' The single key is wrapped in a one-item list, because EditSchedules takes a list.
            Dim items As New List(Of String)(New String() {MessageBoxHelper.ToText(e)})
            EditSchedules(items)
        End Sub

        Private Sub SetAnchorPoint(ByVal e As Point)
            _anchorPoint = e
        End Sub

        Private Sub OnPopupClosed(ByVal sender As Object, ByVal e As EventArgs)
            ' The sender is compared by reference with each popup so that each one starts its own
            ' fade-out timer. The notification popup also stops its fade-in, so a popup that is
            ' still appearing turns to fading out.
            If TryCast(sender, Popup) Is _menuPopup Then
                _popupMenuFadeOutTimer.Start()
            ElseIf TryCast(sender, Popup) Is _activePopup Then
                _notifyFadeInTimer.Stop()
                _notifyFadeOutTimer.Start()
            ElseIf TryCast(sender, Popup) Is _contextPopup Then
                _toolTipFadeOutTimer.Start()
            End If
        End Sub

        Private Sub OnSubPopupClosed(ByVal sender As Object, ByVal e As EventArgs)
            ' When a sub-popup closes, the notification popup closes too and the docked context
            ' browser window is hidden.
            _activePopup.Close()
            SetDockedWindowVisible("solrora.peekaboo.contextbrowser", False)
        End Sub

        Private Sub OnTrayPopupOpened(ByVal sender As Object, ByVal e As EventArgs)
            _toolTipFadeOutTimer.Start()
        End Sub

        Private Sub RestartPopupTimers(ByVal sender As Object, ByVal e As EventArgs)
            ' Each timer is touched only when it exists; the tooltip fade-in stops while both
            ' fade-outs restart.
            If _toolTipFadeInTimer IsNot Nothing Then
                _toolTipFadeInTimer.Stop()
            End If
            If _toolTipFadeOutTimer IsNot Nothing Then
                _toolTipFadeOutTimer.Start()
            End If
            If _popupMenuFadeOutTimer IsNot Nothing Then
                _popupMenuFadeOutTimer.Start()
            End If
        End Sub

#Region " On FormClosing "

        Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            ' A Windows shutdown or an owner closing hides the tray icon, clears its icon and
            ' shuts down. Application.Exit only saves the settings and ignores any error from the
            ' save. Every other reason, such as the user closing the window, is cancelled so the
            ' form stays alive, and the window state is saved.
            Select Case e.CloseReason
                Case CloseReason.WindowsShutDown, _
                CloseReason.FormOwnerClosing
                    _trayNotifyIcon.Visible = False
                    _trayNotifyIcon.Icon = Nothing
                    Shutdown()
                Case CloseReason.ApplicationExitCall
                    Try
                        SettingsAccessor.GetSettings().Save()
                    Catch ex As Exception
                    End Try
                Case Else
                    e.Cancel = True
                    SaveWindowState()
            End Select
        End Sub

#End Region

        ''' <summary>
        ''' Hide the popup list
        ''' </summary>
        Private Sub HideMenuPopup(ByVal sender As Object, ByVal e As EventArgs)
            If _menuPopup IsNot Nothing Then
                _menuPopup.Hide()
            End If
        End Sub

        Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
            Application.EnableVisualStyles()
            ' The form is shown at -10000, -10000 so that it exists off screen before
            ' InitializeMainWindow runs, and it is hidden again before the saved place is
            ' restored.
            Me.Location = New Point(-10000, -10000)
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            Me.Size = SettingsAccessor.GetSettings().Option_Window_Size

            If AppServices.GetApplicationInfo().CommandLineArgs.Count > 0 Then
                For Each arg As String In AppServices.GetApplicationInfo().CommandLineArgs
                    ' "--" and "/" are stripped and the rest is compared uppercased, so "--mdi"
                    ' and "/MDI" both turn on _isFiltering.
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
            ' A negative saved X, for example -1920 from a screen to the left, puts the window at
            ' 10, 10 instead.
            If Me.Location.X < 0 Then
                Me.Location = New Point(10, 10)
            End If
            Me.Size = SettingsAccessor.GetSettings().Option_Window_Size

            ' The saved window state is kept for later use rather than applied here.
            _savedWindowState = CType(SettingsAccessor.GetSettings().Option_WindowState, FormWindowState)
            TrimWorkingSet()
        End Sub

        ''' <summary>
        ''' Make sure all popup menus and toolbars are closed
        ''' </summary>
        Private Sub HidePopups(ByVal sender As Object, ByVal e As EventArgs)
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
        Private Sub ApplyCheckedButtons(ByVal sender As Object, ByVal e As EventArgs)
            ' Each preview button that is Unchecked applies its own text as the zoom. When several
            ' are unchecked they run in order, so the width button's text is applied last.
            If _previewDefaultButton.Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(_previewDefaultButton.Text)
            End If
            If _previewHeightButton.Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(_previewHeightButton.Text)
            End If
            If _previewWidthButton.Checked = ButtonCheckState.Unchecked Then
                SetImageZoom(_previewWidthButton.Text)
            End If
        End Sub


#Region " DockingManager events "
        Private Sub ToggleBookmarkPanelDock()
            ' When the button is checked the "Favorites" page is docked; otherwise it is set to
            ' auto-hide.
            If _viewDetailsPanelButton.Checked Then
                _dockingManager.MakeDockedRequest("Favorites")
            Else
                _dockingManager.MakeAutoHiddenRequest("Favorites")
            End If
        End Sub

        Private Sub ToggleFolderPanelDock()
            ' The "Categories" page follows its button in the same way.
            If _viewTreeviewPanelButton.Checked Then
                _dockingManager.MakeDockedRequest("Categories")
            Else
                _dockingManager.MakeAutoHiddenRequest("Categories")
            End If
        End Sub
#End Region

        ''' <summary>
        ''' Sets the color palette based on the currently selected option
        ''' </summary>
        Private Sub OnPaletteModeChanged(ByVal sender As Object, ByVal e As EventArgs)
            ' Gallery positions 0 to 10 map to the toolkit's palettes. Any other index leaves the
            ' palette as it was, but ApplyTheme still runs.
            Select Case _themeRibbonGroupGallery.SelectedIndex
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
        ''' <summary>
        ''' The start of the main window: error logging, the program folders, the docking layout
        ''' (the saved one if any), the popups, the licence state that ValidateLicense gives for the
        ''' registration kept in the registry, the database with the browsers' bookmarks synced in, the saved options and the chosen view,
        ''' the online state, the file watchers and the update timer.
        ''' </summary>
        Private Sub InitializeMainWindow()
            ' The exception handlers are added only on the first run, so calling this again does
            ' not register them twice.
            If Not _isStartupComplete Then
                AddHandler Application.ThreadException, AddressOf OnThreadException
                AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
            End If
            EnsureAppDataFolders()
            BuildDockingLayout()
            ' The pending collections, the bookmark menu and all popups are made new on every
            ' call.
            _pendingItems = New Collection
            _pendingPaths = New List(Of String)
            _bookmarkMenu = New ContextMenuStrip
            _bookmarkTooltip = New SolroRa.ControlsV.TooltipPopup
            _contextPopup = New Popup(_bookmarkTooltip)
            _notificationPanel = New BookmarkPopup
            _activePopup = New Popup(_notificationPanel)
            _menuPopup = New frmMenuPopup

            ' The registration code and name that ShowRegistrationDialog keeps; a fresh machine has
            ' none, which ValidateLicense answers with the trial.
            Dim name As String = String.Empty
            Dim regKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002))
            ' When the registry key is missing, _accountFilter keeps its earlier value and the
            ' name stays empty for ValidateLicense.
            If regKey IsNot Nothing Then
                _accountFilter = CStr(regKey.GetValue(ResourceStrings.DecodeString(118715278)))
                name = CStr(regKey.GetValue(ResourceStrings.DecodeString(118715346)))
                regKey.Close()
            End If
            _viewSettings = ValidateLicense(_accountFilter, name)
            ' The community proxy is built with the same registration code that was just checked,
            ' and its completion event is handled on this form.
            _communityProxy = New WSCommunityProxy(_accountFilter)
            AddHandler _communityProxy.AccountSummaryListCompleted, AddressOf OnAccountSummaryListCompleted

            ' The database is verified before bookmarks are loaded, so that the load reads a
            ' checked database.
            Data.DAL.BookMarkDB.DatabaseVerify()
            BookmarkDB.LoadBookmarks(True)
            SetRibbonImages()
            OptionsUpdate(Me, EventArgs.Empty)
            _lastFolderView = SettingsAccessor.GetSettings().Option_Folder_View
            ' The stored folder view is cast to the grouping enum and drawn at once with the
            ' second argument True.
            RefreshFolderView(CType(_lastFolderView, Defaults.FolderGrouping), True)
            ' The online state is the opposite of _isLocked.
            SetOnlineState(Not _isLocked)
            UpdateBookmarkCounts()
            UpdateStatusBar()

            ' The favourites folder is watched for .url files and folders, the program's folder for
            ' page images and archives; events arrive on this form's thread.
            Directory.CreateDirectory(BookmarkDB.FavoritesFolder)
            ' Favorites is created first because a watcher's path must exist. The shortcuts
            ' watcher takes that folder, the other two take _appDataFolder, and all three watch
            ' subfolders.
            For Each watcher As FileSystemWatcher In New FileSystemWatcher() {_shortCutsWatcher, _imageFilesWatcher, _mhtmlFilesWatcher}
                watcher.Path = If(watcher Is _shortCutsWatcher, BookmarkDB.FavoritesFolder, _appDataFolder)
                watcher.IncludeSubdirectories = True
                watcher.SynchronizingObject = Me
                watcher.EnableRaisingEvents = True
            Next
            ' The update timer and both flags are set last, so _isFormLoaded is true only when
            ' every step above has finished.
            _scheduleUpdateTimer.Start()
            _isFormLoaded = True
            _isStartupComplete = True
        End Sub

        ''' <summary>
        ''' Shows the bookmarks of the folder of key (of a bookmark's key: its folder; of a "tag:" key:
        ''' its tag; of a group's node in the A to Z and Sites views: the bookmarks under it in the
        ''' tree) in the list and as thumbnails, unless that folder is shown already.
        ''' </summary>
        Private Sub LoadFolder(ByVal key As String)
            ' A bookmark's key is turned into its folder's key, so clicking a bookmark shows its
            ' whole folder.
            Dim selected As Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If selected IsNot Nothing Then key = selected.KeyFolder
            ' When both views already show this key the call does nothing; clearing either Tag
            ' forces a reload.
            If MessageBoxHelper.ToSafeString(_linksDataGridView.Tag) = key AndAlso MessageBoxHelper.ToSafeString(_thumbnailFlowPanel.Tag) = key Then Exit Sub
            ' delList runs before the three lookups, so an unknown key leaves the views as delList
            ' left them and the Tags unchanged.
            delList()
            Dim folder As Bookmarks.peek_foldersRow = BookmarkDB.GetFolderByKey(key)
            ' A tree node is only used as a group when no folder row has the key.
            Dim group As Node = If(folder Is Nothing, _bookmarksTreeView.GetNodeByKey(key), Nothing)
            Dim rows As IEnumerable(Of Bookmarks.peek_bookmarksRow)
            If folder IsNot Nothing Then
                rows = folder.Getpeek_bookmarksRows()
            ElseIf group IsNot Nothing Then
                rows = From n As Node In group.Nodes Select b = BookmarkDB.GetBookmarkByKey(n.Key) Where b IsNot Nothing
            ElseIf key.StartsWith("tag:") Then
                ' A tag matches when "tag:" plus its lowercased text equals the key. For example,
                ' the tag "News" matches "tag:news".
                rows = From t In BookmarkDB.ds.peek_tags Where Not t.IstagNull() AndAlso "tag:" & t.tag.ToLower() = key Select t.peek_bookmarksRow
            Else
                Exit Sub
            End If
            For Each bookmark As Bookmarks.peek_bookmarksRow In rows
                ' Bookmarks of a type that is hidden get neither a list row nor a thumbnail.
                If Not IsTypeShown(bookmark.bookmark_type) Then Continue For
                FillGridRow(_linksDataGridView.Rows(_linksDataGridView.Rows.Add()), bookmark)
                Dim viewer As New SolroRa.Controls.ThumbnailViewer.ImageViewer
                viewer.Tag = bookmark.Key
                AddHandler viewer.MouseClick, AddressOf Preview_MouseClick
                AddHandler viewer.MouseDoubleClick, AddressOf Preview_MouseDoubleClick
                AddHandler viewer.DragEnter, AddressOf Preview_DragEnter
                AddHandler viewer.MouseMove, AddressOf Preview_MouseMove
                AddHandler viewer.MouseDown, AddressOf Preview_MouseDown
                AddHandler viewer.MouseUp, AddressOf Preview_MouseUp
                _thumbnailFlowPanel.Controls.Add(viewer)
                ' UpdateThumbViewer finds the viewer just added by its Tag and gives it its title
                ' and image.
                UpdateThumbViewer(bookmark.Key)
            Next
            ' The zoom is applied after all thumbnails exist, and the Tags are stamped last, once
            ' the folder is fully shown.
            ApplyThumbnailZoom()
            _linksDataGridView.Tag = key
            _thumbnailFlowPanel.Tag = key
        End Sub

        ''' <summary>
        ''' A tag's button in the Tags view lists the bookmarks with that tag, as a folder's node does.
        ''' </summary>
        Private Sub OnTagSelected(ByVal sender As Object, ByVal e As EventArgs) Handles _cloudTags.PageSelected
            LoadFolder("tag:" & _cloudTags.GetSelectedPage())
        End Sub

        ''' <summary>
        ''' Writes the bookmark's values into its row of the bookmark list.
        ''' </summary>
        Private Sub FillGridRow(ByVal row As DataGridViewRow, ByVal bookmark As Bookmarks.peek_bookmarksRow)
            ' The Key in Tag is how ShowGridInfo and the rename handler find this row later.
            row.Tag = bookmark.Key
            ' A bookmark with no site icon shows the application's page icon.
            row.Cells(_pageIconColumn.Index).Value = If(bookmark.WebSiteIcon, Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Page_IE_16)
            row.Cells(_pageNameColumn.Index).Value = bookmark.bookmark_name
            row.Cells(_pageWebSiteColumn.Index).Value = bookmark.web_site
            row.Cells(_pageUrlColumn.Index).Value = bookmark.url
            row.Cells(_pageContentChangedColumn.Index).Value = bookmark.html_changed_percent
            row.Cells(_pageVisitedCountColumn.Index).Value = bookmark.count_visited
            row.Cells(_pageLastVisitedColumn.Index).Value = bookmark.date_last_visited
            row.Cells(_pageLastUpdatedColumn.Index).Value = bookmark.date_last_updated
            row.Cells(_pageCreatedOnColumn.Index).Value = bookmark.date_created
            row.Cells(_pageDirectoryColumn.Index).Value = If(bookmark.peek_foldersRow Is Nothing, String.Empty, bookmark.peek_foldersRow.folder_name)
            row.Cells(_pageStarRatingColumn.Index).Value = bookmark.star_rating
            row.Cells(_pageIsUpdatedColumn.Index).Value = bookmark.is_updated
            row.Cells(_pageSiteLocationColumn.Index).Value = bookmark.web_site_location
            row.Cells(_pageIsDeadColumn.Index).Value = bookmark.page_is_dead
            row.Cells(_pageRequiredSecurityColumn.Index).Value = bookmark.page_req_security
            row.Cells(_pageSoftErrorColumn.Index).Value = bookmark.page_soft_error
            ' A dead page is drawn in ErrorColor, even when it is also updated; an updated page is
            ' drawn in HighlightColor2, and any other in TextColor.
            row.DefaultCellStyle.ForeColor = If(bookmark.page_is_dead, ErrorColor, If(bookmark.is_updated, HighlightColor2, TextColor))
        End Sub

        ''' <summary>
        ''' Shows the bookmark's current values in its row of the list.
        ''' </summary>
        Private Sub ShowGridInfo(ByVal key As String)
            ' An unknown key changes nothing; otherwise every row carrying the key is refilled.
            Dim bookmark As Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If bookmark Is Nothing Then Exit Sub
            For Each row As DataGridViewRow In _linksDataGridView.Rows
                If MessageBoxHelper.ToSafeString(row.Tag) = key Then FillGridRow(row, bookmark)
            Next
        End Sub

        ''' <summary>
        ''' Gives the thumbnail of key the bookmark's name and page image.
        ''' </summary>
        Private Sub UpdateThumbViewer(ByVal key As String)
            Dim bookmark As Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If bookmark Is Nothing Then Exit Sub
            ' Viewers are matched by their Tag, which LoadFolder set to the bookmark's Key.
            For Each viewer As SolroRa.Controls.ThumbnailViewer.ImageViewer In _thumbnailFlowPanel.Controls
                If MessageBoxHelper.ToSafeString(viewer.Tag) <> key Then Continue For
                viewer.TitleName = bookmark.MenuName(0)
                ' A saved page image is used when its file exists; otherwise one is made by
                ' GetHTMLImage at 512 by 512.
                If File.Exists(bookmark.HTMLImagePage(False)) Then
                    viewer.LoadImage(bookmark.HTMLImagePage(False), 512, 512)
                Else
                    viewer.Image = bookmark.GetHTMLImage(512, 512, Nothing, True)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Sizes the thumbnails at the zoom slider's step (-3 to 3): each step makes them a quarter
        ''' larger or smaller than a thumbnail's own 160 by 140.
        ''' </summary>
        Private Sub ApplyThumbnailZoom()
            ' The scale is 1.25 raised to the slider's step. Step 2 gives 1.5625 and thumbnails of
            ' 250 by 219; step -1 gives 0.8 and 128 by 112.
            Dim scale As Double = Math.Pow(1.25, _thumbnailZoomSliderBar.Value)
            For Each viewer As SolroRa.Controls.ThumbnailViewer.ImageViewer In _thumbnailFlowPanel.Controls
                viewer.Size = New Size(CInt(160 * scale), CInt(140 * scale))
            Next
        End Sub

        Private Sub Preview_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' The previous viewer loses its selection colour before the clicked one gets
            ' _borderColor. The clicked bookmark is then selected in the tree and the command
            ' state follows it.
            If _currentViewer IsNot Nothing Then _currentViewer.SelectedColor = Color.Empty
            _currentViewer = CType(sender, SolroRa.Controls.ThumbnailViewer.ImageViewer)
            _currentViewer.SelectedColor = _borderColor
            Dim key As String = MessageBoxHelper.ToSafeString(_currentViewer.Tag)
            SelectNodeByKey(key, Nothing)
            UpdateCommandState(False, key)
        End Sub

        Private Sub Preview_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' Double-clicking opens just the bookmark whose Key is in the viewer's Tag.
            OpenBookmarks(New List(Of String)(New String() {MessageBoxHelper.ToSafeString(CType(sender, Control).Tag)}))
        End Sub

        Private Sub Preview_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
            ' Only text data, such as the Key a thumbnail drag carries, is accepted, and it is
            ' accepted as a move.
            e.Effect = If(e.Data.GetDataPresent(DataFormats.Text), DragDropEffects.Move, DragDropEffects.None)
        End Sub

        Private Sub Preview_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' The press point and button are kept so that MouseMove can measure the drag distance.
            _isMouseDown = True
            _pressedButton = e.Button
            _dragStartLocation = e.Location
        End Sub

        ''' <summary>
        ''' Dragging a thumbnail far enough starts a move of its bookmark; resting on it shows its
        ''' tooltip.
        ''' </summary>
        Private Sub Preview_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim viewer As Control = CType(sender, Control)
            ' A drag starts when the pointer moves farther than SystemInformation.DragSize on
            ' either axis. For example, with a size of 4 by 4, a press at 10, 10 and a move to 15,
            ' 10 gives 5, which starts it. _isDragActive stops a second start until MouseUp.
            ' Without a button down, entering a new viewer starts the tooltip timer once, with the
            ' viewer's Key in the timer's Tag.
            If _isMouseDown AndAlso Not _isDragActive AndAlso (Math.Abs(e.X - _dragStartLocation.X) > SystemInformation.DragSize.Width OrElse Math.Abs(e.Y - _dragStartLocation.Y) > SystemInformation.DragSize.Height) Then
                _isDragActive = True
                viewer.DoDragDrop(MessageBoxHelper.ToSafeString(viewer.Tag), DragDropEffects.Move)
            ElseIf Not _isMouseDown AndAlso _focusedControl IsNot viewer Then
                _focusedControl = viewer
                _toolTipTimer.Tag = viewer.Tag
                _toolTipTimer.Start()
            End If
        End Sub

        Private Sub Preview_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' Releasing the button ends both the press and the drag, so the next move can show a
            ' tooltip again.
            _isMouseDown = False
            _isDragActive = False
        End Sub

        ''' <summary>
        ''' Brings the counts and the status bar up to date after the bookmarks changed.
        ''' </summary>
        Private Sub RefreshAfterChange()
            UpdateBookmarkCounts()
            UpdateStatusBar()
        End Sub

        ''' <summary>
        ''' Puts the search text into the search box, first in its history.
        ''' </summary>
        Private Sub ApplySearchText(ByVal text As String)
            _searchComboBox.Text = text
            If String.IsNullOrEmpty(text) Then Exit Sub
            ' Removing the term and then inserting it at the front keeps it once, in first place.
            ' The history is cut to Search_History_Max but never below one entry, so a setting of
            ' 0 still keeps the term.
            _searchComboBox.Items.Remove(text)
            _searchComboBox.Items.Insert(0, text)
            While _searchComboBox.Items.Count > Math.Max(1, SettingsAccessor.GetSettings().Search_History_Max)
                _searchComboBox.Items.RemoveAt(_searchComboBox.Items.Count - 1)
            End While
            ' Removing the term from the history emptied the box when it was the chosen item.
            _searchComboBox.Text = text
        End Sub

        ''' <summary>
        ''' Lists on the search page every bookmark whose name, address, and as chosen title, notes
        ''' or saved page text match, with the number of matches.
        ''' </summary>
        Private Sub Search(ByVal text As String)
            ' The results are cleared first; empty text leaves them empty and does not switch
            ' pages.
            _searchDataGridView.Rows.Clear()
            If String.IsNullOrEmpty(text) Then Exit Sub
            ' The text is escaped unless regex mode is on. With wildcards, the escaped "\*" and
            ' "\?" become ".*" and ".", so "new*s?" becomes "new.*s.". Whole word then wraps the
            ' pattern in "\b".
            Dim pattern As String = If(_useRegExCheckBox.Checked, text, System.Text.RegularExpressions.Regex.Escape(text))
            If _wildcardsCheckBox.Checked AndAlso Not _useRegExCheckBox.Checked Then pattern = pattern.Replace("\*", ".*").Replace("\?", ".")
            If _searchWholeWordCheckBox.Checked Then pattern = "\b" & pattern & "\b"
            Dim finder As System.Text.RegularExpressions.Regex
            ' An invalid pattern raises ArgumentException, which is shown under the search page's
            ' title before the search stops.
            Try
                finder = New System.Text.RegularExpressions.Regex(pattern, If(_searchCaseCheckBox.Checked, System.Text.RegularExpressions.RegexOptions.None, System.Text.RegularExpressions.RegexOptions.IgnoreCase))
            Catch ex As ArgumentException
                MessageBoxHelper.ShowMessage(ex.Message, _searchPage.Text, True)
                Exit Sub
            End Try
            _isSearching = True
            For Each bookmark As Bookmarks.peek_bookmarksRow In BookmarkDB.ds.peek_bookmarks
                ' The hits for a bookmark are the number of matches in its name and address, plus
                ' its title and notes when those options are on and the values are not null.
                Dim found As Integer = finder.Matches(bookmark.bookmark_name).Count + finder.Matches(If(bookmark.url, String.Empty)).Count
                If _searchTitleCheckBox.Checked AndAlso Not bookmark.IstitleNull() Then found += finder.Matches(bookmark.title).Count
                If _searchNotesCheckBox.Checked AndAlso Not bookmark.IsnotesNull() Then found += finder.Matches(bookmark.notes).Count
                If _searchHtmlCheckBox.Checked Then
                    ' With the page option on, only the first update history row the relation
                    ' returns is searched.
                    For Each history As Bookmarks.peek_update_historyRow In bookmark.Getpeek_update_historyRows().Take(1)
                        found += finder.Matches(If(history.bookmark_text, String.Empty)).Count
                    Next
                End If
                ' Only bookmarks with at least one match get a row, which carries the name, the
                ' count and the address, and has the Key in Tag.
                If found > 0 Then _searchDataGridView.Rows(_searchDataGridView.Rows.Add(bookmark.bookmark_name, found, bookmark.url)).Tag = bookmark.Key
            Next
            _isSearching = False
            ' The search page is brought forward whenever a valid pattern ran, even when nothing
            ' matched.
            _mainNavigator.SelectedPage = _searchPage
        End Sub

        ''' <summary>
        ''' Shows or hides the docked window of that unique name.
        ''' </summary>
        Private Sub SetDockedWindowVisible(ByVal uniqueName As String, ByVal visible As Boolean)
            ' The docked page is shown or hidden by its unique name.
            If visible Then
                _dockingManager.ShowPage(uniqueName)
            Else
                _dockingManager.HidePage(uniqueName)
            End If
        End Sub

    End Class

End Namespace
