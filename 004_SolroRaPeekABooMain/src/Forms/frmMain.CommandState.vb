' Keeps the main window's commands, Details panel and bookmark views in step with the current
' selection and grouping. RefreshFolderView empties every view, switches the edit and toolbar
' commands off, and checks the buttons of the chosen grouping. It then rebuilds that grouping's
' display and, when rebuilding, shows a tray balloon with bookmark counts. UpdateCommandState
' takes the key of the selected item, fills the Details panel, and then enables or disables the
' ribbon buttons, menu items and quick access buttons. It decides from whether the key names a
' bookmark or a folder, the folder's type, the tree depth, the checked view button and the
' clipboard. The small Set...Enabled helpers switch each group of matching ribbon, menu and quick
' access commands to one value, so a command reads the same in every place it appears.
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Workspace
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.PeekABoo.Data.Bookmarks

Namespace Forms
Partial Public Class frmMain
    Inherits KryptonForm

#Region "Declarations"

#End Region

#Region "TaskDialogs"

    ''' <summary>
    ''' Opens the bookmarks listed under the clicked recent item's owner menu, one after another.
    ''' Each opens through the shell, either live or from its saved archive, and the loop stops at
    ''' the configured window limit.
    ''' </summary>
    Private Sub OnRecentItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim row As peek_bookmarksRow
        Dim row_folder As peek_foldersRow
        Dim key As String

        Dim clickedItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        row = Nothing
        row_folder = Nothing
        ' The window state is saved before any browser windows are launched, and those windows may
        ' take focus from this form.
        SaveWindowState()
        ' this is needed to refresh
        Application.DoEvents()

        Try
            ' The owner item's Tag holds the key of the group, and ObjectToString turns the Tag
            ' into the string used for the lookup.
            key = MessageBoxHelper.ObjectToString(clickedItem.OwnerItem.Tag)

            Dim tagmenu As ToolStripItemCollection
            ' The items AddMenu returns for this key under _bookmarkMenu are walked in order, and
            ' each item's Tag holds a bookmark or folder key.
            tagmenu = AddMenu(Me._bookmarkMenu.Items, key)

            For Each menuitem As ToolStripItem In tagmenu
                key = MessageBoxHelper.ObjectToString(menuitem.Tag)
                ' Keys that start with this prefix are bookmark keys and are looked up as
                ' bookmarks; all other keys are looked up as folders. UpdateCommandState and
                ' OnOptionItemClick use the same test.
                If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                    row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
                Else
                    row_folder = Data.BLL.BookmarkDB.GetFolderByKey(key)
                End If
                If row IsNot Nothing Then
                    ' A bookmark flagged with PageError is skipped and does not count toward the
                    ' window limit.
                    If Not row.PageError Then
                        If row.url IsNot Nothing Then
                            ' With Work Offline checked, the saved archive file from
                            ' MHTLMFilename(False) is opened instead of the live address, and no
                            ' pause follows it.
                            If Not Me._favoriteWorkOfflineButton.Checked Then
                                ShellOpen(row.url)
                                ' Pauses the UI thread for one second after each live page, so
                                ' opening 10 live bookmarks holds the form for at least 10
                                ' seconds.
                                Threading.Thread.Sleep(1000)
                            Else
                                ShellOpen(row.MHTLMFilename(False))
                            End If
                            i += 1
                            ' if we have a LOT of windows open, something is wrong
                            If i = SettingsAccessor.GetSettings().Option_Max_WindowsToOpen Then
                                Dim newmesg As String
                                ' although we can't detect when all windows will be closed, we can warn the individual
                                newmesg = String.Format(LocalizedResources.GetText1332(), i)
                                ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, newmesg, LocalizedResources.GetText588(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit For
                            End If
                        Else
                            Dim newmesg As String
                            newmesg = String.Format(ResourceStrings.DecodeString(118704317), row_folder.folder_name)
                            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, newmesg, LocalizedResources.GetText106(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' A bare Throw passes the exception on with its original stack trace.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the display for the grouping in viewchange. When rebuild is True, it
    ''' also stores that grouping as the current view and ends with a tray balloon summarising the
    ''' counts. When rebuild is False, only the display changes.
    ''' </summary>
    Private Sub RefreshFolderView(ByVal viewchange As Defaults.FolderGrouping, ByVal rebuild As Boolean)
        Dim txt As String
        ' _isDialogOpen stays True while the views are torn down and rebuilt. The tray shows the
        ' search-folder icon until the chosen view's icon replaces it.
        _isDialogOpen = True
        Me._trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Search_Folder_Icon
        ' we must handle exceptions
        Try
            ' Any error from clearing the menu is ignored so the rebuild can go on. The menu is
            ' cleared again after DoEvents below.
            Me._bookmarkMenu.Items.Clear()
        Catch ex As Exception

        End Try

        ' Every view is emptied before the rebuild, so no node, thumbnail, row or tag page from
        ' the previous grouping remains.
        Me._bookmarksTreeView.Nodes.Clear()
        Me._thumbnailFlowPanel.Controls.Clear()
        ' clear listview just in case user wonders what happened
        Me._linksDataGridView.Rows.Clear()
        Me._cloudTags.ClearPages()

        ' tag views on the quickview need to be removed or they stay on the old view
        CarouselView.GetElementFlow.ItemsSource = Nothing
        ' The carousel's text box is cleared along with its item source, so nothing from the old
        ' view stays visible.
        Me.CarouselView.GetTxtBookmark.Text = String.Empty
        ' Lets the cleared controls repaint before the slower rebuild starts.
        Application.DoEvents()

        ' The working set is trimmed here, after an out-of-memory failure, and again at the end,
        ' around the memory-heavy rebuild.
        TrimWorkingSet()
        Try
            Me._bookmarkMenu.Items.Clear()
        Catch ex As Exception

        End Try

        ' Only a rebuild writes the grouping into the settings and _lastFolderView. A call with
        ' False changes the display but leaves the stored view as it was.
        If rebuild Then
            SetCurrentView(viewchange)
        End If
        ' Start with every copy, cut, paste and toolbar command disabled, so nothing stays
        ' enabled for a node that was just removed.
        SetDeadVisibility()
        ' These defaults suit every grouping except the tag view, which overrides them below.
        ' Clearing both panel Tags drops any reference to the old view's selection.
        Me._bookmarksTreeView.Visible = True
        Me._cloudTags.Visible = False
        Me._thumbnailFlowPanel.Tag = Nothing
        Me._linksDataGridView.Tag = Nothing
        SetCopyEnabled(False)
        SetCutEnabled(False)
        SetPasteEnabled(False)
        SetToolbarEnabled(False)
        SetAllEditEnabled(False)
        ' Only the chosen view's buttons show checked.
        For Each button As KryptonRibbonGroupButton In {Me._favoriteSortByFolderButton, Me._favoriteSortByWebSiteButton, Me._favoriteSortByAtoZButton, Me._favoriteSortByTagsButton}
            button.Checked = False
        Next
        For Each button As ToolStripButton In {Me._viewByFolderButton, Me._viewByWebSiteButton, Me._viewByAtoZButton, Me._viewByTagsButton}
            button.Checked = False
        Next

        Try
            ' Each case sets the tray icon, checks the ribbon button, radio button and toolbar
            ' button of its grouping, and calls its own Reset routine with an empty string. A
            ' value outside these four cases leaves every view button unchecked and the views
            ' empty.
            Select Case viewchange
                Case Defaults.FolderGrouping.DirectoryView
                    Me._trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Dir_Icon
                    ' update the ribbon
                    Me._favoriteSortByFolderButton.Checked = True
                    Me._sortByFolderRadioButton.Checked = True
                    Me._viewByFolderButton.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetDirectory(String.Empty, True)
                Case Defaults.FolderGrouping.WebsiteView
                    Me._trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_WebSite_Icon
                    ' update the ribbon
                    Me._favoriteSortByWebSiteButton.Checked = True
                    Me._sortBySiteNameRadioButton.Checked = True
                    Me._viewByWebSiteButton.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetTree(String.Empty)
                Case Defaults.FolderGrouping.AlphabeticView
                    Me._trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_AToZ_Icon
                    ' update the ribbon
                    Me._favoriteSortByAtoZButton.Checked = True
                    Me._sortByAtoZRadioButton.Checked = True
                    Me._viewByAtoZButton.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetAlphabetic(String.Empty)
                ' The tag view hides the tree and shows _cloudTags instead. Every other case
                ' keeps the tree shown and _cloudTags hidden, as set above.
                Case Defaults.FolderGrouping.TaggedItemsView
                    Me._trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Tag_Icon
                    ' update the ribbon
                    Me._viewByTagsButton.Checked = True
                    Me._sortByTagsRadioButton.Checked = True
                    Me._favoriteSortByTagsButton.Checked = True
                    ' we do not show the tree, but the tags view
                    Me._bookmarksTreeView.Visible = False
                    Me._cloudTags.Visible = True
                    ResetTags(String.Empty)
            End Select
        Catch ex As OutOfMemoryException
            TrimWorkingSet()
            KryptonMessageBox.Show(ResourceStrings.DecodeString(118704381), ResourceStrings.DecodeString(118704166), MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

        _isDialogOpen = False
        Me._trayNotifyIcon.Visible = True
        If rebuild Then
            ' The balloon title joins the application title with its Major.Minor.Build version
            ' numbers.
            txt = String.Format(LocalizedResources.GetText650(), My.Application.Info.Title, String.Format(ResourceStrings.DecodeString(118704259), My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build))
            ' Every count is padded to three characters so the columns line up. For example, 12
            ' IE, 3 Firefox and 0 Chrome bookmarks give a total of " 15". The IE line appears only
            ' when its view menu item is checked. The Firefox and Chrome lines also need the
            ' browser to be installed. The 10 is the balloon timeout in milliseconds.
            Me._trayNotifyIcon.ShowBalloonTip(10, txt, String.Format(LocalizedResources.GetText1167(), (_ieCount + _firefoxCount + _chromeCount).ToString.PadLeft(3), Environment.NewLine, _deadCount.ToString.PadLeft(3), _securityRequiredCount.ToString.PadLeft(3), _softErrorCount.ToString.PadLeft(3), MessageBoxHelper.ObjectToString(SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate, LocalizedResources.GetText543(), LocalizedResources.GetText1319(), Nothing), _columnWidth.ToString.PadLeft(3), _columnHeight.ToString.PadLeft(3), _dragOffset.ToString.PadLeft(3), If(Me._viewIeMenuItem.Checked, String.Format(ResourceStrings.DecodeString(118704216), _ieCount.ToString.PadLeft(3)), String.Empty), If(Data.BLL.BookmarkDB.FirefoxInstalled AndAlso Me._viewFirefoxMenuItem.Checked, String.Format(LocalizedResources.GetText434(), _firefoxCount.ToString.PadLeft(3), Environment.NewLine), String.Empty), If(Data.BLL.BookmarkDB.ChromeInstalled AndAlso Me._viewChromeMenuItem.Checked, String.Format(ResourceStrings.DecodeString(118729927) & LocalizedResources.GetText147() & ResourceStrings.DecodeString(118704281), _chromeCount.ToString.PadLeft(3), Environment.NewLine), String.Empty)), ToolTipIcon.Info)
        End If
        ' set the tooltip text
        Me._trayNotifyIcon.Text = String.Format(LocalizedResources.GetText733(), Environment.NewLine)
        ' Trims memory again once the new view and balloon are in place.
        TrimWorkingSet()
    End Sub

    ''' <summary>
    ''' Sets every bookmark command to match the item whose key is given, or to no item when the key
    ''' is empty. force_update switches the update and open labels, and it is also what enables the
    ''' open, options, save-to and schedule commands. The Details panel is filled first. The
    ''' bookmark and folder rows are then resolved, and the commands are set last, with delete,
    ''' rename, copy, cut, paste and new item depending on the checked view button.
    ''' </summary>
    Private Sub UpdateCommandState(ByVal force_update As Boolean, ByVal key As String)
        Dim hasBookmarks As Boolean
        Dim canDelete As Boolean
        Dim bUpdate As Boolean
        Dim row As peek_bookmarksRow

        Dim bRefresh As Boolean = True
        Dim row_folder As peek_foldersRow
        ' The folder-view flag is read once at the start and later drives the print and export
        ' toolbar.
        Dim bIsFolder As Boolean = IsFolderview()

        row = Nothing
        row_folder = Nothing
        ' The Details panel and the kept details are refreshed before any command changes, so they
        ' show the same item the commands are set for.
        ShowDetailsValues(key)
        ShowKeptDetails(Data.BLL.BookmarkDB.GetBookmarkByKey(key), True, True)

        ' get main folder/bookmark information
        Dim bookmarks As peek_bookmarksRow()
        ' An empty key leaves row and row_folder Nothing and hasBookmarks False, which switches
        ' off every command that needs a selection.
        If Not String.IsNullOrEmpty(key) Then
            ' For a bookmark, its parent folder row is taken through the row relation. For a
            ' folder key, the folder is looked up directly.
            If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
                If row IsNot Nothing Then
                    row_folder = row.peek_foldersRow
                End If
            Else
                row_folder = Data.BLL.BookmarkDB.GetFolderByKey(key)
            End If

            ' hasBookmarks is True only when GetAllBookmarks returns a non-empty array. A Nothing
            ' result leaves it False.
            bookmarks = GetAllBookmarks(key)
            If bookmarks IsNot Nothing Then
                hasBookmarks = (bookmarks.Length > 0)
            End If
        End If

        ' Notes can be added only when a bookmark, not a folder, is selected.
        Me._favoriteAddNotesButton.Enabled = (row IsNot Nothing)
        Me._favoriteAddNotesMenuItem.Enabled = Me._favoriteAddNotesButton.Enabled
        ' This ButtonSpec is enabled exactly when no bookmark is selected, the opposite of
        ' _favoriteAddNotesButton.
        Me._notesGetButton.Enabled = CType(Not Me._favoriteAddNotesButton.Enabled, ButtonEnabled)
        ' Save and undo on the notes panel are enabled whatever is selected.
        Me._notesSaveButton.Enabled = CType(True, ButtonEnabled)
        Me._notesUndoButton.Enabled = CType(True, ButtonEnabled)
        ' The schedule button is touched only while its Tag matches this string. Otherwise it
        ' keeps its earlier state. When touched, it needs force_update and an unlocked state.
        If MessageBoxHelper.ObjectToString(Me._favoriteScheduleButton.Tag) = ResourceStrings.DecodeString(118704207) Then
            Me._favoriteScheduleButton.Enabled = force_update And (Not _isLocked)
            Me._favoriteScheduleMenuItem.Enabled = Me._favoriteScheduleButton.Enabled
        End If

        'set label
        Me._favoriteNewBookmarkMenuItem.Text = LocalizedResources.GetText017()
        Me._favoriteNewBookmarkButton.TextLine1 = LocalizedResources.GetText016()
        ' force_update chooses between two sets of labels for the update page command.
        If force_update Then
            Me._favoriteUpdatePageMenuItem.Text = LocalizedResources.GetText1199()
            Me._favoriteUpdatePageButton.TextLine2 = LocalizedResources.GetText699()
        Else
            Me._favoriteUpdatePageMenuItem.Text = LocalizedResources.GetText1190()
            Me._favoriteUpdatePageButton.TextLine2 = LocalizedResources.GetText040()
        End If
        ' Updating is blocked while locked or while the update worker is still busy, so a second
        ' update cannot start on top of a running one.
        Me._favoriteUpdatePageButton.Enabled = (Not _isLocked) And (Not Me._updateBookmarkWorker.IsBusy)
        Me._favoriteUpdatePageMenuItem.Enabled = Me._favoriteUpdatePageButton.Enabled
        Me._favoriteUpdatePageMenuItem.Enabled = Me._favoriteUpdatePageButton.Enabled
        ' Properties are offered only in the folder view.
        Me._favoritePropertiesMenuItem.Enabled = Me._viewByFolderButton.Checked
        Me._favoriteOptionsMenuItem.Enabled = force_update
        Me._saveToImageContextMenuItem.Enabled = force_update
        Me._saveToMhtmlContextMenuItem.Enabled = force_update
        Me._saveToTextContextMenuItem.Enabled = force_update
        ' Print, preview, export and email follow the folder view, not the selection.
        SetToolbarEnabled(bIsFolder)
        ' Without force_update, open depends on the selection having bookmarks: a folder with 0
        ' bookmarks disables all three open commands. With force_update, they are always enabled
        ' and get the other labels.
        If Not force_update Then
            Me._favoriteOpenMenuItem.Text = LocalizedResources.GetText414()
            Me._favoriteOpenButton.TextLine2 = LocalizedResources.GetText040()
            Me._favoriteOpenButton.ToolTipTitle = LocalizedResources.GetText415()
            Me._quickAccessFavoriteOpenButton.ToolTipTitle = LocalizedResources.GetText415()
            Me._favoriteOpenMenuItem.Enabled = hasBookmarks
            Me._favoriteOpenButton.Enabled = hasBookmarks
            Me._quickAccessFavoriteOpenButton.Enabled = hasBookmarks
        Else
            Me._favoriteOpenMenuItem.Text = LocalizedResources.GetText413()
            Me._favoriteOpenButton.TextLine2 = String.Empty
            Me._favoriteOpenButton.ToolTipTitle = LocalizedResources.GetText416()
            Me._quickAccessFavoriteOpenButton.ToolTipTitle = LocalizedResources.GetText416()
            Me._favoriteOpenMenuItem.Enabled = force_update
            Me._favoriteOpenButton.Enabled = force_update
            Me._quickAccessFavoriteOpenButton.Enabled = force_update
        End If

        ' turn on/off tag features
        If row IsNot Nothing Then
            ' Page changes are offered only when all three conditions hold. For example, a
            ' bookmark with 2 tags on a 4-processor machine at 12% changed is enabled, while one
            ' with a single tag is not. With no bookmark selected, bUpdate stays False.
            If (row.Getpeek_tagsRows().Length > 1) AndAlso (ComputerFastEnough() >= Defaults.CommunitySelectMode.Fast) AndAlso (row.html_changed_percent > 0) Then
                bUpdate = True
            Else
                bUpdate = False
            End If
        End If
        Me._favoritePageChangesMenuItem.Enabled = bUpdate
        Me._favoritePageChangesButton.Enabled = bUpdate
        Me._quickAccessFavoriteChangesButton.Enabled = bUpdate
        Me._notificationPanel.BtnViewChanges.Enabled = bUpdate
        ' All three sync commands start enabled, and then the one matching the selected folder's
        ' source type is switched off.
        Me._syncWithIeMenuItem.Enabled = True
        Me._syncWithFirefoxMenuItem.Enabled = True
        Me._syncWithChromeMenuItem.Enabled = True

        ' if it is a folder, then these options are different
        If row_folder IsNot Nothing Then
            Select Case row_folder.folder_type
                Case Data.BLL.TypeOfBookmark.IE
                    Me._syncWithIeMenuItem.Enabled = False
                Case Data.BLL.TypeOfBookmark.FireFox
                    Me._syncWithFirefoxMenuItem.Enabled = False
                Case Data.BLL.TypeOfBookmark.Chrome
                    Me._syncWithChromeMenuItem.Enabled = False
            End Select
        End If

        ' Select Case True runs only the first branch whose view button is checked. If no view
        ' button is checked, delete, rename, copy, cut, paste and new item keep their previous
        ' state.
        Select Case True
            Case Me._viewByFolderButton.Checked
                ' In the folder view, deletion depends on the folder type and the tree depth.
                ' Types 0, 5, 6 and 7 allow any node below the root, types 1 and 2 need an indent
                ' of at least 2, and types 3 and 4 leave canDelete False. For example, a type 1
                ' node at indent 1 cannot be deleted.
                If Me._bookmarksTreeView.SelectedNode IsNot Nothing AndAlso row_folder IsNot Nothing Then
                    Select Case row_folder.folder_type
                        Case 0, 5, 6, 7
                            canDelete = (Me._bookmarksTreeView.SelectedNode.IndentLevel > 0)
                        Case 1
                            canDelete = (Me._bookmarksTreeView.SelectedNode.IndentLevel > 1)
                        Case 2
                            canDelete = (Me._bookmarksTreeView.SelectedNode.IndentLevel > 1)
                        Case 3, 4
                    End Select

                ElseIf row Is Nothing Then
                    canDelete = False
                ElseIf row_folder Is Nothing Then
                    canDelete = False
                End If

                ' figure out default for deleting and renaming bookmark
                If row Is Nothing OrElse row.bookmark_type <= Data.BLL.TypeOfBookmark.Chrome Then
                    SetDeleteEnabled(canDelete)
                    SetRenameEnabled(canDelete)
                Else
                    If row_folder IsNot Nothing Then
                        Me._favoriteNewBookmarkMenuItem.Text = LocalizedResources.GetText031()
                        Me._favoriteNewBookmarkButton.TextLine1 = ResourceStrings.DecodeString(118704253)
                    End If
                    SetDeleteEnabled(True)
                    SetRenameEnabled(False)
                End If

                ' bRefresh decides copy and cut. It is False only for a known folder that cannot
                ' be deleted, so a type 0 root at indent 0 gets no copy or cut.
                If row_folder IsNot Nothing Then
                    If Not canDelete Then
                        bRefresh = False
                    End If
                Else
                    bRefresh = True
                End If

                ' set copy/paste operations
                SetPasteEnabled(My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704224)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704541)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704527)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704574)))

                ' Bookmark types 5 and above always allow copy and cut and never allow paste,
                ' whatever canDelete says.
                If row IsNot Nothing AndAlso row.bookmark_type >= 5 Then
                    bRefresh = True
                    SetPasteEnabled(False)
                End If

                SetCopyEnabled(bRefresh)

                Select Case True
                    ' Either of these two radio choices turns cut off regardless of the
                    ' selection.
                    Case Me._pasteMenuUrlRadioButton.Checked, Me._pasteMenuImageRadioButton.Checked
                        SetCutEnabled(False)

                    Case Else
                        SetCutEnabled(bRefresh)
                End Select

                ' New bookmark and folder depend on the folder type. With no folder, the argument
                ' below is False, so they are disabled.
                If row_folder IsNot Nothing Then
                    Select Case row_folder.folder_type
                        Case 0, 5, 6, 7
                            SetNewItemEnabled(row_folder IsNot Nothing)
                        Case 1, 2
                            ' Types 1 and 2 allow a new bookmark or folder only for a selected node below
                            ' the root. Types 3 and 4 leave that state as it was.
                            SetNewItemEnabled((row_folder IsNot Nothing) And (Me._bookmarksTreeView.SelectedNode IsNot Nothing AndAlso Me._bookmarksTreeView.SelectedNode.IndentLevel > 0))
                        Case 3, 4
                    End Select
                Else
                    SetNewItemEnabled(row_folder IsNot Nothing)
                End If

                ' The sync-with button is enabled only while its Tag matches this string.
                ' Otherwise it keeps its state.
                If MessageBoxHelper.ObjectToString(Me._favoriteSyncWithButton.Tag) = ResourceStrings.DecodeString(118704207) Then
                    Me._favoriteSyncWithButton.Enabled = True
                    Me._syncWithMenuItem.Enabled = True
                End If

            ' In the alphabetic, website and tag views there is no paste, cut or new bookmark or folder.
            ' Rename follows force_update alone.
            Case Me._viewByAtoZButton.Checked, Me._viewByWebSiteButton.Checked, Me._viewByTagsButton.Checked
                ' Outside the folder view, folders and low-type bookmarks can be deleted only
                ' under force_update. Higher types can always be deleted.
                If row Is Nothing OrElse row.bookmark_type <= Data.BLL.TypeOfBookmark.Chrome Then
                    SetDeleteEnabled(force_update)
                Else
                    SetDeleteEnabled(True)
                End If
                SetRenameEnabled(force_update)
                SetPasteEnabled(False)
                SetCutEnabled(False)
                ' Copy needs a selected bookmark here, because a folder cannot be copied in these
                ' groupings.
                SetCopyEnabled(row IsNot Nothing)
                SetNewItemEnabled(False)
                Me._favoriteSyncWithButton.Enabled = False
                Me._syncWithMenuItem.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' The Details panel shows the name, address, web site, folder and location of the bookmark
    ''' with this key, or the name and path of the folder with this key.
    ''' </summary>
    Private Sub ShowDetailsValues(ByVal key As String)
        ' A non-empty key is first tried as a bookmark. The folder is then the bookmark's parent,
        ' or otherwise the key looked up as a folder.
        Dim row As peek_bookmarksRow = If(String.IsNullOrEmpty(key), Nothing, Data.BLL.BookmarkDB.GetBookmarkByKey(key))
        Dim folder As peek_foldersRow = If(row IsNot Nothing, row.peek_foldersRow, If(String.IsNullOrEmpty(key), Nothing, Data.BLL.BookmarkDB.GetFolderByKey(key)))
        Me._nameHeaderLabel.Text = If(row IsNot Nothing, row.bookmark_name, If(folder IsNot Nothing, folder.folder_name, String.Empty))
        Me._urlHeaderLabel.Values.ExtraText = If(row Is Nothing, String.Empty, row.url)
        Me._webSiteHeaderLabel.Values.ExtraText = If(row Is Nothing, String.Empty, row.web_site)
        ' A selected folder shows its full path, while a bookmark shows only its folder's name.
        Me._folderHeaderLabel.Values.ExtraText = If(folder Is Nothing, String.Empty, If(row Is Nothing, folder.PathFull, folder.folder_name))
        Me._siteLocationLabel.Values.ExtraText = If(row Is Nothing, String.Empty, row.web_site_location)
        ' The name column takes these values' width, cut where a long address would leave the notes narrower
        ' than at the start (240), so the notes take the width left beside the columns again.
        Me._nameTableLayoutPanel.MaximumSize = New Size(Math.Max(1, Me._flowPanel.ClientSize.Width - Me._detailsTableLayoutPanel.Width - 240 - 3 * Me._notesTableLayoutPanel.Margin.Horizontal), 0)
        FitNotesWidth()
    End Sub

    ''' <summary>
    ''' The notes take the width left beside the name and details columns and the three margins.
    ''' </summary>
    Private Sub FitNotesWidth()
        ' Continuing the example, 1200 - (642 + 300 + 18) = 240, which gives the notes the 240 set
        ' aside above.
        Me._notesTableLayoutPanel.Width = Me._flowPanel.ClientSize.Width - (Me._nameTableLayoutPanel.Width + Me._detailsTableLayoutPanel.Width + 3 * Me._notesTableLayoutPanel.Margin.Horizontal)
    End Sub

    ''' <summary>
    ''' Applies a checked or unchecked options menu item to the bookmark the context menu was opened
    ''' on, then refreshes that bookmark's grid info.
    ''' </summary>
    Private Sub OnOptionItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As peek_bookmarksRow
        Dim key As String

        Dim mi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' The context menu's Tag holds the key of the item it was opened for.
        key = MessageBoxHelper.ObjectToString(Me._favoriteContextMenu.Tag)

        ' The schedule timer is started on every click, before the key is checked, even when the
        ' key turns out to be a folder's.
        Me._scheduleUpdateTimer.Start()

        ' Only bookmark keys are handled. A folder key changes nothing.
        If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
            row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
            If row IsNot Nothing Then
                Select Case mi.Name
                    Case Me._optionsNotifyChangesMenuItem.Name
                        ' invert the setting!!!
                        row.do_not_notify = Not mi.Checked
                    Case Me._optionsSyncMenuItem.Name
                        ' invert the setting!!!
                        row.do_not_sync = Not mi.Checked
                    Case Me._optionsUpdateMenuItem.Name
                        ' invert the setting!!!
                        row.do_not_update = Not mi.Checked
                    Case Me._optionsDeadMenuItem.Name
                        ' The dead, security and soft error flags and the archive setting are
                        ' stored just as checked, with no inversion.
                        row.page_is_dead = mi.Checked
                        ' this also affects the visibility of this bookmark
                        SetDeadVisibility()
                    Case Me._optionsSecurityRequiredMenuItem.Name
                        row.page_req_security = mi.Checked
                    Case Me._optionsSoftErrorMenuItem.Name
                        row.page_soft_error = mi.Checked
                    Case Me._optionsMhtMenuItem.Name
                        row.use_ie_web_archive = mi.Checked
                End Select

                ShowGridInfo(row.Key)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete is kept matched across the ribbon, the menu and quick access.
    ''' </summary>
    Private Sub SetDeleteEnabled(ByVal Enable As Boolean)
        Me._favoriteDeleteButton.Enabled = Enable
        Me._favoriteDeleteMenuItem.Enabled = Enable
        Me._quickAccessFavoriteDeleteButton.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Copy is kept matched between the ribbon button and the menu item.
    ''' </summary>
    Private Sub SetCopyEnabled(ByVal Enable As Boolean)
        Me._favoriteEditCopyButton.Enabled = Enable
        Me._favoriteEditCopyMenuItem.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Cut is kept matched between the ribbon button and the menu item.
    ''' </summary>
    Private Sub SetCutEnabled(ByVal Enable As Boolean)
        Me._favoriteEditCutButton.Enabled = Enable
        Me._favoriteEditCutMenuItem.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Sets copy, cut and paste together, as RefreshFolderView does after clearing the views.
    ''' </summary>
    Private Sub SetAllEditEnabled(ByVal Enable As Boolean)
        SetCopyEnabled(Enable)
        SetCutEnabled(Enable)
        SetPasteEnabled(Enable)
    End Sub

    ''' <summary>
    ''' Carries the paste state computed from the clipboard in
    ''' UpdateCommandState.
    ''' </summary>
    Private Sub SetPasteEnabled(ByVal Enable As Boolean)
        Me._favoriteEditPasteButton.Enabled = Enable
        Me._favoriteEditPasteMenuItem.Enabled = Enable
        Me._editPasteMenuItem.Enabled = Enable
    End Sub

    ''' <summary>
    ''' New bookmark and new folder are always switched together on the ribbon, the menu and quick
    ''' access.
    ''' </summary>
    Private Sub SetNewItemEnabled(ByVal Enable As Boolean)
        Me._favoriteNewBookmarkButton.Enabled = Enable
        Me._favoriteNewBookmarkMenuItem.Enabled = Enable
        Me._quickAccessFavoriteNewBookmarkButton.Enabled = Enable
        Me._favoriteNewFolderButton.Enabled = Enable
        Me._favoriteNewFolderMenuItem.Enabled = Enable
        Me._quickAccessFavoriteNewFolderButton.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Print, preview, print options and export are switched together. Their tooltip bodies are
    ''' passed through AdjustTooltipText on every call.
    ''' </summary>
    Private Sub SetToolbarEnabled(ByVal Enable As Boolean)
        Me._printToItemContextMenuItem.Enabled = Enable
        Me._printToPreviewContextMenuItem.Enabled = Enable
        Me._favoritePrintButton.Enabled = Enable
        Me._favoritePreviewButton.Enabled = Enable
        Me._favoritePrintButton.ToolTipBody = AdjustTooltipText(Me._favoritePrintButton.ToolTipBody)
        Me._favoritePreviewButton.ToolTipBody = AdjustTooltipText(Me._favoritePreviewButton.ToolTipBody)
        Me._favoritePrintOptionsButton.Enabled = Enable
        Me._favoriteExportButton.Enabled = Enable
        Me._favoritePrintOptionsButton.ToolTipBody = AdjustTooltipText(Me._favoritePrintOptionsButton.ToolTipBody)
        Me._favoriteExportButton.ToolTipBody = AdjustTooltipText(Me._favoriteExportButton.ToolTipBody)
        ' _favoriteEmailButton also requires a machine not rated Slow. ComputerFastEnough is called
        ' even when Enable is False.
        Me._favoriteEmailButton.Enabled = (Not (ComputerFastEnough() = Defaults.CommunitySelectMode.Slow)) And Enable
        Me._favoriteEmailButton.ToolTipBody = AdjustTooltipText(Me._favoriteEmailButton.ToolTipBody)
    End Sub

    ''' <summary>
    ''' Account sync is switched on the ribbon button and both menu items together.
    ''' </summary>
    Private Sub SetAccountSyncEnabled(ByVal Enable As Boolean)
        Me._remoteSyncAccountButton.Enabled = Enable
        Me._utilitySyncAccountItem.Enabled = Enable
        Me._syncWithAccountItem.Enabled = Enable
        Me._syncWithAccountItem.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Rename is kept matched across the ribbon, the menu and quick access.
    ''' </summary>
    Private Sub SetRenameEnabled(ByVal Enable As Boolean)
        Me._favoriteRenameButton.Enabled = Enable
        Me._favoriteRenameMenuItem.Enabled = Enable
        Me._quickAccessFavoriteRenameButton.Enabled = Enable
    End Sub

#End Region

    ''' <summary>
    ''' Keeps viewchange as the grouping the tree is shown in.
    ''' </summary>
    Private Sub SetCurrentView(ByVal viewchange As Defaults.FolderGrouping)
        ' The grouping is stored as an integer both in the settings and in _lastFolderView, so the
        ' two agree.
        SettingsAccessor.GetSettings().Option_Folder_View = CInt(viewchange)
        _lastFolderView = CInt(viewchange)
    End Sub

    ''' <summary>
    ''' The dead links entry of the status bar shows only while dead pages exist.
    ''' </summary>
    Private Sub SetDeadVisibility()
        ' Counts the bookmark rows whose page_is_dead column is True through a DataTable filter.
        ' The label shows when the count is above zero.
        _deadLinksStatusLabel.Visible = Data.BLL.BookmarkDB.ds.peek_bookmarks.Select("page_is_dead = True").Length > 0
    End Sub

    Private Function IsFolderview() As Boolean
        ' The folder view is taken to be active exactly when the toolbar's folder button is
        ' checked.
        Return _viewByFolderButton.Checked
    End Function

    ''' <summary>
    ''' Slow on a single processor, Fast with more.
    ''' </summary>
    Private Function ComputerFastEnough() As Defaults.CommunitySelectMode
        ' For example, a 1-processor machine rates Slow, which disables email and page changes,
        ' while 2 or more processors rate Fast.
        Return If(Environment.ProcessorCount > 1, Defaults.CommunitySelectMode.Fast, Defaults.CommunitySelectMode.Slow)
    End Function

End Class
End Namespace
