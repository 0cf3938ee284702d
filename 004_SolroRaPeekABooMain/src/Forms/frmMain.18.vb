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

        Dim tt_Left As Integer
        Dim tt_top As Integer
        Dim li As DataGridView.HitTestInfo
        Dim InnerPoint As Point
        Dim dgv As KryptonDataGridView
        Dim rect As Rectangle
        Dim bookmark_id As String

        ' Stopping first means one start of PopupTimer gives at most one popup. An early Exit Sub
        ' below therefore leaves nothing pending.
        PopupTimer.Stop()

        ' The popup is sized before positioning because every placement below uses its Height or
        ' Width.
        _contextPopup.Size = GetWindowSize()

        'Invalidate the tooltip since its contents may be different (ie. different title or url)
        _bookmarkTooltip.Invalidate()

        If _focusedControl Is Nothing Then
            ' This is 30 pixels in from the left edge and 10 pixels above the bottom. For example,
            ' a working height of 1040 and a popup height of 200 give a top of 830.
            tt_Left = (Screen.GetWorkingArea(Me.Location).Left) + 30
            tt_top = Screen.GetWorkingArea(Me.Location).Height - (_contextPopup.Height + 10)
        ElseIf TypeOf _focusedControl Is DataGridView
            InnerPoint = GetDataGridView2.PointToClient(Cursor.Position)
            li = GetDataGridView2.HitTest(InnerPoint.X, InnerPoint.Y)
            rect = GetDataGridView2.GetCellDisplayRectangle(li.ColumnIndex, li.RowIndex, False)

            dgv = GetDataGridView2
            Dim LocToPoint As Point = New Point(CInt(GetDataGridView2.Left), CInt(GetDataGridView2.Top + rect.Top))
            Dim tt_origin As Point = dgv.PointToScreen(LocToPoint)

            ' The halves come from the primary screen's working area. In the left half the popup's
            ' left edge meets the cell's left edge. In the right half its right edge meets the
            ' cell's right edge. For example, an origin X of 100, a rect.Right of 400 and a width
            ' of 300 give a left of 200.
            If (Cursor.Position.X < (Screen.PrimaryScreen.WorkingArea.Width / 2)) Then
                If (Cursor.Position.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = tt_origin.X + rect.Left
                    tt_top = tt_origin.Y + rect.Height
                Else
                    tt_Left = tt_origin.X + rect.Left
                    tt_top = tt_origin.Y - _contextPopup.Height
                End If
            Else
                ' In the right half, the above-or-below choice follows the row's screen position,
                ' not the cursor.
                If (tt_origin.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = CInt(tt_origin.X + rect.Right - _contextPopup.Width)
                    tt_top = tt_origin.Y + rect.Height
                Else
                    tt_Left = CInt(tt_origin.X + rect.Right - _contextPopup.Width)
                    tt_top = tt_origin.Y - _contextPopup.Height
                End If
            End If

            ' The mouse is no longer over the grid
            InnerPoint = GetDataGridView2.PointToClient(Cursor.Position)
            ' A cursor left of or above the grid shows no popup. The timer is already stopped, so
            ' nothing appears until it is started again.
            If (InnerPoint.X < 0) Then Exit Sub
            InnerPoint = GetDataGridView2.PointToClient(Cursor.Position)
            If (InnerPoint.Y < 0) Then Exit Sub
        ElseIf TypeOf _focusedControl Is ImageViewer

            ' The viewer can be hidden as well by the owner being invisible
            If _focusedControl.Parent Is Nothing Then Exit Sub

            ' To temporarily hold the dimensions and location for later usage
            Dim ComboBox_Location As Point
            Dim ImageViewer_Dimension As Rectangle

            ' Location is relative to the parent, so the parent converts it to screen coordinates.
            ' The popup is anchored at the viewer's horizontal centre.
            ComboBox_Location = _focusedControl.Parent.PointToScreen(_focusedControl.Location)
            ImageViewer_Dimension = New Rectangle(_focusedControl.Location, _focusedControl.Size)
            If (Cursor.Position.X < (Screen.PrimaryScreen.WorkingArea.Width / 2)) Then
                If (Cursor.Position.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = ComboBox_Location.X + CInt((ImageViewer_Dimension.Width / 2))
                    tt_top = ComboBox_Location.Y + ImageViewer_Dimension.Height
                Else
                    tt_Left = ComboBox_Location.X + CInt((ImageViewer_Dimension.Width / 2))
                    tt_top = ComboBox_Location.Y - _contextPopup.Height
                End If
            Else
                If (ComboBox_Location.Y < (Screen.PrimaryScreen.WorkingArea.Height / 2)) Then
                    tt_Left = ComboBox_Location.X + CInt((ImageViewer_Dimension.Width / 2)) - _contextPopup.Width
                    tt_top = ComboBox_Location.Y + ImageViewer_Dimension.Height
                Else
                    tt_Left = ComboBox_Location.X + CInt((ImageViewer_Dimension.Width / 2)) - _contextPopup.Width
                    tt_top = ComboBox_Location.Y - _contextPopup.Height
                End If
            End If
        End If

        bookmark_id = MessageBoxHelper.ToText(PopupTimer.Tag)
        _bookmarkTooltip.BookmarkID = MessageBoxHelper.ToText(PopupTimer.Tag)
        ' The same prefix test as in OnMoveBookmarkClick separates bookmark keys from folder keys.
        ' A folder key still sets BookmarkID, but it does not refresh the tooltip.
        If bookmark_id.StartsWith(ResourceStrings.DecodeString(118743483)) Then
            _bookmarkTooltip.SetToolTip()
        End If
        _contextPopup.Show(New Point(tt_Left, tt_top))
        PopupTime.Start()

        If Not _focusedControl Is Nothing Then
            Dim f As Form = _focusedControl.FindForm()
            If Not f Is Nothing Then f.Activate()
        End If

    End Sub

    Private Sub ShowBookmarkTooltip(ByVal bookmark_id As String)

        ' Clearing the hovered control sends the next popup to the fallback corner of the form's
        ' screen.
        _focusedControl = Nothing

        ' An open popup is refreshed in place. Otherwise the id travels in PopupTimer.Tag and the
        ' popup appears when the timer fires.
        If _contextPopup.Visible = True Then
            _bookmarkTooltip.BookmarkID = bookmark_id
            _bookmarkTooltip.SetToolTip()
        Else
            PopupTimer.Tag = bookmark_id

            PopupTimer.Start()
        End If

    End Sub

#End Region

#Region " Bookmark Actions "

    Private Sub OnBookmarkActionClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim FolderList_for_Post As List(Of String) = GetSelectedKeys()
        ' This starts for every sender, including one that no branch matches.
        HidePopupTimer.Start()
        ' Because this flag is always True, each test below reduces to "sender Is X". The first
        ' match wins, and a menu item and its ribbon button share one action.
        Dim cd_ap_Send As Boolean = True

        If cd_ap_Send = (sender Is GetToolStripMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonGroupButton) Then
            ShowBookmarks(FolderList_for_Post, True)
        ElseIf cd_ap_Send = (sender Is ViewMenuItem) OrElse
            cd_ap_Send = (sender Is ViewRibbonButton) Then
            ' Ignore the action while the user is typing in one of the text fields
            If Not TextBox.Focused AndAlso Not GetSearchTextBox.Focused AndAlso Not ComboBox.Focused Then
                RemoveBookmarks(FolderList_for_Post, True)
            End If
        ElseIf cd_ap_Send = (sender Is ListMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonButtonFour) Then
            QueueBookmarkLoad(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is ExitMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonButtonOne) Then
            OpenBookmarks(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is GetMenuItem2) OrElse
            cd_ap_Send = (sender Is GetRibbonGroupButton2) Then
            CopyBookmarks(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is ExportMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonGroupButton32) Then
            ExportBookmarks(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is RenameMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonButtonThree) Then
            RenameBookmarks(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is ScheduleMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonButtonFive) Then
            EditSchedules(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is FileMenuItem) OrElse
            cd_ap_Send = (sender Is GetRibbonButtonSix) Then
            EditBookmarks(FolderList_for_Post)
        ElseIf cd_ap_Send = (sender Is GetToolStripMenuItem2) Then
            ' Properties open for the first selected key only. An empty selection does nothing.
            If FolderList_for_Post.Count > 0 Then
                ShowProperties(FolderList_for_Post(0), False)
            End If
        ElseIf cd_ap_Send = (sender Is CloseMenuItem) Then
            ListContextMenu.Close()
            _menuPopup.Hide()
        End If

    End Sub

#End Region

#Region " User is attempting to create or log in to an account "

    ''' <summary>
    ''' This returns True only when the dialog ends with OK. On OK the create and log-in buttons are
    ''' disabled; otherwise they are re-enabled. The details are saved before the account summary
    ''' request is sent.
    ''' </summary>
    Private Function ShowCommunityUserDialog(ByVal createNew As Boolean) As Boolean

        If createNew Then
            Using frmCreateUser As New frmCommunityCreateUser
                With frmCreateUser
                    .RegistrationCode = _accountFilter

                    Dim dr As DialogResult = .ShowDialog(Me)

                    If dr = Windows.Forms.DialogResult.OK Then
                        SaveCommunityUser(.GetUserName(), .UserID, .GetEmail(), .GetPassword())
                        UpdateMenuState()
                        _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                        GetRibbonButton51.Enabled = False
                        PrimaryRibbonGroupButton.Enabled = False
                        Return True
                    End If

                    GetRibbonButton51.Enabled = True
                    PrimaryRibbonGroupButton.Enabled = True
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
                        GetRibbonButton51.Enabled = False
                        PrimaryRibbonGroupButton.Enabled = False
                        Return True
                    End If

                    GetRibbonButton51.Enabled = True
                    PrimaryRibbonGroupButton.Enabled = True
                End With
            End Using
        End If

        Return False

    End Function

#End Region

#Region " Main Menu Selection Bar "

    Private Sub ApplyViewMenuSelection(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The first checked item in this order wins. If none is checked, nothing is rebuilt, and
        ' the event is never cancelled.
        Select Case True
            Case GetContextMenuItem6.Checked : RebuildRecentByDayOfWeek(False)
            Case GetContextMenuItem1.Checked : RebuildRecentByUpdated(False)
            Case GetContextMenuItem4.Checked : RebuildRecentDocuments(False)
            Case GetContextMenuItem5.Checked : RebuildRecentByVisits(False)
        End Select
    End Sub

#End Region

#Region " Main Ribbon "

    Private Sub OnRibbonMinimizedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is KryptonRibbon AndAlso RibbonCollapseButton.Checked = False Then
            Dim d As Boolean = GetRibbon.MinimizedMode
        End If

    End Sub

    Private Sub RefreshCommunityAfterChange(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowOptions()
    End Sub

    Private Sub ReloadCommunityData(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowAbout()
    End Sub

    Private Sub OnAppMenuButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' CType throws InvalidCastException for any sender that is not a ButtonSpecAppMenu.
        Dim GalleryMenu As ButtonSpecAppMenu = CType(sender, ButtonSpecAppMenu)

        Select Case True
            Case GalleryMenu Is GetAppMenuButton02 : ShowConfirmDialog()
            Case GalleryMenu Is GetAppMenuButton01 : ShowOptions()
            Case GalleryMenu Is AppMenuButton : SaveWindowState()
        End Select
    End Sub

#End Region

#Region " Main Ribbon - Community "

    Private Sub OnCommunityButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' CType throws InvalidCastException for any sender that is not a KryptonRibbonGroupButton.
        Dim b_KryptonHelper As KryptonRibbonGroupButton = CType(sender, KryptonRibbonGroupButton)
        ' This is read once, before any dialog below can save a name. A branch that logs in still
        ' sees the earlier value.
        Dim IsPeekABoo_User As Boolean = (SettingsAccessor.GetSettings().Community_UserName.Length > 0)

        Select Case True

            Case b_KryptonHelper Is GetRibbonButton51
                ' The dialog has already disabled these buttons on success; setting them again
                ' changes nothing.
                If ShowCommunityUserDialog(True) Then
                    GetRibbonButton51.Enabled = False
                    PrimaryRibbonGroupButton.Enabled = False
                End If

            Case b_KryptonHelper Is GetRibbonGroupButton1
                Using frm_CommunityJoin As New frmCommunityJoin()
                    With frm_CommunityJoin
                        .RegistrationCode = _accountFilter
                        .SetDeadPageColor(ErrorColor)
                        .SetUpdatedColor(HighlightColor2)

                        ' An existing user joins with AddBookmarksOnly set.
                        If IsPeekABoo_User Then
                            .AddBookmarksOnly = True
                        End If

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            UpdateMenuState()
                            _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
                        End If
                    End With
                End Using

            Case b_KryptonHelper Is DeleteAccountButton
                Dim frmCD As New frmCommunityDelete
                With frmCD
                    .RegistrationCode = _accountFilter

                    For Each kbi As KryptonContextMenuItem In GetContextMenuItemsFive.Items
                        Dim li As New KryptonListItem
                        With li
                            .ShortText = CStr(kbi.Tag)
                            ' The long text is whatever follows the first line break, skipping two
                            ' characters for CR LF. For example, "Home" & vbCrLf & "Work, Study"
                            ' gives "Work, Study". With no line break, IndexOf returns -1, so only
                            ' the first character is dropped.
                            .LongText = kbi.ExtraText.Substring(kbi.ExtraText.IndexOf(Environment.NewLine) + 2)
                            .Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Computer_16
                        End With
                        .CommunityUserList.Items.Add(li)
                    Next

                    ' Deletes confirmed in the dialog reach both the local bookmarks and the
                    ' account entries through these handlers.
                    AddHandler .SyncDeleteLocal, AddressOf RemoveBookmarksForKey
                    AddHandler .SyncDeleteServer, AddressOf RemoveAccountEntry
                    .ShowDialog()
                End With

            Case b_KryptonHelper Is SecondaryRibbonGroupButton Or b_KryptonHelper Is GetRibbonSecondAction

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

                            GetRibbonButton51.Enabled = False
                            PrimaryRibbonGroupButton.Enabled = False
                        Else
                            'If the user credentials are empty, clear all user data
                            If String.IsNullOrEmpty(.GetNewUserName()) AndAlso String.IsNullOrEmpty(.GetUserEmail()) AndAlso String.IsNullOrEmpty(.GetUserPassword()) Then
                                SettingsAccessor.GetSettings().Community_UserEmail = String.Empty
                                SettingsAccessor.GetSettings().Community_UserName = String.Empty
                                SettingsAccessor.GetSettings().Community_UserPassword = String.Empty
                                SettingsAccessor.GetSettings().Community_UserID = String.Empty

                                GetRibbonButton51.Enabled = True
                                PrimaryRibbonGroupButton.Enabled = True
                            End If

                            GetRibbonGroupLabelOne.TextLine1 = LocalizedResources.GetText745() & ResourceStrings.DecodeString(118704558)
                            GetRibbonGroupLabelTwo.TextLine1 = LocalizedResources.GetText1079() & ResourceStrings.DecodeString(118704592)

                            ' This is the same collection that SecondaryWorker receives and that
                            ' the delete dialog lists.
                            GetContextMenuItemsFive.Items.Clear()
                        End If

                    End With
                End Using

                ' This runs whether the dialog was accepted or cancelled.
                UpdateMenuState()

            Case b_KryptonHelper Is PrimaryRibbonGroupButton Or b_KryptonHelper Is GetRibbonFirstAction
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
                            GetRibbonButton51.Enabled = False
                            PrimaryRibbonGroupButton.Enabled = False
                        Else
                            GetRibbonButton51.Enabled = True
                            PrimaryRibbonGroupButton.Enabled = True
                        End If
                    End With
                End Using

            Case b_KryptonHelper Is GetRibbonGroupButton7
                Process.Start(ResourceStrings.DecodeString(118704580))

            Case b_KryptonHelper Is GetRibbonButton53

                ' A user who has no account yet must create one or log in first
                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                SetModalForm(Nothing)
                ResetCommunitySearch()

                Using frmGroup As New frmCommunitySelect
                    With frmGroup
                        ._selectedCategory = _accountFilter
                        .SelectionMode = GetUserList()
                        ._searchMode = Defaults.CommunitySelection.Groups_for_My_Users

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Me.Refresh()
                            RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
                        End If
                    End With
                End Using

            Case b_KryptonHelper Is GetRibbonGroupButton5

                SetModalForm(Nothing)
                ResetCommunitySearch()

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

            Case b_KryptonHelper Is GetRibbonButton54
                ' RunWorkerAsync throws while a BackgroundWorker is busy. A second click during a
                ' run is therefore ignored.
                If Not CommunityWorker.IsBusy Then
                    ' Disable the buttons until the operation is completed.
                    GetRibbonButton54.Enabled = False
                    PrimaryContextMenuItem.Enabled = False

                    GetStatusLabelFour.Image = Nothing
                    LoadingSpinnerMenuItem.Visible = True
                    CommunityWorker.RunWorkerAsync()
                End If

            Case b_KryptonHelper Is DiscoverMembersButton

                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                SetModalForm(Nothing)

                Using frmSelect As New frmCommunitySelect
                    With frmSelect
                        ._selectedCategory = _accountFilter
                        ._accountId = GetCommunityValue(Defaults.AccountType.AccountID)
                        .SelectionMode = GetUserList()
                        ._searchMode = Defaults.CommunitySelection.Members_for_Selected_Groups
                        .SetIconList(GetImageList)

                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            ' The account id is read back from the dialog after it closes.
                            _communityProxy.AccountSummaryListAsync(CInt(._accountId), _accountFilter)
                        End If
                    End With
                End Using

            Case b_KryptonHelper Is GetRibbonGroupButtonThree

                If IsPeekABoo_User = False AndAlso ShowCommunityUserDialog(False) = False Then Exit Sub

                SetSearchEnabled(False)
                ResetCommunitySearch()
                If Not SecondaryWorker.IsBusy Then
                    ' The worker receives the menu's own Items collection, not a snapshot.
                    SecondaryWorker.RunWorkerAsync(GetContextMenuItemsFive.Items)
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
        Dim keys As List(Of String) = GetSelectedKeys()

        bookmarkRow = Nothing
        folderRow = Nothing

        ' Only the first selected key is moved. An empty selection does nothing at all.
        If keys.Count > 0 Then
            key = keys(0)
            If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                bookmarkRow = BookmarkDB.GetBookmarkByKey(key)
            Else
                folderRow = BookmarkDB.GetFolderByKey(key)
            End If

            If sender Is GetRibbonSixthAction Then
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

                    syncPanel.GetSyncChromeLink.Visible = BookmarkDB.ChromeInstalled
                    syncPanel.GetSyncFirefoxLink.Visible = BookmarkDB.FirefoxInstalled

                    ' A folder cannot be moved to the browser it already belongs to
                    If folderRow IsNot Nothing Then
                        ' A folder_type of 0, 1 or 2 disables the IE, Firefox or Chrome link
                        ' respectively.
                        Select Case folderRow.folder_type
                            Case 0
                                syncPanel.GetSyncIELink.Enabled = False
                            Case 1
                                syncPanel.GetSyncFirefoxLink.Enabled = False
                                syncPanel.GetSyncFirefoxLink.Visible = BookmarkDB.FirefoxInstalled
                            Case 2
                                syncPanel.GetSyncChromeLink.Enabled = False
                                syncPanel.GetSyncChromeLink.Visible = BookmarkDB.ChromeInstalled
                        End Select
                    End If

                    ' Cancelling returns before the watchers, the form and the database are
                    ' touched, so nothing needs restoring.
                    If .Show() = SolroRa.ControlsV.VDialog.VDialogResult.Cancel Then Exit Sub

                    bookmarkType = syncPanel.GetSelectedBookmarkType()
                End With
            End If

            ' The file watchers stay off while the move and the reload run. They are switched back
            ' on only after the target root is reloaded.
            FolderWatcher.EnableRaisingEvents = False
            Me.Enabled = False
            SetModalForm(Nothing)

            ' Only the three menu items set the browser here. A ribbon click matches none of them,
            ' so the choice made in the dialog above is kept.
            Select Case True
                Case sender Is GetMenuItemQuaternary
                    bookmarkType = TypeOfBookmark.Chrome
                Case sender Is GetMenuItemTertiary
                    bookmarkType = TypeOfBookmark.Firefox
                Case sender Is GetMenuItemSecondary
                    bookmarkType = TypeOfBookmark.IE
            End Select

            GetFileWatcher.EnableRaisingEvents = False
            FolderWatcher2.EnableRaisingEvents = False
            FolderWatcher.EnableRaisingEvents = False
            Me.Cursor = Cursors.WaitCursor

            SolroRa.PeekABoo.Data.DAL.BookMarkDB.TransactionStart()
            If bookmarkRow IsNot Nothing Then
                MoveToBrowser(bookmarkRow, bookmarkType, False)
            ElseIf folderRow IsNot Nothing Then
                MoveToBrowser(folderRow, bookmarkType, True)
            End If
            SolroRa.PeekABoo.Data.DAL.BookMarkDB.TransactionCommit()

            Me.Cursor = Cursors.Default

            ' Only the root of the target browser is reloaded.
            Select Case bookmarkType
                Case TypeOfBookmark.IE
                    ReloadRootFolder(BookmarkDB.RootID_IE, False)
                Case TypeOfBookmark.Firefox
                    ReloadRootFolder(BookmarkDB.RootID_Firefox, False)
                Case TypeOfBookmark.Chrome
                    ReloadRootFolder(BookmarkDB.RootID_Chrome, False)
            End Select

            GetFileWatcher.EnableRaisingEvents = True
            FolderWatcher2.EnableRaisingEvents = True
            FolderWatcher.EnableRaisingEvents = True

            GetThumbnailPanel.Tag = Nothing
            GetDataGridView2.Tag = Nothing
            Me.Enabled = True

            UpdateStatusBar()
            UpdateBookmarkCounts()
        End If

    End Sub

#End Region

End Class

End Namespace
