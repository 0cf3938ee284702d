' Drives the main window's bookmark and community commands. Hover tooltips are set up in two
' steps: ShowBookmarkTooltip stores a bookmark id in _toolTipTimer.Tag and starts the timer, and
' PositionAndShowTooltip stops that timer, reads the id back and places _contextPopup beside the
' focused grid cell or image viewer, or near the lower-left of the screen. Menu items and ribbon
' buttons are mapped to actions on the keys that GetSelectedKeys collects, and the actions that
' write or delete bookmark files pause _shortCutsWatcher while they do so. Community buttons open
' account and selection dialogs and keep credentials in the settings, where the id and password
' are read back through DecryptSetting. After a successful dialog they ask _communityProxy for a
' fresh account summary. A move between browsers runs inside a BookMarkDB transaction, with the
' window disabled and the file watchers paused until the Finally block restores them.
Option Explicit On
Option Strict On
Option Infer Off

Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit

Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.PeekABoo.Main.Community
Imports SolroRa.PeekABoo.Data.BLL

Namespace Forms

Partial Public Class frmMain
    Inherits KryptonForm

#Region "Code for setting tooltip location"

    ' Keeping the tooltip visible is preferable to following the mouse, so it is placed beside the hovered cell or control.

    Private Sub PositionAndShowTooltip(ByVal sender As Object, ByVal e As System.EventArgs)

        ' tt_Left and tt_top are the screen coordinates of the popup's top-left corner. Each
        ' branch below sets both. If _focusedControl is of any other type, both keep the Integer
        ' default of 0, so the popup opens at the screen origin.
        Dim tt_Left As Integer
        Dim tt_top As Integer
        Dim li As DataGridView.HitTestInfo
        Dim InnerPoint As Point
        Dim dgv As KryptonDataGridView
        Dim rect As Rectangle
        Dim bookmark_id As String

        ' Stopping first means one start of _toolTipTimer gives at most one popup. An early Exit Sub
        ' below therefore leaves nothing pending.
        _toolTipTimer.Stop()

        ' The popup is sized before any placement is worked out, because several branches subtract
        ' _contextPopup.Height or Width to put it above or to the left of its anchor.
        _contextPopup.Size = GetWindowSize()

        'Invalidate the tooltip since its contents may be different (ie. different title or url)
        _bookmarkTooltip.Invalidate()

        ' With no focused control, which is always the case after ShowBookmarkTooltip, the popup
        ' goes 30 px in from the left of the working area and 10 px above its bottom. For example,
        ' with a working-area height of 1040 and a popup height of 200, tt_top = 1040 - 210 = 830.
        If _focusedControl Is Nothing Then
            tt_Left = (Screen.GetWorkingArea(Me.Location).Left) + 30
            tt_top = Screen.GetWorkingArea(Me.Location).Height - (_contextPopup.Height + 10)
        ElseIf TypeOf _focusedControl Is DataGridView
            ' This branch always hit-tests _linksDataGridView, whichever grid _focusedControl
            ' holds, and turns the cursor into the row and column of the cell under it.
            InnerPoint = _linksDataGridView.PointToClient(Cursor.Position)
            li = _linksDataGridView.HitTest(InnerPoint.X, InnerPoint.Y)
            ' rect is the hovered cell's bounds in the grid's client coordinates. Its Top picks
            ' out the row, and its Left, Right and Height set the popup's offsets.
            rect = _linksDataGridView.GetCellDisplayRectangle(li.ColumnIndex, li.RowIndex, False)

            dgv = _linksDataGridView
            Dim LocToPoint As Point = New Point(_linksDataGridView.Left, _linksDataGridView.Top + rect.Top)
            ' tt_origin is the screen point at the top edge of the hovered row, offset
            ' horizontally by the grid's Left.
            Dim tt_origin As Point = dgv.PointToScreen(LocToPoint)

            ' The cursor's quadrant of the primary working area decides the placement. In the left
            ' half, the popup's left edge lines up with the cell's left edge. In the right half,
            ' the popup's right edge lines up with the cell's right edge. Example: on a 1920x1040
            ' area with the cursor at (500, 300), the popup sits just under the row (tt_top =
            ' origin.Y + rect.Height). With the cursor at (500, 900), it sits just above the row.
            If (Cursor.Position.X < (Screen.PrimaryScreen.WorkingArea.Width / 2)) Then
                If (Cursor.Position.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = tt_origin.X + rect.Left
                    tt_top = tt_origin.Y + rect.Height
                Else
                    tt_Left = tt_origin.X + rect.Left
                    tt_top = tt_origin.Y - _contextPopup.Height
                End If
            Else
                ' In the right half, the above-or-below choice tests the row's screen Y
                ' (tt_origin.Y) rather than the cursor's Y.
                If (tt_origin.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = tt_origin.X + rect.Right - _contextPopup.Width
                    tt_top = tt_origin.Y + rect.Height
                Else
                    tt_Left = tt_origin.X + rect.Right - _contextPopup.Width
                    tt_top = tt_origin.Y - _contextPopup.Height
                End If
            End If

            ' The mouse is no longer over the grid
            InnerPoint = _linksDataGridView.PointToClient(Cursor.Position)
            ' A negative client X or Y means the cursor is left of or above the grid, so nothing
            ' is shown. Positions to the right of or below the grid are not tested here.
            If (InnerPoint.X < 0) Then Exit Sub
            InnerPoint = _linksDataGridView.PointToClient(Cursor.Position)
            If (InnerPoint.Y < 0) Then Exit Sub
        ElseIf TypeOf _focusedControl Is ImageViewer

            ' The viewer can be hidden as well by the owner being invisible
            If _focusedControl.Parent Is Nothing Then Exit Sub

            ' To temporarily hold the dimensions and location for later usage
            Dim viewerLocation As Point
            Dim ImageViewer_Dimension As Rectangle

            ' viewerLocation is the viewer's top-left corner on screen, converted from its
            ' parent's client coordinates. Only the Width and Height of ImageViewer_Dimension are
            ' used below.
            viewerLocation = _focusedControl.Parent.PointToScreen(_focusedControl.Location)
            ImageViewer_Dimension = New Rectangle(_focusedControl.Location, _focusedControl.Size)
            ' The same quadrant rule, anchored at the viewer's horizontal centre. Example: a
            ' 160x120 viewer at screen (100, 200), with the cursor in the top-left quadrant, gives
            ' tt_Left = 100 + 80 = 180 and tt_top = 200 + 120 = 320. In the right half, the
            ' popup's right edge falls on that centre instead.
            If (Cursor.Position.X < (Screen.PrimaryScreen.WorkingArea.Width / 2)) Then
                If (Cursor.Position.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = viewerLocation.X + CInt((ImageViewer_Dimension.Width / 2))
                    tt_top = viewerLocation.Y + ImageViewer_Dimension.Height
                Else
                    tt_Left = viewerLocation.X + CInt((ImageViewer_Dimension.Width / 2))
                    tt_top = viewerLocation.Y - _contextPopup.Height
                End If
            Else
                If (viewerLocation.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = viewerLocation.X + CInt((ImageViewer_Dimension.Width / 2)) - _contextPopup.Width
                    tt_top = viewerLocation.Y + ImageViewer_Dimension.Height
                Else
                    tt_Left = viewerLocation.X + CInt((ImageViewer_Dimension.Width / 2)) - _contextPopup.Width
                    tt_top = viewerLocation.Y - _contextPopup.Height
                End If
            End If
        End If

        ' The id comes from the Tag that ShowBookmarkTooltip stored. SetToolTip runs only for ids
        ' with the decoded prefix, the same prefix OnMoveBookmarkClick uses to tell bookmark keys
        ' from folder keys. A folder key only sets BookmarkID.
        bookmark_id = MessageBoxHelper.ToText(_toolTipTimer.Tag)
        _bookmarkTooltip.BookmarkID = MessageBoxHelper.ToText(_toolTipTimer.Tag)
        If bookmark_id.StartsWith(ResourceStrings.DecodeString(118743483)) Then
            _bookmarkTooltip.SetToolTip()
        End If
        ' The popup is shown first, and _toolTipFadeInTimer is started after it.
        ' OnBookmarkActionClick starts the matching fade-out timer.
        _contextPopup.Show(New Point(tt_Left, tt_top))
        _toolTipFadeInTimer.Start()

        ' Once the popup is up, activation goes back to the form that holds the focused control,
        ' if that control belongs to a form.
        If Not _focusedControl Is Nothing Then
            Dim f As Form = _focusedControl.FindForm()
            If Not f Is Nothing Then f.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Clearing _focusedControl sends the next PositionAndShowTooltip run into its first branch, so
    ''' a tooltip asked for by id is placed at the lower-left of the screen, not beside a cell or
    ''' viewer.
    ''' </summary>
    Private Sub ShowBookmarkTooltip(ByVal bookmark_id As String)

        _focusedControl = Nothing

        ' An open popup is refreshed in place. Otherwise the id travels in _toolTipTimer.Tag and the
        ' popup appears when the timer fires.
        If _contextPopup.Visible = True Then
            _bookmarkTooltip.BookmarkID = bookmark_id
            _bookmarkTooltip.SetToolTip()
        Else
            _toolTipTimer.Tag = bookmark_id

            _toolTipTimer.Start()
        End If

    End Sub

#End Region

#Region " Bookmark Actions "

    Private Sub OnBookmarkActionClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Keys are collected once before dispatching, and every action below works on that same
        ' list. The fade-out timer starts on every command, whichever sender matches.
        Dim keys As List(Of String) = GetSelectedKeys()
        _toolTipFadeOutTimer.Start()

        ' The first match wins, and a menu item and its ribbon button share one action.
        If sender Is _favoritePageChangesMenuItem OrElse
            sender Is _favoritePageChangesButton Then
            ' Of the actions here, only this one and the delete pass True as the second argument.
            ShowBookmarks(keys, True)
        ElseIf sender Is _favoriteDeleteMenuItem OrElse
            sender Is _favoriteDeleteButton Then
            ' Ignore the action while the user is typing in one of the text fields
            If Not _notesTextBox.Focused AndAlso Not _tagsTextBox.Focused AndAlso Not _searchComboBox.Focused Then
                ' Delete asks for confirmation on each key, because RemoveBookmarks is called with
                ' confirm set.
                RemoveBookmarks(keys, True)
            End If
        ElseIf sender Is _favoriteUpdatePageMenuItem OrElse
            sender Is _favoriteUpdatePageButton Then
            QueueBookmarkLoad(keys)
        ElseIf sender Is _favoriteOpenMenuItem OrElse
            sender Is _favoriteOpenButton Then
            OpenBookmarks(keys)
        ElseIf sender Is _favoriteNewBookmarkMenuItem OrElse
            sender Is _favoriteNewBookmarkButton Then
            CopyBookmarks(keys)
        ElseIf sender Is _favoriteNewFolderMenuItem OrElse
            sender Is _favoriteNewFolderButton Then
            AddFolder(keys)
        ElseIf sender Is _favoriteRenameMenuItem OrElse
            sender Is _favoriteRenameButton Then
            RenameBookmarks(keys)
        ElseIf sender Is _favoriteScheduleMenuItem OrElse
            sender Is _favoriteScheduleButton Then
            EditSchedules(keys)
        ElseIf sender Is _favoriteAddNotesMenuItem OrElse
            sender Is _favoriteAddNotesButton Then
            EditBookmarks(keys)
        ElseIf sender Is _favoritePropertiesMenuItem Then
            ' Properties is reached only from the menu item. It opens just the first key and does
            ' nothing when the selection is empty.
            If keys.Count > 0 Then
                ShowProperties(keys(0), False)
            End If
        ElseIf sender Is _closeMenuItem Then
            ' The close item closes the context menu and also hides _menuPopup.
            _favoriteContextMenu.Close()
            _menuPopup.Hide()
        End If

    End Sub

#End Region

#Region " User is attempting to create or log in to an account "

    ''' <summary>
    ''' createNew picks the create-account form, otherwise the log-in form. Both get _accountFilter
    ''' as RegistrationCode. On OK the credentials are saved, menus refreshed, an account summary
    ''' requested and the join and create buttons disabled, and True is returned. Any other result
    ''' re-enables those buttons and returns False. Callers use False to stop the command that
    ''' needed an account.
    ''' </summary>
    Private Function ShowCommunityUserDialog(ByVal createNew As Boolean) As Boolean

        If createNew Then
            Using frmCreateUser As New frmCommunityCreateUser
                With frmCreateUser
                    .RegistrationCode = _accountFilter

                    Dim dr As DialogResult = .ShowDialog(Me)

                    If dr = Windows.Forms.DialogResult.OK Then
                        ' SaveCommunityUser has to run before GetCommunityValue on the next line,
                        ' so that the summary request carries the id just saved. Without an
                        ' account that value is "0", which CInt turns into 0.
                        SaveCommunityUser(.GetUserName(), .UserID, .GetEmail(), .GetPassword())
                        UpdateMenuState()
                        _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                        _communityJoinButton.Enabled = False
                        _communityUserCreateButton.Enabled = False
                        Return True
                    End If

                    _communityJoinButton.Enabled = True
                    _communityUserCreateButton.Enabled = True
                End With
            End Using
        Else
            Using frmUser As New frmCommunityUser
                With frmUser
                    .RegistrationCode = _accountFilter

                    Dim dr As DialogResult = .ShowDialog(Me)

                    If dr = Windows.Forms.DialogResult.OK Then
                        SaveCommunityUser(.GetNewUserName(), .UserID, .GetUserEmail(), .GetUserPassword())
                        UpdateMenuState()
                        _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                        _communityJoinButton.Enabled = False
                        _communityUserCreateButton.Enabled = False
                        Return True
                    End If

                    _communityJoinButton.Enabled = True
                    _communityUserCreateButton.Enabled = True
                End With
            End Using
        End If

        Return False

    End Function

#End Region

#Region " Main Menu Selection Bar "

    Private Sub ApplyViewMenuSelection(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Select Case True runs only the first checked item, in the order History, Updated,
        ' Changed, Popular. If none is checked, nothing is rebuilt.
        Select Case True
            Case _recentListHistoryContextMenuItem.Checked : RebuildRecentByDayOfWeek(False)
            Case _recentListUpdatedContextMenuItem.Checked : RebuildRecentByUpdated(False)
            Case _recentListChangedContextMenuItem.Checked : RebuildRecentDocuments(False)
            Case _recentListPopularContextMenuItem.Checked : RebuildRecentByVisits(False)
        End Select
    End Sub

#End Region

#Region " Main Ribbon "

    Private Sub OnRibbonMinimizedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is KryptonRibbon AndAlso _viewFullScreenButton.Checked = False Then
            Dim d As Boolean = _mainRibbon.MinimizedMode
        End If

    End Sub

    Private Sub OnOptionsButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowOptions()
    End Sub

    Private Sub OnAboutButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowAbout()
    End Sub

    Private Sub OnAppMenuButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' A sender that is not a ButtonSpecAppMenu throws InvalidCastException at this cast. A
        ' button that matches none of the three cases does nothing.
        Dim button As ButtonSpecAppMenu = CType(sender, ButtonSpecAppMenu)

        Select Case True
            Case button Is _appMenuExitButton : ShowConfirmDialog()
            Case button Is _appMenuOptionsButton : ShowOptions()
            Case button Is _appMenuHideButton : SaveWindowState()
        End Select
    End Sub

#End Region

#Region " Main Ribbon - Community "

    Private Sub OnCommunityButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim button As KryptonRibbonGroupButton = CType(sender, KryptonRibbonGroupButton)
        ' Whether the user has an account is decided once, from the stored user name, before any
        ' dialog opens. A case that opens a dialog does not read it again.
        Dim IsPeekABoo_User As Boolean = (SettingsAccessor.GetSettings().Community_UserName.Length > 0)

        Select Case True

            Case button Is _communityJoinButton
                If ShowCommunityUserDialog(True) Then
                    _communityJoinButton.Enabled = False
                    _communityUserCreateButton.Enabled = False
                End If

            Case button Is _communitySyncLibraryButton
                ' On OK from the join dialog, menus are refreshed and a new account summary is
                ' requested for the stored id. An existing user is limited to adding bookmarks.
                Using frm_CommunityJoin As New frmCommunityJoin()
                    With frm_CommunityJoin
                        .RegistrationCode = _accountFilter
                        .SetDeadPageColor(ErrorColor)
                        .SetUpdatedColor(HighlightColor2)

                        If IsPeekABoo_User Then
                            .AddBookmarksOnly = True
                        End If

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            UpdateMenuState()
                            _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                        End If
                    End With
                End Using

            Case button Is _remoteDeleteButton
                ' The delete dialog lists each entry of _syncBookmarksItems. ShortText comes from
                ' the item's Tag, and LongText is its ExtraText after the first newline, where + 2
                ' skips a two-character CR LF. Example: "Home" + CR LF + "12 links" gives IndexOf
                ' 4 and Substring(6) = "12 links". If the text has no newline, IndexOf is -1 and
                ' only the first character is dropped.
                Dim frmCD As New frmCommunityDelete
                With frmCD
                    .RegistrationCode = _accountFilter

                    For Each kbi As KryptonContextMenuItem In _syncBookmarksItems.Items
                        Dim li As New KryptonListItem
                        With li
                            .ShortText = CStr(kbi.Tag)
                            .LongText = kbi.ExtraText.Substring(kbi.ExtraText.IndexOf(Environment.NewLine) + 2)
                            .Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Computer_16
                        End With
                        .CommunityUserList.Items.Add(li)
                    Next

                    ' Local and server deletions made in the dialog are passed back through these
                    ' two handlers while it is open.
                    AddHandler .SyncDeleteLocal, AddressOf RemoveBookmarksForKey
                    AddHandler .SyncDeleteServer, AddressOf RemoveAccountEntry
                    .ShowDialog()
                End With

            Case button Is _communityUserLoginButton Or button Is _remoteUserLoginButton

                ' The log-in form opens pre-filled from the settings, with the password and id
                ' decrypted by GetCommunityValue.
                Using frmUser As New frmCommunityUser
                    With frmUser
                        .RegistrationCode = _accountFilter
                        .SetNewUserName(GetCommunityValue(Defaults.AccountType.Account_User_Name))
                        .SetUserEmail(GetCommunityValue(Defaults.AccountType.Account_User_Email))
                        .SetUserPassword(GetCommunityValue(Defaults.AccountType.Account_User_Password))
                        .UserID = GetCommunityValue(Defaults.AccountType.AccountID)

                        Dim dr As DialogResult = .ShowDialog(Me)

                        If dr = Windows.Forms.DialogResult.OK Then
                            SaveCommunityUser(.GetNewUserName(), .UserID, .GetUserEmail(), .GetUserPassword())
                            _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)

                            _communityJoinButton.Enabled = False
                            _communityUserCreateButton.Enabled = False
                        Else
                            'If the user credentials are empty, clear all user data
                            If String.IsNullOrEmpty(.GetNewUserName()) AndAlso String.IsNullOrEmpty(.GetUserEmail()) AndAlso String.IsNullOrEmpty(.GetUserPassword()) Then
                                SettingsAccessor.GetSettings().Community_UserEmail = String.Empty
                                SettingsAccessor.GetSettings().Community_UserName = String.Empty
                                SettingsAccessor.GetSettings().Community_UserPassword = String.Empty
                                SettingsAccessor.GetSettings().Community_UserID = String.Empty

                                _communityJoinButton.Enabled = True
                                _communityUserCreateButton.Enabled = True
                            End If

                            _favoriteTotalLabel.TextLine1 = LocalizedResources.GetText745() & ResourceStrings.DecodeString(118704558)
                            _favoriteDateLabel.TextLine1 = LocalizedResources.GetText1079() & ResourceStrings.DecodeString(118704592)

                            ' This is the same collection that _remoteSyncWorker receives and that
                            ' the delete dialog lists.
                            _syncBookmarksItems.Items.Clear()
                        End If

                    End With
                End Using

                ' UpdateMenuState runs after the dialog whatever its result, since the stored
                ' account may have changed or been cleared.
                UpdateMenuState()

            Case button Is _communityUserCreateButton Or button Is _remoteUserCreateButton
                ' The create form is filled the same way as the log-in form. Any result other than
                ' OK re-enables the join and create buttons.
                Using frmCreateUser As New frmCommunityCreateUser
                    With frmCreateUser
                        .RegistrationCode = _accountFilter
                        .SetUserName(GetCommunityValue(Defaults.AccountType.Account_User_Name))
                        .SetEmail(GetCommunityValue(Defaults.AccountType.Account_User_Email))
                        .SetPassword(GetCommunityValue(Defaults.AccountType.Account_User_Password))
                        .UserID = GetCommunityValue(Defaults.AccountType.AccountID)

                        Dim dr As DialogResult = .ShowDialog(Me)

                        If dr = Windows.Forms.DialogResult.OK Then
                            SaveCommunityUser(.GetUserName(), .UserID, .GetEmail(), .GetPassword())
                            _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                            _communityJoinButton.Enabled = False
                            _communityUserCreateButton.Enabled = False
                        Else
                            _communityJoinButton.Enabled = True
                            _communityUserCreateButton.Enabled = True
                        End If
                    End With
                End Using

            Case button Is _communityLearnMoreButton
                ' Process.Start hands a decoded resource string to the shell to open.
                Process.Start(ResourceStrings.DecodeString(118704580))

            Case button Is _communityInterestButton

                ' A user who has no account yet must create one or log in first
                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                ClosingLongForm()
                ResetCommunitySearch()

                Using frmGroup As New frmCommunitySelect
                    With frmGroup
                        ' The group selection runs with the account filter as its category, with a
                        ' search breadth from GetUserList. On OK the folder view is rebuilt with
                        ' the grouping kept in the settings.
                        ._selectedCategory = _accountFilter
                        .SelectionMode = GetUserList()
                        ._searchMode = Defaults.CommunitySelection.Groups_for_My_Users

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Me.Refresh()
                            RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
                        End If
                    End With
                End Using

            Case button Is _communityTopWebSitesButton

                ClosingLongForm()
                ResetCommunitySearch()

                ' Unlike the interest command, this selection needs no account. It uses a decoded
                ' category and the public-study search mode.
                Using frmStudy As New frmCommunitySelect
                    With frmStudy
                        ._selectedCategory = ResourceStrings.DecodeString(118704403)
                        .SelectionMode = GetUserList()
                        ._searchMode = Defaults.CommunitySelection.Users_for_Public_Studies

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Me.Refresh()
                            RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
                        End If
                    End With
                End Using

            Case button Is _communityAddButton
                ' A click while _syncServicesWorker is busy does nothing. Otherwise both entry
                ' points for the sync are disabled, and the loading circle is shown in place of
                ' the status image before the worker starts.
                If Not _syncServicesWorker.IsBusy Then
                    ' Disable the buttons until the operation is completed.
                    _communityAddButton.Enabled = False
                    _utilitySyncLibraryItem.Enabled = False

                    _syncBookmarksStatusLabel.Image = Nothing
                    _usbBusyLoadingCircle.Visible = True
                    _syncServicesWorker.RunWorkerAsync()
                End If

            Case button Is _remoteAccountSelectButton

                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                ClosingLongForm()

                Using frmSelect As New frmCommunitySelect
                    With frmSelect
                        ._selectedCategory = _accountFilter
                        ' The dialog gets the stored account id. The summary request after OK uses
                        ' the dialog's _accountId, so it follows whatever account the dialog
                        ' leaves there.
                        ._accountId = GetCommunityValue(Defaults.AccountType.AccountID)
                        .SelectionMode = GetUserList()
                        ._searchMode = Defaults.CommunitySelection.Members_for_Selected_Groups
                        .SetIconList(_themesImageList)

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            _communityProxy.AccountSummaryListAsync(CInt(._accountId), _accountFilter)
                        End If
                    End With
                End Using

            Case button Is _remoteSyncAccountButton

                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                ' Account sync controls are disabled even when the worker is already busy and no
                ' new run starts. The worker gets the Items collection of _syncBookmarksItems
                ' itself as its argument.
                SetAccountSyncEnabled(False)
                ResetCommunitySearch()
                If Not _remoteSyncWorker.IsBusy Then
                    _remoteSyncWorker.RunWorkerAsync(_syncBookmarksItems.Items)
                End If

        End Select
    End Sub

#End Region

#Region " Move Bookmarks Between Browsers "

    Private Sub OnMoveBookmarkClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim bookmarkType As TypeOfBookmark
        Dim bookmarkRow As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        Dim folderRow As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow
        Dim key As String = String.Empty
        ' Only the first selected key is moved. The decoded prefix marks a bookmark key, and any
        ' other key is looked up as a folder. When the list is empty, the whole command is
        ' skipped.
        Dim keys As List(Of String) = GetSelectedKeys()

        bookmarkRow = Nothing
        folderRow = Nothing

        If keys.Count > 0 Then
            key = keys(0)
            If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                bookmarkRow = BookmarkDB.GetBookmarkByKey(key)
            Else
                folderRow = BookmarkDB.GetFolderByKey(key)
            End If

            ' Only the ribbon button asks which browser to use. The menu items set bookmarkType
            ' directly in the Select Case further down.
            If sender Is _favoriteSyncWithButton Then
                Dim dialog As New SolroRa.ControlsV.VDialog.VDialog
                Dim syncPanel As New BookmarkSyncPanel

                With dialog
                    .Owner = Me
                    .WindowTitle = LocalizedResources.GetText1077()
                    .MainInstruction = LocalizedResources.GetText1087()
                    .Buttons = New SolroRa.ControlsV.VDialogButton() {New SolroRa.ControlsV.VDialogButton(SolroRa.ControlsV.VDialog.VDialogResult.Cancel)}
                    .MainIcon = SolroRa.ControlsV.VDialog.VDialogIcon.Question
                    .DefaultButton = SolroRa.ControlsV.VDialogDefaultButton.Button1
                    .Content = LocalizedResources.GetText766()
                    .CustomControl = syncPanel

                    syncPanel.lnkSyncWithChrome.Visible = BookmarkDB.ChromeInstalled
                    syncPanel.lnkSyncWithFirefox.Visible = BookmarkDB.FirefoxInstalled

                    ' A folder cannot be moved to the browser it already belongs to
                    If folderRow IsNot Nothing Then
                        ' VB identifiers are case-insensitive, so TypeOfBookmark.FireFox and
                        ' TypeOfBookmark.Firefox name the same member.
                        Select Case folderRow.folder_type
                            Case TypeOfBookmark.IE
                                syncPanel.lnkSyncWithIE.Enabled = False
                            Case TypeOfBookmark.FireFox
                                syncPanel.lnkSyncWithFirefox.Enabled = False
                                syncPanel.lnkSyncWithFirefox.Visible = BookmarkDB.FirefoxInstalled
                            Case TypeOfBookmark.Chrome
                                syncPanel.lnkSyncWithChrome.Enabled = False
                                syncPanel.lnkSyncWithChrome.Visible = BookmarkDB.ChromeInstalled
                        End Select
                    End If

                    ' Cancel returns before the window is disabled and the watchers are paused, so
                    ' nothing needs restoring.
                    If .Show() = SolroRa.ControlsV.VDialog.VDialogResult.Cancel Then Exit Sub

                    ' bookmarkType comes from the panel. The Select Case below has no case for the
                    ' ribbon button, so this choice is kept.
                    bookmarkType = syncPanel.GetSelectedBookmarkType()
                End With
            End If

            ' The window is disabled and ClosingLongForm runs before the move. The Finally block
            ' enables the window again.
            _shortCutsWatcher.EnableRaisingEvents = False
            Me.Enabled = False
            ClosingLongForm()

            Select Case True
                Case sender Is _syncWithChromeMenuItem
                    bookmarkType = TypeOfBookmark.Chrome
                Case sender Is _syncWithFirefoxMenuItem
                    bookmarkType = TypeOfBookmark.Firefox
                Case sender Is _syncWithIeMenuItem
                    bookmarkType = TypeOfBookmark.IE
            End Select

            ' All three file watchers are paused for the move, and each is switched back on in the
            ' Finally block whatever its state before.
            _imageFilesWatcher.EnableRaisingEvents = False
            _mhtmlFilesWatcher.EnableRaisingEvents = False
            _shortCutsWatcher.EnableRaisingEvents = False
            Me.Cursor = Cursors.WaitCursor

            SolroRa.PeekABoo.Data.DAL.BookMarkDB.TransactionStart()
            Try
            ' If neither row was found, nothing is moved, but the transaction is still opened and
            ' committed, and the destination root is still reloaded.
            If bookmarkRow IsNot Nothing Then
                MoveToBrowser(bookmarkRow, bookmarkType, False)
            ElseIf folderRow IsNot Nothing Then
                MoveToBrowser(folderRow, bookmarkType, True)
            End If
            Finally
            ' A move that fails (a folder's file paste or store call) still ends the transaction
            ' and brings back the cursor, the watchers and the window.
            SolroRa.PeekABoo.Data.DAL.BookMarkDB.TransactionCommit()

            Me.Cursor = Cursors.Default

            ' Only the destination browser's root folder is reloaded here.
            Select Case bookmarkType
                Case TypeOfBookmark.IE
                    ReloadRootFolder(BookmarkDB.RootID_IE, False)
                Case TypeOfBookmark.Firefox
                    ReloadRootFolder(BookmarkDB.RootID_Firefox, False)
                Case TypeOfBookmark.Chrome
                    ReloadRootFolder(BookmarkDB.RootID_Chrome, False)
            End Select

            _imageFilesWatcher.EnableRaisingEvents = True
            _mhtmlFilesWatcher.EnableRaisingEvents = True
            _shortCutsWatcher.EnableRaisingEvents = True

            _thumbnailFlowPanel.Tag = Nothing
            _linksDataGridView.Tag = Nothing
            Me.Enabled = True

            UpdateStatusBar()
            UpdateBookmarkCounts()
            End Try
        End If

    End Sub

#End Region

#Region " Selection and Bookmark Actions "

    ''' <summary>
    ''' The keys the bookmark commands work on: the selected rows of the list, else the chosen
    ''' thumbnail, else the selected tree node.
    ''' </summary>
    Private Function GetSelectedKeys() As List(Of String)
        ' The grid is read only while it is visible, and rows without a Tag are skipped. The
        ' current viewer is used only when the grid gave nothing and the viewer still has a
        ' parent, and the tree's selected node only after that. Example: three tagged rows
        ' selected in a visible grid give three keys, and the viewer and tree are ignored. With
        ' nothing selected anywhere, the list is empty.
        Dim keys As New List(Of String)
        If _linksDataGridView.Visible Then
            For Each row As DataGridViewRow In _linksDataGridView.SelectedRows
                If row.Tag IsNot Nothing Then keys.Add(MessageBoxHelper.ToSafeString(row.Tag))
            Next
        End If
        If keys.Count = 0 AndAlso _currentViewer IsNot Nothing AndAlso _currentViewer.Parent IsNot Nothing Then
            keys.Add(MessageBoxHelper.ToSafeString(_currentViewer.Tag))
        ElseIf keys.Count = 0 AndAlso _bookmarksTreeView.SelectedNode IsNot Nothing Then
            keys.Add(MessageBoxHelper.ToSafeString(_bookmarksTreeView.SelectedNode.Tag))
        End If
        Return keys
    End Function

    ''' <summary>
    ''' Deletes the bookmarks and folders of keys, each after the user agrees when confirm is set,
    ''' and takes them out of the tree, the menu, the list and the thumbnails. A folder's bookmarks
    ''' and folders go with it. The Favorites watcher rests meanwhile, as the files are deleted here.
    ''' </summary>
    Private Sub RemoveBookmarks(ByVal keys As List(Of String), ByVal confirm As Boolean)
        ' The watcher's earlier state is saved and put back in Finally. A nested call saves the
        ' paused state and puts it back, so only the outermost call re-enables the watcher.
        Dim watching As Boolean = _shortCutsWatcher.EnableRaisingEvents
        _shortCutsWatcher.EnableRaisingEvents = False
        Try
            For Each key As String In keys
                If confirm Then
                    Using dialog As New SolroRa.PeekABoo.Main.Dialogs.frmBookmarkDelete(key)
                        ' Any answer other than Yes skips only this key. The rest of the list is
                        ' still processed.
                        If dialog.ShowDialog(Me) <> DialogResult.Yes Then Continue For
                    End Using
                End If
                Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
                Dim folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = BookmarkDB.GetFolderByKey(key)
                ' A key that is neither a bookmark nor a folder is skipped. A child that was
                ' already deleted along with its parent folder is one such case.
                If bookmark Is Nothing AndAlso folder Is Nothing Then Continue For
                Dim node As SolroRa.EntrySet.Lists.Node = _bookmarksTreeView.GetNodeByKey(key)
                If node IsNot Nothing Then node.Remove()
                RemoveMenuItem(_bookmarkMenu.Items, key)
                RemoveImageViewer(key)
                ' Rows are walked from the end, so RemoveAt never shifts a row that has not been
                ' checked yet.
                For i As Integer = _linksDataGridView.Rows.Count - 1 To 0 Step -1
                    If MessageBoxHelper.ToSafeString(_linksDataGridView.Rows(i).Tag) = key Then _linksDataGridView.Rows.RemoveAt(i)
                Next
                If bookmark IsNot Nothing Then
                    bookmark.Delete(True)
                Else
                    ' A folder's own bookmarks and subfolders are removed first through a
                    ' recursive call without confirmation, and the folder row after them. Example:
                    ' folder F holding bookmark B and folder S removes B, then S and its contents,
                    ' then F.
                    RemoveBookmarks(BookmarkDB.GetBookmarksByKey(key).Select(Function(b) b.Key).Concat(BookmarkDB.GetFoldersByKey(key).Select(Function(f) f.Key)).ToList(), False)
                    folder.Delete(True)
                End If
            Next
            ' The data set is written once per call, after all the keys in the list. Each nested
            ' call writes once as well.
            BookmarkDB.UpdateDS(False)
        Finally
            _shortCutsWatcher.EnableRaisingEvents = watching
        End Try
        RefreshAfterChange()
        ' The Details panel leaves the deleted items too.
        UpdateCommandState(False, GetSelectedKeys().FirstOrDefault())
    End Sub

    ''' <summary>
    ''' Copies the selected community bookmarks into the favourites. Without one, the new bookmark
    ''' dialog adds a bookmark to the folder chosen in it.
    ''' </summary>
    Private Sub CopyBookmarks(ByVal keys As List(Of String))
        Dim copied As Boolean = False
        For Each key As String In keys
            Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            ' Only bookmarks whose type value is above TypeOfBookmark.Chrome are copied, always
            ' into BookmarkDB.FavoritesFolder, keeping their name and URL.
            If bookmark IsNot Nothing AndAlso bookmark.bookmark_type > TypeOfBookmark.Chrome Then
                SaveFavorite(BookmarkDB.FavoritesFolder, bookmark.bookmark_name, bookmark.url)
                copied = True
            End If
        Next
        ' When at least one bookmark was copied, the new-bookmark dialog is not shown.
        If copied Then Exit Sub
        Using dialog As New SolroRa.PeekABoo.Main.Dialogs.frmAddNewBookmark(_favoriteNewBookmarkButton.TextLine1)
            dialog.SetTreeVisible(True)
            If dialog.ShowDialog(Me) <> DialogResult.Yes Then Exit Sub
            Dim folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = BookmarkDB.GetFolderByKey(dialog.GetSelectedFolderKey())
            Dim folderPath As String = BookmarkDB.FavoritesFolder
            ' A folder chosen in the dialog is used only when its type is IE. Any other choice, or
            ' no choice, saves into the favourites folder.
            If folder IsNot Nothing AndAlso folder.folder_type = TypeOfBookmark.IE Then folderPath = folder.PathFull
            Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow = SaveFavorite(folderPath, dialog.txtNewName.Text, dialog.cmbNewURL.Text)
            ' The notes are stored before UpdateDS, and the tags are kept after it, so both are in
            ' place before ShowKeptDetails reads the selected bookmark.
            bookmark.notes = dialog.txtNotes.Text
            BookmarkDB.UpdateDS(False)
            KeepTags(bookmark, dialog.txtTags.Text)
            ' The Details pane was filled by SaveFavorite; it shows the stored notes and tags.
            ShowKeptDetails(SelectedBookmark(), True, True)
        End Using
    End Sub

    ''' <summary>
    ''' Writes an Internet Explorer favourite (.url file) and adds it as a bookmark.
    ''' </summary>
    Private Function SaveFavorite(ByVal folderPath As String, ByVal name As String, ByVal url As String) As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        ' Example: folderPath "C:\Fav" and name "News" give "C:\Fav\News.url", provided
        ' SafeFileName leaves the name as it is. The file holds "[InternetShortcut]", then "URL="
        ' plus the address, each line ending in a newline.
        Dim fileName As String = IO.Path.Combine(folderPath, SafeFileName(name) & ".url")
        ' The watcher is paused while the file is written and registered here, and switched on
        ' afterwards whatever its state before.
        _shortCutsWatcher.EnableRaisingEvents = False
        Try
            IO.File.WriteAllText(fileName, String.Format("[InternetShortcut]{0}URL={1}{0}", Environment.NewLine, url))
            ' WriteAllText overwrites a file of the same name. If a bookmark is already recorded
            ' for that file, it is reused, and BookmarkAddIE runs only when the lookup returns
            ' Nothing.
            Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow = If(BookmarkDB.GetBookmarkByFileName(fileName), BookmarkDB.BookmarkAddIE(fileName))
            ShowFolderPrimary(bookmark.Key)
            RefreshAfterChange()
            Return bookmark
        Finally
            _shortCutsWatcher.EnableRaisingEvents = True
        End Try
    End Function

    ''' <summary>
    ''' Asks for a name and makes a new folder in the folder of the first key (the folder of the
    ''' bookmark, for a bookmark key), or in the favourites when there is none.
    ''' </summary>
    Friend Sub AddFolder(ByVal keys As List(Of String))
        ' The parent is a folder key's own folder, or for a bookmark key the folder holding it.
        ' With no usable key, the parent is the root found by BookmarkDB.RootID_IE. Example: a
        ' bookmark in folder 12 puts the new folder under folder 12, with that folder's computer
        ' name and type.
        Dim parent As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = Nothing
        If keys.Count > 0 Then
            parent = BookmarkDB.GetFolderByKey(keys(0))
            Dim bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(keys(0))
            If parent Is Nothing AndAlso bookmark IsNot Nothing Then parent = bookmark.peek_foldersRow
        End If
        If parent Is Nothing Then parent = BookmarkDB.GetFolderByKey(BookmarkDB.RootID_IE)
        Dim name As String
        ' The rename dialog is reused with an empty box. Cancel, or a name that is empty after
        ' trimming, leaves everything unchanged.
        Using dialog As New SolroRa.PeekABoo.Main.Dialogs.frmBookmarkRename(parent)
            dialog.NewNameBox.Text = String.Empty
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            name = dialog.NewNameBox.Text.Trim()
        End Using
        If name.Length = 0 Then Exit Sub
        _shortCutsWatcher.EnableRaisingEvents = False
        Try
            Dim id As Integer = BookmarkDB.CreateNewFolder(name, parent.computer_name, CInt(parent.folder_type), CInt(parent.folder_id))
            ' The new row is looked up by the id that CreateNewFolder returns, and element (0) is
            ' the only match expected.
            Dim folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow = CType(BookmarkDB.ds.peek_folders.Select(String.Format("folder_id = {0}", id)), SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow())(0)
            ' Folders of the FireFox and Chrome types are also added through their
            ' browser-specific calls. Other types need only the data set update.
            Select Case CType(folder.folder_type, TypeOfBookmark)
                Case TypeOfBookmark.FireFox : BookmarkDB.FirefoxFolderAdd(folder)
                Case TypeOfBookmark.Chrome : BookmarkDB.ChromeFolderAdd(folder)
            End Select
            BookmarkDB.UpdateDS(False)
            ShowFolderPrimary(folder.Key, True)
        Finally
            _shortCutsWatcher.EnableRaisingEvents = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens each bookmark's properties on their details, where its notes are kept.
    ''' </summary>
    Private Sub EditBookmarks(ByVal keys As List(Of String))
        ' Each key opens its own properties, one after another. The Properties command instead
        ' opens only the first key and passes False.
        For Each key As String In keys
            ShowProperties(key, True)
        Next
    End Sub

    ''' <summary>
    ''' Moves a bookmark or a folder to the root of another browser's bookmarks.
    ''' </summary>
    Private Sub MoveToBrowser(ByVal row As Object, ByVal bookmarkType As TypeOfBookmark, ByVal isFolder As Boolean)
        Dim key As String
        ' isFolder has to match the real row type. Otherwise CType throws InvalidCastException.
        If isFolder Then
            key = CType(row, SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow).Key
        Else
            key = CType(row, SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow).Key
        End If
        ' Any type other than FireFox or Chrome moves the item to the IE root.
        Select Case bookmarkType
            Case TypeOfBookmark.FireFox : MoveItem(key, BookmarkDB.RootID_Firefox, True)
            Case TypeOfBookmark.Chrome : MoveItem(key, BookmarkDB.RootID_Chrome, True)
            Case Else : MoveItem(key, BookmarkDB.RootID_IE, True)
        End Select
    End Sub

    ''' <summary>
    ''' Counts the bookmarks of each browser and the dead, password and soft error pages.
    ''' </summary>
    Private Sub UpdateBookmarkCounts()
        With BookmarkDB.ds.peek_bookmarks
            ' Each count is the length of a DataTable.Select filter. The enum is cast to Integer
            ' so the filter reads "bookmark_type = n". The dead, security and soft-error counts
            ' cover bookmarks of every type. UpdateStatusBar reads these fields.
            _ieCount = .Select(String.Format("bookmark_type = {0}", CInt(TypeOfBookmark.IE))).Length
            _firefoxCount = .Select(String.Format("bookmark_type = {0}", CInt(TypeOfBookmark.FireFox))).Length
            _chromeCount = .Select(String.Format("bookmark_type = {0}", CInt(TypeOfBookmark.Chrome))).Length
            _deadCount = .Select("page_is_dead = True").Length
            _securityRequiredCount = .Select("page_req_security = True").Length
            _softErrorCount = .Select("page_soft_error = True").Length
        End With
    End Sub

    ''' <summary>
    ''' Shows the number of bookmarks, dead pages and duplicates in the status bar, and lists
    ''' the duplicates and dead pages on their pages.
    ''' </summary>
    Private Sub UpdateStatusBar()
        ' The total adds only the three browser counts, so bookmarks of any other type are left
        ' out.
        _bookmarksStatusLabel.Text = (_ieCount + _firefoxCount + _chromeCount).ToString()
        _deadLinksStatusLabel.Text = _deadCount.ToString()
        _duplicatesStatusLabel.Text = BookmarkDB.CountDuplicates(String.Empty).ToString()
        SetDeadVisibility()
        ListCountedBookmarks()
    End Sub

#End Region

#Region " Community Account "

    ''' <summary>
    ''' The community account values kept in the settings; the account id and password are kept
    ''' encrypted as SaveCommunityUser writes them. Without an account the id is "0".
    ''' </summary>
    Private Function GetCommunityValue(ByVal type As Defaults.AccountType) As String
        ' The name and email are returned as stored, while the password and id are decrypted
        ' first. Any AccountType not listed falls through to the id.
        Dim settings As My.MySettings = SettingsAccessor.GetSettings()
        Select Case type
            Case Defaults.AccountType.Account_User_Name : Return settings.Community_UserName
            Case Defaults.AccountType.Account_User_Email : Return settings.Community_UserEmail
            Case Defaults.AccountType.Account_User_Password : Return DecryptSetting(settings.Community_UserPassword)
            Case Else
                Dim id As String = DecryptSetting(settings.Community_UserID)
                ' A missing id, or one that fails to decrypt, becomes "0", so callers' CInt yields
                ' 0 and never fails on an empty string.
                Return If(String.IsNullOrEmpty(id), "0", id)
        End Select
    End Function

    Private Function DecryptSetting(ByVal value As String) As String
        ' An empty value is returned as is, without decrypting. Any exception during decryption,
        ' such as bad data or a key mismatch, also gives an empty string.
        If String.IsNullOrEmpty(value) Then Return String.Empty
        Try
            Dim info As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
            Dim decrypted As Encryption.Data = info.Decrypt(New Encryption.Data(value), New Encryption.Data(AutoKey()))
            Return If(decrypted Is Nothing, String.Empty, decrypted.Text)
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' A new community search starts without the filter of the last one.
    ''' </summary>
    Private Sub ResetCommunitySearch()
        ' Clearing _lastFilterText means a new community search starts without the previous
        ' search's filter.
        _lastFilterText = String.Empty
    End Sub

    ''' <summary>
    ''' Registered copies search the community without limit; others get the limited search.
    ''' </summary>
    Private Function GetUserList() As Defaults.CommunitySelectMode
        ' Only the Registered and Premium values give TopSearch. Every other _viewSettings value
        ' gives Limited.
        If _viewSettings = Defaults.CommunitySelectMode.Registered OrElse _viewSettings = Defaults.CommunitySelectMode.Premium Then Return Defaults.CommunitySelectMode.TopSearch
        Return Defaults.CommunitySelectMode.Limited
    End Function

#End Region

End Class

End Namespace
