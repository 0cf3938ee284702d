Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Data.BLL

Namespace Forms
Partial Public Class frmMain
    Inherits KryptonForm

#Region " Enable/Disable Support"

    ''' <summary>
    ''' Prompts user for registration code if needed and sets enabled state of various controls
    ''' </summary>
    ''' <param name="strCode">Typically the reg key entered by the user at install time</param>
    ''' <param name="strName">Typically the owner listed in the reg key entered by the user at install time</param>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Function ValidateLicense(ByVal strCode As String, ByVal strName As String) As Defaults.CommunitySelectMode
        Dim dtFirst As Date
        Dim dtLast As Date

        Dim info As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
        Dim dIV As Encryption.Data
        Dim dText As Encryption.Data
        Dim dEncrypted As Encryption.Data
        Dim eDate As Encryption.Data

        dIV = New Encryption.Data(AutoKey())

        If _isRegisteredBuild Then Return Defaults.CommunitySelectMode.Registered


        ' Trial License processing starts here
        If String.IsNullOrEmpty(strCode) OrElse _isEvaluationForced Then
            Dim bFoundRegValue As Boolean = True
            Dim bFoundIsoValue As Boolean = True

            Dim rp As RegistryPermission

            rp = New RegistryPermission(RegistryPermissionAccess.AllAccess, ResourceStrings.DecodeString(118715002))
            rp.Assert()

            Dim strEnc As String
            Dim rkeyReg As RegistryKey

            Try
                rkeyReg = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002))
                If rkeyReg IsNot Nothing Then
                    ' check for date stored in Registry (encrypted)

                    strEnc = CStr(rkeyReg.GetValue(ResourceStrings.DecodeString(118706946)))
                    If strEnc IsNot Nothing Then
                        eDate = New Encryption.Data(strEnc)

                        dEncrypted = info.Decrypt(eDate, dIV)

                        If dEncrypted IsNot Nothing Then
                            Date.TryParse(dEncrypted.Text, dtFirst)
                            bFoundRegValue = False
                        End If
                    End If
                Else
                    rkeyReg = My.Computer.Registry.CurrentUser.CreateSubKey(ResourceStrings.DecodeString(118715002), RegistryKeyPermissionCheck.ReadWriteSubTree)
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1302(), Environment.NewLine, ex.Message), LocalizedResources.GetText728())
            End Try

            ' Next we need to check the Isolated Storage folder - the file *may* have been deleted but we don't want that to
            ' fool us because otherwise a user could delete the file and restart with a trial copy each time

            eDate = New Encryption.Data()
            Dim store As IsolatedStorageFile = IsolatedStorageFile.GetStore(IsolatedStorageScope.Domain Or IsolatedStorageScope.Assembly Or IsolatedStorageScope.Machine, Nothing, Nothing)
            Dim names As String() = store.GetFileNames(ResourceStrings.DecodeString(118706995))
            If names.Length = 1 Then
                Dim writeStream As IsolatedStorageFileStream = New IsolatedStorageFileStream(ResourceStrings.DecodeString(118706995), FileMode.Open, store)
                Dim sw As StreamReader = New StreamReader(writeStream)
                strEnc = sw.ReadToEnd()
                sw.Close()
                writeStream.Close()
                eDate = New Encryption.Data(strEnc)
                dEncrypted = info.Decrypt(eDate, dIV)
                If dEncrypted IsNot Nothing Then
                    Date.TryParse(dEncrypted.Text, dtLast)
                    bFoundIsoValue = False
                End If
            End If

            If bFoundIsoValue OrElse bFoundRegValue Then
                dtLast = Date.Today
                dtFirst = Date.Today
                dText = New Encryption.Data(Date.Today.ToString())
                eDate = info.Encrypt(dText, dIV)
                Dim fs As IsolatedStorageFileStream = New IsolatedStorageFileStream(ResourceStrings.DecodeString(118706995), FileMode.Create, store)
                Dim sw As StreamWriter = New StreamWriter(fs)
                sw.Write(eDate.Text)
                sw.Close()
                fs.Close()

                Try
                    rkeyReg = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002), True)
                    rkeyReg.SetValue(ResourceStrings.DecodeString(118706946), eDate.Text)
                Catch ex As Exception
                    KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1302(), Environment.NewLine, ex.Message), LocalizedResources.GetText728())
                    Return Defaults.CommunitySelectMode.Unknown
                End Try
            End If

            If dtLast <= Now AndAlso dtFirst <= Now Then
                If Now.Subtract(dtLast).Days <= 30 Then
                    If Now.Subtract(dtFirst).Days <= 30 Then
                        Me.Text = String.Format(ResourceStrings.DecodeString(118706990), My.Application.Info.Title, 30 - Now.Subtract(dtLast).Days)
                        Return Defaults.CommunitySelectMode.TrialLicense
                    End If
                End If
            End If
        End If

        ' End of Trial License processing


        If String.IsNullOrEmpty(strCode) OrElse _isEvaluationForced Then
            Me.Text = My.Application.Info.Title + ResourceStrings.DecodeString(118707040)
            _isDialogOpen = True

            Dim dlg As New ControlsV.VDialog.VDialog
            With dlg
                .Buttons = {New ControlsV.VDialogButton(ControlsV.VDialog.VDialogResult.Cancel, LocalizedResources.GetText822()), _
                            New ControlsV.VDialogButton(ControlsV.VDialog.VDialogResult.Yes, LocalizedResources.GetText329()), _
                            New ControlsV.VDialogButton(ControlsV.VDialog.VDialogResult.Retry, LocalizedResources.GetText837()), _
                            New ControlsV.VDialogButton(ControlsV.VDialog.VDialogResult.OK, ResourceStrings.DecodeString(118706309))}

                .WindowTitle = LocalizedResources.GetText1311()
                .MainInstruction = String.Format(LocalizedResources.GetText1341(), Environment.NewLine)
                .MainIcon = ControlsV.VDialog.VDialogIcon.Error

                .Content = String.Format(ResourceStrings.DecodeString(118706318), Environment.NewLine)
                .FooterIcon = ControlsV.VDialog.VDialogIcon.Information
                .FooterText = LocalizedResources.GetText1316()
                .ExpandedControlText = LocalizedResources.GetText472()
                .CollapsedControlText = LocalizedResources.GetText458()
                .ExpandedInformation = String.Format(ResourceStrings.DecodeString(118706570), Environment.NewLine)
                .ExpandFooterArea = False
                .ExpandedByDefault = True
                .TopMost = True

                Select Case .Show()
                    Case ControlsV.VDialog.VDialogResult.Cancel
                        OpenDocument(ResourceStrings.DecodeString(118714566), False)
                        Return Defaults.CommunitySelectMode.TrialExpired

                    Case ControlsV.VDialog.VDialogResult.Retry
                        _isDialogOpen = False
                        If RetryRegistration() Then
                            Return Defaults.CommunitySelectMode.Unknown
                        Else
                            Return Defaults.CommunitySelectMode.TrialExpired
                        End If

                    Case ControlsV.VDialog.VDialogResult.Yes
                        ShowRegistrationDialog()
                        Return _viewSettings

                    Case ControlsV.VDialog.VDialogResult.OK
                        _isDialogOpen = False
                        Return Defaults.CommunitySelectMode.Purchased
                End Select
            End With
            Return Defaults.CommunitySelectMode.TrialExpired
        End If

        Try

            dEncrypted = New Encryption.Data()
            dEncrypted.Base64 = strCode.Trim()

            If String.IsNullOrEmpty(strCode) OrElse String.IsNullOrEmpty(strName) Then
                KryptonMessageBox.Show(Me, LocalizedResources.GetText1131(), LocalizedResources.GetText362(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Defaults.CommunitySelectMode.TrialExpired
            End If
            Try

                dText = info.Decrypt(dEncrypted, dIV)

                If Not _isRegisteredBuild AndAlso Not dText Is Nothing AndAlso dText.Text.StartsWith(strName.ToLower(), StringComparison.OrdinalIgnoreCase) Then
                    Me.Text = My.Application.Info.Title + ResourceStrings.DecodeString(118707040)
                    _helpRegisterButton.Enabled = False
                    Return Defaults.CommunitySelectMode.Unknown
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(Me, LocalizedResources.GetText1131(), LocalizedResources.GetText362(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Defaults.CommunitySelectMode.TrialExpired
            End Try

            Try

                dIV = New Encryption.Data(AutoKey() & ResourceStrings.DecodeString(118709785))
                dEncrypted = New Encryption.Data()
                dEncrypted.Base64 = strCode
                dText = info.Decrypt(dEncrypted, dIV)

                If _isRegisteredBuild OrElse (Not dText Is Nothing AndAlso dText.Text.StartsWith(strName.Trim().ToLower(), StringComparison.OrdinalIgnoreCase)) Then
                    Me.Text = My.Application.Info.Title + LocalizedResources.GetText818()
                    _helpRegisterButton.Enabled = False
                    _helpRegistrationCodeButton.Enabled = True
                    _helpPurchaseButton.Enabled = False
                    _helpUpgradeButton.Enabled = False
                    Return Defaults.CommunitySelectMode.Registered
                End If

                If Not dText Is Nothing AndAlso dText.Text.StartsWith(My.Application.Info.CompanyName, StringComparison.OrdinalIgnoreCase) Then
                    Me.Text = My.Application.Info.Title + LocalizedResources.GetText818()
                    _helpRegisterButton.Enabled = False
                    _helpRegistrationCodeButton.Enabled = True
                    _helpPurchaseButton.Enabled = False
                    _helpUpgradeButton.Enabled = False
                    Return Defaults.CommunitySelectMode.Registered
                End If

            Catch ex As Exception
                ' ignore
            End Try

            KryptonMessageBox.Show(LocalizedResources.GetText1131(), LocalizedResources.GetText362(), MessageBoxButtons.OK, MessageBoxIcon.Error)

            'clear existing reg to avoid endless loop
            Dim rkeyApp As RegistryKey
            rkeyApp = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002), True)
            rkeyApp.DeleteValue(ResourceStrings.DecodeString(118715278))
            _accountFilter = String.Empty
            Return Defaults.CommunitySelectMode.TrialExpired
        Catch ex As Exception
            KryptonMessageBox.Show(Me, LocalizedResources.GetText1131(), LocalizedResources.GetText362(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _accountFilter = String.Empty
            Return Defaults.CommunitySelectMode.TrialExpired
        End Try

    End Function

#End Region

    Private Sub InvokeBookmarkUpdate(ByVal e As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        If _linksDataGridView.Handle <> IntPtr.Zero Then
            _linksDataGridView.BeginInvoke(New BookmarkRowAction(AddressOf UpdateBookmarkEntry), New Object() {e})
        End If
    End Sub

#Region "Windows Interop"

#End Region

    Private Sub UpdateBookmarkEntry(ByVal e As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)

        Dim tooltip As String = MakeTooltip(e)
        Dim node As EntrySet.Lists.Node
        Dim recentDoc As KryptonRibbonRecentDoc

        node = _bookmarksTreeView.GetNodeByKey(e.Key)
        If node IsNot Nothing Then
            node.Tooltip = tooltip
        End If

        Dim menuItem As ControlsV.ToolStripMenuItemEx = FindMenuItem(_bookmarkMenu.Items, e.Key)
        If menuItem IsNot Nothing Then
            menuItem.Text = e.bookmark_name
            If Not e.WebSiteIcon Is Nothing Then
                menuItem.Image = e.WebSiteIcon
            End If
        End If

        ' Objects in panels..
        For Each c As Control In _thumbnailViewerPanel.Controls(0).Controls
            Dim iv As SolroRa.Controls.ThumbnailViewer.ImageViewer
            iv = TryCast(c, SolroRa.Controls.ThumbnailViewer.ImageViewer)
            If Not iv Is Nothing Then
                If MessageBoxHelper.GetTag(iv.Tag) = e.Key Then
                    _superToolTip.SetSuperToolTipText(iv, tooltip)
                End If
            End If
        Next

        UpdateThumbViewer(e.Key)

        BookmarkDB.UpdateDS(False)

        recentDoc = New KryptonRibbonRecentDoc
        With recentDoc
            .Text = e.MenuName(0)
            .ExtraText = String.Format(ResourceStrings.DecodeString(118709847), Now())
            .Tag = e.Key
        End With
        AddHandler recentDoc.Click, AddressOf OnRecentItemClick
        _mainRibbon.RibbonAppButton.AppButtonRecentDocs.Insert(0, recentDoc)
    End Sub

    Private Sub ShowRegistrationDialog()
        Dim dlgReg As New SolroRa.PeekABoo.Main.Dialogs.frmRegisterCode
        Dim regKey As RegistryKey
        Dim strCode As String = String.Empty
        regKey = Nothing

        Dim rp As New RegistryPermission(RegistryPermissionAccess.AllAccess, ResourceStrings.DecodeString(118715002))
        rp.Assert()
        Try

            regKey = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002))

            With dlgReg
                If Not regKey Is Nothing Then
                    .SetRegCode(CStr(regKey.GetValue(ResourceStrings.DecodeString(118715278))))
                    .SetEmail(CStr(regKey.GetValue(ResourceStrings.DecodeString(118715346))))
                End If
                If .ShowDialog(Me) = DialogResult.OK Then
                    _accountFilter = .GetRegCode()
                    strCode = .GetEmail()
                Else
                    Return
                End If
            End With
        Catch ex As Exception
            KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1302(), Environment.NewLine, ex.Message), LocalizedResources.GetText728())
        End Try

        Try

            If Not String.IsNullOrEmpty(_accountFilter) Then
                _viewSettings = ValidateLicense(_accountFilter, strCode)

                ' next we should persist the info
                Try
                    regKey = My.Computer.Registry.CurrentUser.OpenSubKey(ResourceStrings.DecodeString(118715002), True)
                    If regKey Is Nothing Then regKey = My.Computer.Registry.CurrentUser.CreateSubKey(ResourceStrings.DecodeString(118715002), RegistryKeyPermissionCheck.ReadWriteSubTree)
                Catch ex As Exception
                    KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1302(), Environment.NewLine, ex.Message), LocalizedResources.GetText728())
                End Try

                If Not regKey Is Nothing Then
                    regKey.SetValue(ResourceStrings.DecodeString(118715278), _accountFilter)
                    regKey.SetValue(ResourceStrings.DecodeString(118715346), strCode)
                    System.Security.CodeAccessPermission.RevertAssert()
                    Select Case _viewSettings

                        Case Defaults.CommunitySelectMode.Registered
                            KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1115(), Environment.NewLine), LocalizedResources.GetText1074(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                            RefreshFolderView(CType(My.Settings.Option_Folder_View, Defaults.FolderGrouping), False)

                        Case Defaults.CommunitySelectMode.Unknown
                            KryptonMessageBox.Show(Me, String.Format(ResourceStrings.DecodeString(118709829), Environment.NewLine), LocalizedResources.GetText1074(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End Select
                    UpdateMenuState()
                Else
                    KryptonMessageBox.Show(Me, ResourceStrings.DecodeString(118710203), LocalizedResources.GetText1186(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(Me, ResourceStrings.DecodeString(118710053), LocalizedResources.GetText1186(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function AdjustTooltipText(ByVal strText As String) As String
        Dim suffix As String = Environment.NewLine & Environment.NewLine & LocalizedResources.GetText640()
        If _viewSettings = Defaults.CommunitySelectMode.Unknown Then
            If Not strText.EndsWith(LocalizedResources.GetText640()) Then
                strText = strText & suffix
            End If
        ElseIf strText.EndsWith(suffix) Then
            Return strText.Substring(0, strText.Length - suffix.Length)
        End If
        Return strText
    End Function

    Private Sub UpdateMenuState()
        Dim bEnable As Boolean = Not (_viewSettings = Defaults.CommunitySelectMode.Unknown)
        Dim bLicensed As Boolean
        Dim bHasUser As Boolean = My.Settings.Community_UserName.Length > 0
        bLicensed = _viewSettings = Defaults.CommunitySelectMode.Registered Or _viewSettings = Defaults.CommunitySelectMode.TrialLicense

        With _menuPopup
            If bEnable Then
                .MenuControl().Height = 210
            Else
                .MenuControl().Height = 162
            End If
            .MenuControl().GetCommunityPanel().Visible = bEnable
            .Height = _menuPopup.MenuControl().Height
        End With

        _showSearchButton.Enabled = bEnable
        _searchPage.Enabled = bEnable
        _showSearchButton.ToolTipBody = AdjustTooltipText(_showSearchButton.ToolTipBody)
        _searchPage.ToolTipBody = AdjustTooltipText(_showSearchButton.ToolTipBody)
        _showDeadButton.Enabled = bEnable
        _deadPage.Enabled = bEnable
        _showDeadButton.ToolTipBody = AdjustTooltipText(_showDeadButton.ToolTipBody)
        _deadPage.ToolTipBody = AdjustTooltipText(_showDeadButton.ToolTipBody)
        _showDuplicatesButton.Enabled = bEnable
        _duplicatesPage.Enabled = bEnable
        _showDuplicatesButton.ToolTipBody = AdjustTooltipText(_showDuplicatesButton.ToolTipBody)
        _duplicatesPage.ToolTipBody = AdjustTooltipText(_showDuplicatesButton.ToolTipBody)
        _favoritePageChangesMenuItem.Enabled = bEnable
        _favoritePageChangesButton.Enabled = bEnable
        _quickAccessFavoriteChangesButton.Enabled = bEnable
        _changeStatusLink.Enabled = bEnable
        _notificationPanel.BtnViewChanges().Enabled = bEnable
        _favoritePageChangesButton.ToolTipBody = AdjustTooltipText(_favoritePageChangesButton.ToolTipBody)
        _quickAccessFavoriteChangesButton.ToolTipBody = AdjustTooltipText(_quickAccessFavoriteChangesButton.ToolTipBody)
        _communityUserLoginButton.Enabled = True
        _remoteUserLoginButton.Enabled = True
        _communityUserCreateButton.Enabled = Not bHasUser
        _remoteUserCreateButton.Enabled = Not bHasUser
        _communityJoinButton.Enabled = Not bHasUser
        _favoriteSyncWithButton.Enabled = (BookmarkDB.ChromeInstalled Or BookmarkDB.FirefoxInstalled) And bLicensed
        _syncWithMenuItem.Enabled = _favoriteSyncWithButton.Enabled
        If _favoriteSyncWithButton.Enabled Then
            _favoriteSyncWithButton.Tag = ResourceStrings.DecodeString(118704207)
        End If
        _favoriteSyncWithButton.ToolTipBody = AdjustTooltipText(_favoriteSyncWithButton.ToolTipBody)
        _favoriteScheduleButton.Enabled = bLicensed
        _syncWithIeMenuItem.Enabled = bLicensed
        If _favoriteScheduleButton.Enabled Then
            _favoriteScheduleButton.Tag = ResourceStrings.DecodeString(118704207)
        End If
        _favoriteScheduleButton.ToolTipBody = AdjustTooltipText(_favoriteScheduleButton.ToolTipBody)
        _helpUpgradeButton.Enabled = Not (_viewSettings = Defaults.CommunitySelectMode.Registered)
        _helpPurchaseButton.Enabled = Not (_viewSettings = Defaults.CommunitySelectMode.Registered)
        SetAccountSyncEnabled(bLicensed)
        _favoriteTotalLabel.Enabled = _remoteSyncAccountButton.Enabled
        _favoriteDateLabel.Enabled = _remoteSyncAccountButton.Enabled
        _menuPopup.MenuControl().GetAccountButton().Enabled = bHasUser And bEnable
        _menuPopup.MenuControl().GetShareButton().Enabled = bHasUser And bEnable And bLicensed
        _menuPopup.MenuControl().GetSyncButton().Enabled = bHasUser And bEnable And bLicensed
        _communityProxy2 = New WSCommunityProxy(_accountFilter)
        _helpCheckUpdatesButton.ToolTipBody = AdjustTooltipText(_helpCheckUpdatesButton.ToolTipBody)
        _helpVisitWebSiteButton.ToolTipBody = AdjustTooltipText(_helpVisitWebSiteButton.ToolTipBody)
        _remoteSyncAccountButton.ToolTipBody = AdjustTooltipText(_remoteSyncAccountButton.ToolTipBody)
        _syncWithChromeMenuItem.Visible = BookmarkDB.ChromeInstalled
        _syncWithFirefoxMenuItem.Visible = BookmarkDB.FirefoxInstalled
        Try
            AddHandler _communityProxy2.CommunityStatisticsCompleted, AddressOf OnCommunityStatisticsCompleted
            If Not _isLocked Then
                _communityProxy2.CommunityStatisticsAsync(0, 0, 0, 0)
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region " Online Related "

    Friend Sub SaveCommunityUser(ByVal strUserName As String, ByVal strUserID As String, ByVal strEmail As String, ByVal strPassword As String)
        Dim dText, dIV, dEncrypted As Encryption.Data
        Dim info As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
        dIV = New Encryption.Data(AutoKey())
        dText = New Encryption.Data()
        My.Settings.Community_UserEmail = strEmail
        My.Settings.Community_UserName = strUserName
        dText.Text = strUserID
        dEncrypted = info.Encrypt(dText, dIV)
        My.Settings.Community_UserID = dEncrypted.Text
        dText = New Encryption.Data()
        dText.Text = strPassword
        dEncrypted = info.Encrypt(dText, dIV)
        My.Settings.Community_UserPassword = dEncrypted.Text
        Try
            My.Settings.Save()
        Catch ex As Exception
            KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1302(), Environment.NewLine, ex.Message), LocalizedResources.GetText728())
        End Try
    End Sub

    Private Sub OnCommunityStatisticsCompleted(ByVal sender As Object, ByVal e As SolroRa.PeekABoo.Main.WSCommunity.CommunityStatisticsCompletedEventArgs)

        Try
        If e.Error Is Nothing Then
            _communityMembersLabel.TextLine1 = String.Format(LocalizedResources.GetText1173() & ResourceStrings.DecodeString(118714669), e.TotalMembers)
            _communitySitesLabel.TextLine1 = String.Format(LocalizedResources.GetText1174() & ResourceStrings.DecodeString(118714669), e.TotalSites)
            _communityTotalLabel.TextLine1 = String.Format(LocalizedResources.GetText1166() & ResourceStrings.DecodeString(118714669), e.TotalFavorites)

        End If

        Catch ex As Exception
            If ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message.StartsWith(ResourceStrings.DecodeString(118709763)) Then
                SetOnlineState(False)
            End If

            MessageBoxHelper.Alert(String.Format(ResourceStrings.DecodeString(118714736), ex.ToString()), LocalizedResources.GetText356(), True)

        End Try

    End Sub


#End Region

#Region " Keys and Restore "

    ''' <summary>
    ''' The key text the trial dates, the registration code and the community account are
    ''' encrypted with: the product's name and this computer's.
    ''' </summary>
    Private Function AutoKey() As String
        Return My.Application.Info.ProductName & My.Computer.Name
    End Function

    ''' <summary>
    ''' Offers the online registration again; True when the user completed it.
    ''' </summary>
    Private Function RetryRegistration() As Boolean
        Using dialog As New SolroRa.PeekABoo.Main.Dialogs.frmRegister With {.NameParts = My.Settings.Location_City & "," & My.Settings.Location_Country}
            Return dialog.ShowDialog(Me) = DialogResult.OK
        End Using
    End Function

    ''' <summary>
    ''' Replaces the database with a backup copy and shows its bookmarks; with previews chosen the
    ''' pages are read again.
    ''' </summary>
    Friend Sub FileRestoreDatabase(ByVal fileName As String, ByVal selection As PortSelectionPanel.PortSelection)
        OpeningLongForm(Me)
        Try
            BookmarkDB.PeekABooDBClose()
            File.Copy(fileName, SolroRa.PeekABoo.Data.DAL.BookMarkDB.DBFileName, True)
            BookmarkDB.LoadBookmarks(False)
        Finally
            ClosingLongForm()
        End Try
        RefreshFolderView(CType(My.Settings.Option_Folder_View, Defaults.FolderGrouping), True)
        RefreshAfterChange()
        If selection = PortSelectionPanel.PortSelection.PortPreviews OrElse selection = PortSelectionPanel.PortSelection.PortAll Then LoadThumbnails(False, Nothing)
    End Sub

    ''' <summary>
    ''' Restores the backup that the backup command wrote, as the options dialog's backup page does,
    ''' after the user confirms it.
    ''' </summary>
    Private Sub RestoreBackup()
        Dim backup As New FileInfo(String.Format(ResourceStrings.DecodeString(118729908), SettingsAccessor.GetSettings().BackUp_Location))
        If Not backup.Exists Then
            ControlsV.VDialog.VDialog.Show(LocalizedResources.GetText1021(), LocalizedResources.GetText878(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ControlsV.VDialog.VDialog.Show(String.Format(LocalizedResources.GetText061(), Environment.NewLine, backup.LastWriteTime.ToShortDateString, backup.LastWriteTime.ToShortTimeString), LocalizedResources.GetText878(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            FileRestoreDatabase(backup.FullName, PortSelectionPanel.PortSelection.NoThreads)
        End If
    End Sub

    ''' <summary>
    ''' Opens the log viewer on the program's data folder, where MessageBoxHelper.WriteLog keeps the
    ''' Events logs.
    ''' </summary>
    Private Sub ShowLogViewer()
        Dim viewer As New frmLogViewer
        viewer.SetLogFolder(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName) & Path.DirectorySeparatorChar)
        viewer.Show(Me)
    End Sub

#End Region

End Class ' end of Form
End Namespace
