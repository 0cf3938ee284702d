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

    Friend Declare Auto Function FindWindow Lib "user32.dll" Alias "FindWindow" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Friend Declare Function SetFocus Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
    Private Declare Auto Function SetWindowPos Lib "user32.dll" Alias "SetWindowPos" (ByVal hwnd As IntPtr, ByVal hwndInsertAfter As IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal cx As Int32, ByVal cy As Int32, ByVal wFlags As Int32) As Boolean
    Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hwnd As IntPtr, ByVal hPrinter As IntPtr, ByRef pDeviceName As String, ByVal pDevModeOutput As IntPtr, ByVal pDevModeInput As IntPtr, ByVal fMode As Integer) As Integer
#End Region

#Region "TaskDialogs"

    ''' <summary>
    ''' Opens every bookmark listed in the submenu whose key is in the Tag of the clicked item's
    ''' owner item. Keys that start with the bookmark prefix are looked up as bookmarks and all
    ''' others as folders. If the clicked item has no owner item, the exception reaches the caller,
    ''' because the Catch only rethrows.
    ''' </summary>
    Private Sub OnRecentItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim row As peek_bookmarksRow
        Dim row_folder As peek_foldersRow
        Dim key As String

        Dim parent As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        row = Nothing
        row_folder = Nothing
        SaveWindowState()
        ' this is needed to refresh
        Application.DoEvents()

        Try
            key = MessageBoxHelper.ObjectToString(parent.OwnerItem.Tag)

            Dim tagmenu As ToolStripItemCollection
            tagmenu = GetMenu(Me._bookmarkMenu.Items, key)

            For Each menuitem As ToolStripItem In tagmenu
                key = MessageBoxHelper.ObjectToString(menuitem.Tag)
                ' Anything without the bookmark prefix is treated as a folder key, so every menu
                ' item is resolved one way or the other.
                If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                    row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
                Else
                    row_folder = Data.BLL.BookmarkDB.GetFolderByKey(key)
                End If
                If row IsNot Nothing Then
                    ' Bookmarks flagged with PageError are skipped without a message and do not
                    ' count toward the window limit.
                    If Not row.PageError Then
                        If row.url IsNot Nothing Then
                            If Not Me.GetRibbonButton28.Checked Then
                                Process.Start(row.url)
                                ' This spaces browser launches one second apart. The handler runs
                                ' on the UI thread, so opening 8 urls keeps the form unresponsive
                                ' for at least 8 seconds.
                                Threading.Thread.Sleep(1000)
                            Else
                                ' Archive mode opens the saved local file instead of the url, with
                                ' no pause between files.
                                Process.Start(row.MHTLMFilename(False))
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
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Clears every view and disables all commands, then rebuilds the tree, alphabetic, website or
    ''' tag view chosen by viewchange. _isDialogOpen stays True while this runs. Commands are
    ''' enabled again later by UpdateCommandState once something is selected.
    ''' </summary>
    Private Sub RefreshFolderView(ByVal viewchange As Defaults.FolderGrouping, ByVal rebuild As Boolean)
        Dim txt As String
        _isDialogOpen = True
        ' The search-folder icon marks the rebuild in the tray. Each view case replaces it with
        ' that view's own icon.
        Me.TrayIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Search_Folder_Icon
        ' we must handle exceptions
        Try
            Me._bookmarkMenu.Items.Clear()
        Catch ex As Exception

        End Try

        Me.GetEntryTree.Nodes.Clear()
        Me.GetThumbnailPanel.Controls.Clear()
        ' clear listview just in case user wonders what happened
        Me.GetDataGridView2.Rows.Clear()
        Me.ViewerManager.CloseAllViewers()

        ' tag views on the quickview need to be removed or they stay on the old view
        CarouselView.GetElementFlow.ItemsSource = Nothing
        Me.CarouselView.GetTxtBookmark.Text = String.Empty
        Application.DoEvents()

        TrimWorkingSet()
        Try
            ' The menu is cleared a second time, after DoEvents has run pending messages and the
            ' working set has been trimmed. A failure to clear is ignored here too.
            Me._bookmarkMenu.Items.Clear()
        Catch ex As Exception

        End Try

        If rebuild Then
            ' Only a rebuild records viewchange as the current view. Without it, the chosen
            ' grouping is still drawn below but is not stored.
            SetCurrentView(viewchange)
        End If
        ' Start with every edit, sync, delete and toolbar command disabled, so nothing stays
        ' enabled for a node that was just removed.
        SetDeadVisibility()
        Me.GetEntryTree.Visible = True
        Me.ViewerManager.Visible = False
        Me.GetThumbnailPanel.Tag = Nothing
        Me.GetDataGridView2.Tag = Nothing
        SetFolderEditEnabled(False)
        SetSyncEnabled(False)
        SetDeleteEnabled(False)
        SetToolbarEnabled(False)
        SetAllEditEnabled(False)

        Try
            Select Case viewchange
                Case Defaults.FolderGrouping.DirectoryView
                    Me.TrayIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Dir_Icon
                    ' update the ribbon
                    Me.GetRibbonButton15.Checked = True
                    Me.DirectoryViewToolStripMenuItem.Checked = True
                    Me.kbtnDirectoryView.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetDirectory(String.Empty, True)
                Case Defaults.FolderGrouping.WebsiteView
                    Me.TrayIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_WebSite_Icon
                    ' update the ribbon
                    Me.GetRibbonButton17.Checked = True
                    Me.DetailsMenuItem.Checked = True
                    Me.GetToolStripButtonTertiary.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetTree(String.Empty)
                Case Defaults.FolderGrouping.AlphabeticView
                    Me.TrayIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_AToZ_Icon
                    ' update the ribbon
                    Me.AlphabeticViewRibbonButton.Checked = True
                    Me.AlphabeticViewToolStripMenuItem.Checked = True
                    Me.GetToolStripButtonSecondary.Checked = True
                    ' refresh display by rebuilding treeview
                    ResetAlphabetic(String.Empty)
                ' The tag view hides the tree and shows ViewerManager instead. Every other case
                ' keeps the tree shown and ViewerManager hidden, as set above.
                Case Defaults.FolderGrouping.TaggedItemsView
                    Me.TrayIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Tag_Icon
                    ' update the ribbon
                    Me.GetToolStripButtonFourth.Checked = True
                    Me.GetRadioMenuItem.Checked = True
                    Me.GetRibbonFourthAction.Checked = True
                    ' we do not show the tree, but the tags view
                    Me.GetEntryTree.Visible = False
                    Me.ViewerManager.Visible = True
                    ResetTags(String.Empty)
            End Select
        Catch ex As OutOfMemoryException
            TrimWorkingSet()
            KryptonMessageBox.Show(ResourceStrings.DecodeString(118704381), ResourceStrings.DecodeString(118704166), MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

        _isDialogOpen = False
        Me.TrayIcon.Visible = True
        ' The balloon is shown only on a rebuild. The first number is the sum of the three browser
        ' counts, padded to width 3: 4 + 7 + 1 gives " 12". PadLeft never truncates, so 1000
        ' prints as "1000". Each per-browser line appears only when its view item is checked, and
        ' for Firefox and Chrome only when that browser is installed.
        If rebuild Then
            txt = String.Format(LocalizedResources.GetText650(), My.Application.Info.Title, String.Format(ResourceStrings.DecodeString(118704259), My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build))
            Me.TrayIcon.ShowBalloonTip(10, txt, String.Format(LocalizedResources.GetText1167(), (_addedCount + _firefoxCount + _chromeCount).ToString.PadLeft(3), Environment.NewLine, _deadCount.ToString.PadLeft(3), _errorCount.ToString.PadLeft(3), _errorCount2.ToString.PadLeft(3), MessageBoxHelper.ObjectToString(SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate, LocalizedResources.GetText543(), LocalizedResources.GetText1319(), Nothing), _columnWidth.ToString.PadLeft(3), _columnHeight.ToString.PadLeft(3), _dragOffset.ToString.PadLeft(3), If(Me.GetViewIeMenuItem.Checked, String.Format(ResourceStrings.DecodeString(118704216), _addedCount.ToString.PadLeft(3)), String.Empty), If(Data.BLL.BookmarkDB.FirefoxInstalled AndAlso Me.GetViewFirefoxMenuItem.Checked, String.Format(LocalizedResources.GetText434(), _firefoxCount.ToString.PadLeft(3), Environment.NewLine), String.Empty), If(Data.BLL.BookmarkDB.ChromeInstalled AndAlso Me.GetViewChromeMenuItem.Checked, String.Format(ResourceStrings.DecodeString(118729927) & LocalizedResources.GetText147() & ResourceStrings.DecodeString(118704281), _chromeCount.ToString.PadLeft(3), Environment.NewLine), String.Empty)), ToolTipIcon.Info)
        End If
        ' set the tooltip text
        Me.TrayIcon.Text = String.Format(LocalizedResources.GetText733(), Environment.NewLine)
        TrimWorkingSet()
    End Sub

    ''' <summary>
    ''' Sets the enabled state and the labels of every command from the selected key and
    ''' force_update. A Nothing or empty key leaves row, row_folder and hasBookmarks at their
    ''' defaults, which disables most selection-bound commands.
    ''' </summary>
    Private Sub UpdateCommandState(ByVal force_update As Boolean, ByVal key As String)
        Dim hasBookmarks As Boolean
        Dim canDelete As Boolean
        Dim bUpdate As Boolean
        Dim row As peek_bookmarksRow

        Dim bRefresh As Boolean = True
        Dim row_folder As peek_foldersRow
        Dim bIsFolder As Boolean = IsFolderview()

        row = Nothing
        row_folder = Nothing

        ' get main folder/bookmark information
        Dim bookmarks As peek_bookmarksRow()
        If Not String.IsNullOrEmpty(key) Then
            If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
                If row IsNot Nothing Then
                    ' A bookmark takes its folder's row, so the folder-type rules below also apply
                    ' to a selected bookmark.
                    row_folder = row.peek_foldersRow
                End If
            Else
                row_folder = Data.BLL.BookmarkDB.GetFolderByKey(key)
            End If

            bookmarks = GetAllBookmarks(key)
            If bookmarks IsNot Nothing Then
                hasBookmarks = (bookmarks.Length > 0)
            End If
        End If

        Me.GetRibbonButtonSix.Enabled = (row IsNot Nothing)
        Me.FileMenuItem.Enabled = Me.GetRibbonButtonSix.Enabled
        ' This ButtonSpec is enabled exactly when no bookmark is selected, the opposite of
        ' GetRibbonButtonSix.
        Me.GetButtonSpec.Enabled = CType(Not Me.GetRibbonButtonSix.Enabled, ButtonEnabled)
        Me.BookmarkButtonSpec.Enabled = CType(True, ButtonEnabled)
        Me.GetButtonSpecTwo.Enabled = CType(True, ButtonEnabled)
        ' These two buttons are managed here only while their Tag holds the marker string.
        ' Otherwise their state is left untouched.
        If MessageBoxHelper.ObjectToString(Me.GetRibbonButtonFive.Tag) = ResourceStrings.DecodeString(118704207) Then
            Me.GetRibbonButtonFive.Enabled = force_update And (Not _isLocked)
            Me.kribClipboards.Enabled = Me.GetRibbonButtonFive.Enabled
        End If

        'set label
        Me.GetMenuItem2.Text = LocalizedResources.GetText017()
        Me.GetRibbonGroupButton2.TextLine1 = LocalizedResources.GetText016()
        If force_update Then
            Me.ListMenuItem.Text = LocalizedResources.GetText1199()
            Me.GetRibbonButtonFour.TextLine2 = LocalizedResources.GetText699()
        Else
            Me.ListMenuItem.Text = LocalizedResources.GetText1190()
            Me.GetRibbonButtonFour.TextLine2 = LocalizedResources.GetText040()
        End If
        Me.GetRibbonButtonFour.Enabled = (Not _isLocked) And (Not Me.BookmarkWorker.IsBusy)
        Me.ListMenuItem.Enabled = Me.GetRibbonButtonFour.Enabled
        Me.ToolStripAddBookmarkSubFolder.Enabled = Me.GetRibbonButtonFour.Enabled
        Me.GetToolStripMenuItem2.Enabled = Me.kbtnDirectoryView.Checked
        Me.GetToolStripMenuItem4.Enabled = force_update
        Me.GetContextMenuItem03.Enabled = force_update
        Me.GetContextMenuItem04.Enabled = force_update
        Me.GetContextMenuItem05.Enabled = force_update
        SetToolbarEnabled(bIsFolder)
        If Not force_update Then
            Me.ExitMenuItem.Text = LocalizedResources.GetText414()
            Me.GetRibbonButtonOne.TextLine2 = LocalizedResources.GetText040()
            Me.GetRibbonButtonOne.ToolTipTitle = LocalizedResources.GetText415()
            Me.GetQatButton01.ToolTipTitle = LocalizedResources.GetText415()
            ' When not forcing an update, these commands need at least one bookmark under the key.
            Me.ExitMenuItem.Enabled = hasBookmarks
            Me.GetRibbonButtonOne.Enabled = hasBookmarks
            Me.GetQatButton01.Enabled = hasBookmarks
        Else
            Me.ExitMenuItem.Text = LocalizedResources.GetText413()
            Me.GetRibbonButtonOne.TextLine2 = String.Empty
            Me.GetRibbonButtonOne.ToolTipTitle = LocalizedResources.GetText416()
            Me.GetQatButton01.ToolTipTitle = LocalizedResources.GetText416()
            Me.ExitMenuItem.Enabled = force_update
            Me.GetRibbonButtonOne.Enabled = force_update
            Me.GetQatButton01.Enabled = force_update
        End If

        ' turn on/off tag features
        If row IsNot Nothing Then
            ' Tag features need more than one tag, a machine rated Fast or better, and a changed
            ' percent above zero. With no bookmark selected, bUpdate stays False.
            If (row.Getpeek_tagsRows().Length > 1) AndAlso (ComputerFastEnough() >= Defaults.CommunitySelectMode.Fast) AndAlso (row.html_changed_percent > 0) Then
                bUpdate = True
            Else
                bUpdate = False
            End If
        End If
        Me.GetToolStripMenuItem.Enabled = bUpdate
        Me.GetRibbonGroupButton.Enabled = bUpdate
        Me.GetRibbonQATButton2.Enabled = bUpdate
        Me._mainPanel2.BtnViewChanges.Enabled = bUpdate
        Me.GetMenuItemSecondary.Enabled = True
        Me.GetMenuItemTertiary.Enabled = True
        Me.GetMenuItemQuaternary.Enabled = True

        ' if it is a folder, then these options are different
        If row_folder IsNot Nothing Then
            ' Folder types 0, 1 and 2 each disable one of the three items. Any other type leaves
            ' all three enabled.
            Select Case row_folder.folder_type
                Case 0
                    Me.GetMenuItemSecondary.Enabled = False
                Case 1
                    Me.GetMenuItemTertiary.Enabled = False
                Case 2
                    Me.GetMenuItemQuaternary.Enabled = False
            End Select
        End If

        ' The first checked view button wins. If none is checked, no case runs and the states set
        ' above remain.
        Select Case True
            Case Me.kbtnDirectoryView.Checked
                If Me.GetEntryTree.SelectedNode IsNot Nothing AndAlso row_folder IsNot Nothing Then
                    Select Case row_folder.folder_type
                        ' Types 0, 5, 6 and 7 can be deleted below the root, and types 1 and 2
                        ' only from depth 2 down. A type 1 folder at IndentLevel 1 therefore stays
                        ' undeletable. Types 3 and 4 leave canDelete False.
                        Case 0, 5, 6, 7
                            canDelete = (Me.GetEntryTree.SelectedNode.IndentLevel > 0)
                        Case 1
                            canDelete = (Me.GetEntryTree.SelectedNode.IndentLevel > 1)
                        Case 2
                            canDelete = (Me.GetEntryTree.SelectedNode.IndentLevel > 1)
                        Case 3, 4
                    End Select

                ElseIf row Is Nothing Then
                    canDelete = False
                ElseIf row_folder Is Nothing Then
                    canDelete = False
                End If

                ' figure out default for moving bookmark
                If row Is Nothing OrElse row.bookmark_type <= 2 Then
                    SetNavigationEnabled(canDelete)
                    SetMoveEnabled(canDelete)
                Else
                    If row_folder IsNot Nothing Then
                        Me.GetMenuItem2.Text = LocalizedResources.GetText031()
                        Me.GetRibbonGroupButton2.TextLine1 = ResourceStrings.DecodeString(118704253)
                    End If
                    SetNavigationEnabled(True)
                    SetMoveEnabled(False)
                End If

                ' Editing is blocked only for a folder that cannot be deleted.
                If row_folder IsNot Nothing Then
                    If Not canDelete Then
                        bRefresh = False
                    End If
                Else
                    bRefresh = True
                End If

                ' set copy/paste operations
                SetDeleteEnabled(My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704224)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704541)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704527)) OrElse My.Computer.Clipboard.ContainsData(ResourceStrings.DecodeString(118704574)))

                ' Bookmark types 5 and above always allow editing and sync and never allow paste,
                ' whatever canDelete says.
                If row IsNot Nothing AndAlso row.bookmark_type >= 5 Then
                    bRefresh = True
                    SetDeleteEnabled(False)
                End If

                SetFolderEditEnabled(bRefresh)

                Select Case True
                    ' Either of these two radio choices turns sync off regardless of the
                    ' selection.
                    Case Me.GetContextMenuRadioButton03.Checked, Me.ContextMenuRadioButton04.Checked
                        SetSyncEnabled(False)

                    Case Else
                        SetSyncEnabled(bRefresh)
                End Select

                If row_folder IsNot Nothing Then
                    Select Case row_folder.folder_type
                        Case 0, 5, 6, 7
                            SetPropertyEnabled(row_folder IsNot Nothing)
                        Case 1, 2
                            ' Types 1 and 2 show properties only for a selected node below the
                            ' root. Types 3 and 4 leave the properties state as it was.
                            SetPropertyEnabled((row_folder IsNot Nothing) And (Me.GetEntryTree.SelectedNode IsNot Nothing AndAlso Me.GetEntryTree.SelectedNode.IndentLevel > 0))
                        Case 3, 4
                    End Select
                Else
                    SetPropertyEnabled(row_folder IsNot Nothing)
                End If

                If MessageBoxHelper.ObjectToString(Me.GetRibbonSixthAction.Tag) = ResourceStrings.DecodeString(118704207) Then
                    Me.GetRibbonSixthAction.Enabled = True
                    Me.GetMenuItemPrimary.Enabled = True
                End If

            ' In the alphabetic, website and tag views there is no delete, sync or properties.
            ' Move follows force_update alone.
            Case Me.GetToolStripButtonSecondary.Checked, Me.GetToolStripButtonTertiary.Checked, Me.GetToolStripButtonFourth.Checked
                If row Is Nothing OrElse row.bookmark_type <= 2 Then
                    SetNavigationEnabled(force_update)
                Else
                    SetNavigationEnabled(True)
                End If
                SetMoveEnabled(force_update)
                SetDeleteEnabled(False)
                SetSyncEnabled(False)
                SetFolderEditEnabled(row IsNot Nothing)
                SetPropertyEnabled(False)
                Me.GetRibbonSixthAction.Enabled = False
                Me.GetMenuItemPrimary.Enabled = False
        End Select
    End Sub

    Private Sub OnOptionItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As peek_bookmarksRow
        Dim key As String

        Dim mi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        key = MessageBoxHelper.ObjectToString(Me.ListContextMenu.Tag)

        ' The timer starts before the key is checked, so it also runs when no bookmark matches.
        Me.SavingTimer.Start()

        If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
            row = Data.BLL.BookmarkDB.GetBookmarkByKey(key)
            If row IsNot Nothing Then
                ' The three do_not flags store the opposite of the check mark: a checked item
                ' means notify, sync or update is on. The other flags take the check state as is.
                Select Case mi.Name
                    Case Me.GetToolStripMenuItem6.Name
                        ' invert the setting!!!
                        row.do_not_notify = Not mi.Checked
                    Case Me.GetToolStripMenuItem7.Name
                        ' invert the setting!!!
                        row.do_not_sync = Not mi.Checked
                    Case Me.GetToolStripMenuItem5.Name
                        ' invert the setting!!!
                        row.do_not_update = Not mi.Checked
                    Case Me.GetToolStripMenuItem8.Name
                        row.page_is_dead = mi.Checked
                        ' this also affects the visibility of this bookmark
                        SetDeadVisibility()
                    Case Me.GetToolStripMenuItem9.Name
                        row.page_req_security = mi.Checked
                    Case Me.GetToolStripMenuItem10.Name
                        row.page_soft_error = mi.Checked
                    Case Me.GetMenuItem3.Name
                        row.use_ie_web_archive = mi.Checked
                End Select

                ' Redraws the grid so it shows the flag that was just changed.
                ShowGridInfo(row.Key)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each Set helper keeps the ribbon button, the menu item and any QAT button for one command in
    ''' step.
    ''' </summary>
    Private Sub SetNavigationEnabled(ByVal Enable As Boolean)
        Me.NavigationRibbonButton.Enabled = Enable
        Me.ViewMenuItem.Enabled = Enable
        Me.GetQatButton02.Enabled = Enable
    End Sub

    Private Sub SetFolderEditEnabled(ByVal Enable As Boolean)
        Me.GetRibbonButton12.Enabled = Enable
        Me.ToolsMenuItem.Enabled = Enable
    End Sub

    Private Sub SetSyncEnabled(ByVal Enable As Boolean)
        Me.GetRibbonButton11.Enabled = Enable
        Me.SyncToolStripMenuItem.Enabled = Enable
    End Sub

    Private Sub SetAllEditEnabled(ByVal Enable As Boolean)
        SetFolderEditEnabled(Enable)
        SetSyncEnabled(Enable)
        SetDeleteEnabled(Enable)
    End Sub

    ''' <summary>
    ''' Besides delete, this also carries the paste state computed from the clipboard in
    ''' UpdateCommandState.
    ''' </summary>
    Private Sub SetDeleteEnabled(ByVal Enable As Boolean)
        Me.GetRibbonButton09.Enabled = Enable
        Me.AboutMenuItem.Enabled = Enable
        Me.GetMenuItem4.Enabled = Enable
    End Sub

    Private Sub SetPropertyEnabled(ByVal Enable As Boolean)
        Me.GetRibbonGroupButton2.Enabled = Enable
        Me.GetMenuItem2.Enabled = Enable
        Me.GetQatButton1.Enabled = Enable
        Me.GetRibbonGroupButton32.Enabled = Enable
        Me.PropertiesContextMenuItem.Enabled = Enable
        Me.GetQatButton2.Enabled = Enable
    End Sub

    ''' <summary>
    ''' The tooltips are adjusted again on every call, whatever Enable is.
    ''' </summary>
    Private Sub SetToolbarEnabled(ByVal Enable As Boolean)
        Me.GetContextMenuItem.Enabled = Enable
        Me.GetContextMenuItem2.Enabled = Enable
        Me.GetRibbonButton06.Enabled = Enable
        Me.GetRibbonButton05.Enabled = Enable
        Me.GetRibbonButton06.ToolTipBody = AdjustTooltipText(Me.GetRibbonButton06.ToolTipBody)
        Me.GetRibbonButton05.ToolTipBody = AdjustTooltipText(Me.GetRibbonButton05.ToolTipBody)
        Me.GetRibbonGroupButton8.Enabled = Enable
        Me.GetRibbonGroupButton9.Enabled = Enable
        Me.GetRibbonGroupButton8.ToolTipBody = AdjustTooltipText(Me.GetRibbonGroupButton8.ToolTipBody)
        Me.GetRibbonGroupButton9.ToolTipBody = AdjustTooltipText(Me.GetRibbonGroupButton9.ToolTipBody)
        ' GetRibbonButton03 also requires a machine not rated Slow. ComputerFastEnough is called
        ' even when Enable is False.
        Me.GetRibbonButton03.Enabled = (Not (ComputerFastEnough() = Defaults.CommunitySelectMode.Slow)) And Enable
        Me.GetRibbonButton03.ToolTipBody = AdjustTooltipText(Me.GetRibbonButton03.ToolTipBody)
    End Sub

    Private Sub SetSearchEnabled(ByVal Enable As Boolean)
        Me.GetRibbonGroupButtonThree.Enabled = Enable
        Me.SecondaryContextMenuItem.Enabled = Enable
        Me.SearchToolStripMenuItem.Enabled = Enable
        Me.SearchToolStripButton.Enabled = Enable
    End Sub

    Private Sub SetMoveEnabled(ByVal Enable As Boolean)
        Me.GetRibbonButtonThree.Enabled = Enable
        Me.MoveToolStripMenuItem.Enabled = Enable
        Me.GetQatButton03.Enabled = Enable
    End Sub

#End Region

End Class
End Namespace
