' Handles the main window's menu and ribbon actions: it shows a line diff between a bookmark's two
' saved texts, switches the interface between online and offline, dispatches popup menu commands,
' opens the options dialog, highlights bookmark nodes in the tree and fills some popup menus.
' HandleMenuAction is the central router: it compares the clicked item's name against decoded
' resource strings and forwards to SetOnlineState, OnShowPageButtonClick, OnSortButtonClick, the
' rebuild methods or button clicks. Shared state lives in the settings object from
' SettingsAccessor and in form fields such as _isLocked, _previousBookmarkNode and _hoverColor.
' SelectNodeByKey depends on the _previousBookmarkNode left by its prior call to undo the old
' highlight, and GetKeepAccountSummary feeds both SetOnlineState and ShowOptions.
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls.PopupControl
Imports SolroRa.ControlsV
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data
Imports SolroRa.EntrySet.Lists
Imports SolroRa.Controls.DifferenceEngine

Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Diff Engine"

    ''' <summary>
    ''' Compares two saved texts of one bookmark and fills _textDiffDataGridView with one row per
    ''' diff line, then writes per-kind counts into the filter button captions and a summary into
    ''' _differenceTotalLabel. When the key finds no bookmark row, nothing in the form changes.
    ''' </summary>
    Private Sub ShowBookmarkDiff(ByVal bkey As String)
        Dim bm As Bookmarks.peek_bookmarksRow
        Dim report As System.Collections.ArrayList
        Dim strOld, strNew As String
        Dim Diffs As DiffEngine
        Dim newDoc As DiffList_TextString
        Dim oldDoc As DiffList_TextString
        Dim iIndex, iLineNum As Integer
        Dim iDeleted, iInserted, iUnchanged, iChanged As Integer
        Dim iLoop As Integer

        bm = BookmarkDB.GetBookmarkByKey(bkey)

        If Not bm Is Nothing Then
            Dim history As Bookmarks.peek_update_historyRow()
            history = bm.Getpeek_update_historyRows
            strOld = String.Empty
            strNew = String.Empty
            ' History row 0 is used as the newer text and row 1 as the older one. With a single
            ' row the newer text is compared against empty text, and with no rows both sides are
            ' empty.
            If history.Length >= 1 Then strNew = history(0).bookmark_text
            If history.Length >= 2 Then strOld = history(1).bookmark_text
            oldDoc = New DiffList_TextString(strOld)
            newDoc = New DiffList_TextString(strNew)
            Diffs = New DiffEngine
            ' Rows are cleared before the refill, so a second call replaces the previous diff
            ' rather than appending to it.
            _textDiffDataGridView.Rows.Clear()
            Diffs.ProcessDiff(oldDoc, newDoc, DiffEngineLevel.SlowPerfect)
            ' Each DiffResultSpan carries a status, a start index in the old and new lists, and a
            ' length; the loops below expand every span into that many grid rows.
            report = Diffs.DiffReport()
            ' The counters and iLineNum advance for every line even when its filter button is
            ' unchecked. The button captions therefore always count all lines, and row numbers
            ' keep their diff position when some kinds are hidden.
            For Each change As DiffResultSpan In report
                Select Case change.Status
                    Case DiffResultSpanStatus.DeleteSource
                        For iLoop = 0 To change.Length - 1
                            If _filterDeleteButton.Checked Then
                                iIndex = _textDiffDataGridView.Rows.Add(iLineNum.ToString(ResourceStrings.DecodeString(118704715)), String.Empty, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With _textDiffDataGridView.Rows(iIndex)
                                    .Cells(_textPreviousColumn.Name).Style.ForeColor = Color.Red
                                    .Cells(_textColumn.Name).Style.BackColor = Color.LightGray
                                End With
                            End If
                            iLineNum += 1
                            iDeleted += 1
                        Next
                    Case DiffResultSpanStatus.AddDestination
                        For iLoop = 0 To change.Length - 1
                            If _filterAddToButton.Checked Then
                                ' An added line exists only in the new text, read from newDoc at
                                ' DestIndex + iLoop; the previous cell stays empty and grey and
                                ' the new text is green.
                                iIndex = _textDiffDataGridView.Rows.Add(iLineNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, String.Empty)
                                With _textDiffDataGridView.Rows(iIndex)
                                    .Cells(_textPreviousColumn.Name).Style.BackColor = Color.LightGray
                                    .Cells(_textColumn.Name).Style.ForeColor = Color.Green
                                End With
                            End If
                            iLineNum += 1
                            iInserted += 1
                        Next
                    Case DiffResultSpanStatus.Replace
                        For iLoop = 0 To change.Length - 1
                            If _filterReplacedButton.Checked Then
                                ' Replaced lines pair the new and old line at the same offset in
                                ' the span: new text green, old text red.
                                iIndex = _textDiffDataGridView.Rows.Add(iLineNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With _textDiffDataGridView.Rows(iIndex)
                                    .Cells(_textPreviousColumn.Name).Style.ForeColor = Color.Red
                                    .Cells(_textColumn.Name).Style.ForeColor = Color.Green
                                End With
                            End If
                            iLineNum += 1
                            iChanged += 1
                        Next
                    Case DiffResultSpanStatus.NoChange
                        For iLoop = 0 To change.Length - 1
                            If _filterNoChangeButton.Checked Then
                                ' Unchanged lines show both sides on white, which resets any
                                ' colour left on the row style.
                                iIndex = _textDiffDataGridView.Rows.Add(iLineNum.ToString(ResourceStrings.DecodeString(118704715)), TryCast(newDoc.GetByIndex(change.DestIndex + iLoop), TextLine).Line, TryCast(oldDoc.GetByIndex(change.SourceIndex + iLoop), TextLine).Line)
                                With _textDiffDataGridView.Rows(iIndex)
                                    .Cells(_textPreviousColumn.Name).Style.BackColor = Color.White
                                    .Cells(_textColumn.Name).Style.BackColor = Color.White
                                End With
                            End If
                            iLineNum += 1
                            iUnchanged += 1
                        Next
                End Select
            Next
            ' Each caption is a format string whose placeholder receives the count of its kind,
            ' counted whether or not that kind is shown.
            _filterDeleteButton.Text = String.Format(LocalizedResources.GetText224() & ResourceStrings.DecodeString(118704767), iDeleted)
            _filterAddToButton.Text = String.Format(LocalizedResources.GetText010(), iInserted)
            _filterReplacedButton.Text = String.Format(LocalizedResources.GetText866(), iChanged)
            _filterNoChangeButton.Text = String.Format(LocalizedResources.GetText634() & ResourceStrings.DecodeString(118704767), iUnchanged)
            ' The first value is the line count of the new side (inserted + changed + unchanged).
            ' The second is the share of differing lines, computed as a Double because VB's /
            ' operator always divides in floating point. Example: 3 inserted, 1 changed, 2
            ' deleted, 14 unchanged gives 18 and 6 / 18 * 100 = 33.33.
            _differenceTotalLabel.Text = String.Format(LocalizedResources.GetText1171(), iInserted + iChanged + iUnchanged, ((iInserted + iChanged + iDeleted) / (iInserted + iChanged + iUnchanged) * 100).ToString(ResourceStrings.DecodeString(118737174)))
        End If
    End Sub

#End Region

#Region "Toggle UI"

#Region "VersionLink"

    ''' <summary>
    ''' online is True to go online and False to go offline. The ribbon toggle and the popup menu's
    ''' offline item both show Not online.
    ''' </summary>
    Friend Sub SetOnlineState(ByVal online As Boolean)
        Dim bookmark As Bookmarks.peek_bookmarksRow
        Dim keys As List(Of String)
        Dim fUpdateAccount As Boolean
        Dim fHasUser As Boolean

        ' Only the first selected key is consulted below.
        keys = GetSelectedKeys()
        fHasUser = SettingsAccessor.GetSettings().Community_UserName.Length > 0
        ' GetKeepAccountSummary returns only KeepBoth or Restricted, so fUpdateAccount is True
        ' exactly when a community user name is set.
        fUpdateAccount = Me.GetKeepAccountSummary() = Defaults.CommunitySelectMode.KeepBoth Or Me.GetKeepAccountSummary() = Defaults.CommunitySelectMode.KeepSummary
        bookmark = Nothing
        If keys.Count > 0 Then
            ' A bookmark row is loaded only when the first active key has the bookmark prefix. Any
            ' other key leaves bookmark Nothing, which disables the compare buttons further down.
            If keys(0).StartsWith(ResourceStrings.DecodeString(118743483)) Then bookmark = BookmarkDB.GetBookmarkByKey(keys(0))
        End If
        Me._favoriteWorkOfflineButton.Checked = Not online
        Me._menuPopup.MenuControl().WorkOfflineItem().Checked = Not online
        ' _isLocked always holds the offline state, the same value the offline toggle shows.
        Me._isLocked = Not online
        ' This button also stays disabled while the folder view is busy. The two menu items that
        ' follow copy its state rather than online.
        Me._favoriteUpdatePageButton.Enabled = online And Not Me._updateBookmarkWorker.IsBusy
        Me._favoriteUpdatePageMenuItem.Enabled = Me._favoriteUpdatePageButton.Enabled
        Me._favoriteUpdatePageMenuItem.Enabled = Me._favoriteUpdatePageButton.Enabled
        Me._optionsToolsReindexButton.Enabled = online
        ' While either update worker is running, the start buttons and the preview item keep their
        ' current state, so going online does not re-enable a start during an update.
        If Not Me._updateAllBookmarksWorker.IsBusy AndAlso Not Me._updateBookmarkWorker.IsBusy Then
            Me._optionsStartButton.Enabled = online
            Me._favoriteStartButton.Enabled = online
            Me._menuPopup.MenuControl().PreviewUpdateItem().Enabled = online
        End If
        Me._communityLearnMoreButton.Enabled = online
        ' The join button needs both a connection and no stored user name.
        Me._communityJoinButton.Enabled = online And Not fHasUser
        Me._communityUserCreateButton.Enabled = online And Not fHasUser
        Me._communityUserLoginButton.Enabled = online
        Me._remoteUserLoginButton.Enabled = online
        Me._communityUserCreateButton.Enabled = online
        Me._remoteUserCreateButton.Enabled = online
        Me._communityTopWebSitesButton.Enabled = online
        Me._communitySyncLibraryButton.Enabled = online
        Me._communityInterestButton.Enabled = online
        Me._helpCheckUpdatesButton.Enabled = online
        Me._helpVisitWebSiteButton.Enabled = online
        Me._helpUpgradeButton.Enabled = online
        Me._helpPurchaseButton.Enabled = online
        ' Offline disables the community add button and the sync item together.
        ' SetAccountSyncEnabled always receives False here, because online is False in this
        ' branch.
        If online = False Then
            Me._communityAddButton.Enabled = online
            Me._utilitySyncLibraryItem.Enabled = Me._communityAddButton.Enabled
            Me.SetAccountSyncEnabled(online And fUpdateAccount)
        Else
            ' Going online recomputes the menu state and requests the account summaries for any
            ' account type with the current _accountFilter. Any exception from starting the
            ' request is ignored, so the rest of the method still runs.
            Me.UpdateMenuState()
            Try
                Me._communityProxy.AccountSummaryListAsync(CInt(Me.GetCommunityValue(Defaults.AccountType.Any)), Me._accountFilter)
            Catch ex As Exception
            End Try
        End If
        ' The browser filter button is checked for Nothing before use.
        If Not Me._browserFilterButton Is Nothing Then
            Me._browserFilterButton.Enabled = online
        End If

        If online Then
            Me._networkStatusLabel.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_16
            Me._networkStatusLabel.Text = LocalizedResources.GetText624()
        Else
            Me._networkStatusLabel.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_16
            Me._networkStatusLabel.Text = LocalizedResources.GetText623()
        End If

        ' The page changes buttons need a loaded bookmark row whose is_updated flag is set. Even
        ' then, they are enabled only while online.
        If bookmark Is Nothing OrElse Not bookmark.is_updated Then
            Me._favoritePageChangesButton.Enabled = False
            Me._favoritePageChangesMenuItem.Enabled = False
            Me._quickAccessFavoriteChangesButton.Enabled = False
        Else
            Me._favoritePageChangesButton.Enabled = online
            Me._favoritePageChangesMenuItem.Enabled = online
            Me._quickAccessFavoriteChangesButton.Enabled = online
        End If
        ' Caption and images are chosen from Checked, which was set to Not online above.
        With Me._favoriteWorkOfflineButton
            If Not .Checked Then
                .TextLine2 = LocalizedResources.GetText685()
                .ImageLarge = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_32
                .ImageSmall = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Online_16
            Else
                .TextLine2 = LocalizedResources.GetText676()
                .ImageLarge = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_32
                .ImageSmall = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Network_Offline_16
            End If
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Routes a popup menu command by the item's name; the value's type depends on the command (a
    ''' string, an index, a Boolean or a context menu checkbox).
    ''' </summary>
    Private Sub HandleMenuAction(ByVal sender As Object, ByVal dataitem As NamedValue)
        Select Case dataitem.GetName()
            ' The seven names listed here leave the popup as it is. Any other name starts both
            ' fade timers before the command runs.
            Case ResourceStrings.DecodeString(118737828), ResourceStrings.DecodeString(118737840), ResourceStrings.DecodeString(118737794), ResourceStrings.DecodeString(118737603), ResourceStrings.DecodeString(118737464), ResourceStrings.DecodeString(118737660), ResourceStrings.DecodeString(118704738)
            Case Else
                Me._popupMenuFadeOutTimer.Start()
                Me._popupMenuFadeInTimer.Start()
        End Select
        Dim c As String = dataitem.GetName()
        ' The search command brings the search page forward, restores the window from the tray,
        ' puts the value into the search box and clicks the search button.
        If c = ResourceStrings.DecodeString(118737431) Then
            Me.OnShowPageButtonClick(Me._showSearchButton, New EventArgs)
            Me.ShowFromTray()
            Me._searchComboBox.Text = CStr(dataitem.GetValue())
            Me._searchComboButton.PerformClick()
            ' A negative X puts the window's left edge off the primary screen; it is moved to
            ' 120,120 so it can be seen.
            If Me.Location.X < 0 Then
                Me.Location = New Point(120, 120)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737434) Then
            Me.ShowFromTray()
            If Me.Location.X < 0 Then
                Me.Location = New Point(120, 120)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737419) Then
            Me.ShowConfirmDialog()
        ElseIf c = ResourceStrings.DecodeString(118737840) Then
            ' The gallery index comes from the value, and the palette handler is then called
            ' directly with the gallery as sender.
            Me._themeRibbonGroupGallery.SelectedIndex = CInt(dataitem.GetValue())
            Me.OnPaletteModeChanged(Me._themeRibbonGroupGallery, New EventArgs)
        ElseIf c = ResourceStrings.DecodeString(118737828) Then
            ' The value selects the thumbnail size. It is saved as 0, 1 or 2, and the matching
            ' button is clicked; any value matching neither string falls to 2 and the quarter
            ' button.
            Dim s As String = CStr(dataitem.GetValue())
            If s = ResourceStrings.DecodeString(118745140) Then
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 0
                Me._viewThumbnailHalfButton.PerformClick()
            ElseIf s = ResourceStrings.DecodeString(118735734) Then
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 1
                Me._viewThumbnailThirdButton.PerformClick()
            Else
                SettingsAccessor.GetSettings().Option_Thumbnail_View = 2
                Me._viewThumbnailQuarterButton.PerformClick()
            End If
            Dim p As Popup
            p = Me._contextPopup
            ' A visible context popup is faded out in steps of 0.1, and DoEvents lets each step
            ' paint. It is then closed, its tooltip is rebuilt for the same bookmark, and it is
            ' faded back in. The popup appears 30 px from the left and 10 px above the bottom of
            ' the primary working area: with a height of 1040 and a popup of 200 it is placed at y
            ' = 830.
            If p.Visible Then
                While p.Opacity > 0
                    p.Opacity -= 0.1
                    p.Refresh()
                    Application.DoEvents()
                End While
                p.Close()
                Me.ShowBookmarkTooltip(Me._bookmarkTooltip.BookmarkID)
                p.Show(30, Screen.PrimaryScreen.WorkingArea.Height - p.Height - 10)
                While p.Opacity < 1
                    p.Opacity += 0.1
                    p.Refresh()
                    Application.DoEvents()
                End While
            End If
        ElseIf c = ResourceStrings.DecodeString(118737876) Then
            Dim checkBox As KryptonContextMenuCheckBox
            ' For this command the value is the checkbox object itself, not its state.
            checkBox = DirectCast(dataitem.GetValue(), KryptonContextMenuCheckBox)
            ' The browser is matched by the checkbox caption. The filter is handed the buttons'
            ' state and the folder view is refreshed even when no caption matches.
            Select Case checkBox.Text
                Case ResourceStrings.DecodeString(118705055)
                    Me._ieOptionsButton.Checked = checkBox.Checked
                    Me._viewIeMenuItem.Checked = checkBox.Checked
                Case ResourceStrings.DecodeString(118705079)
                    Me._firefoxOptionsButton.Checked = checkBox.Checked
                    Me._viewFirefoxMenuItem.Checked = checkBox.Checked
                Case ResourceStrings.DecodeString(118705061)
                    Me._viewChromeMenuItem.Checked = checkBox.Checked
                    Me._chromeOptionsButton.Checked = checkBox.Checked
            End Select
            Me.SyncBrowserFilterMenu(checkBox, EventArgs.Empty)
        ElseIf c = ResourceStrings.DecodeString(118737794) Then
            ' The value is a caption, trimmed and compared with the localized sort captions; a
            ' caption that matches none changes nothing.
            Dim caption As String = CStr(dataitem.GetValue()).Trim
            If caption = LocalizedResources.GetText240() Then
                Me._favoriteSortByFolderButton.Checked = True
                ' The grouping must be saved before OnSortButtonClick runs, because that handler
                ' reads Option_Folder_View back from the settings.
                SettingsAccessor.GetSettings().Option_Folder_View = Defaults.FolderGrouping.DirectoryView
                Me.OnSortButtonClick(Me._favoriteSortByFolderButton, New EventArgs)
            ElseIf caption = LocalizedResources.GetText1295() Then
                Me._favoriteSortByWebSiteButton.Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = Defaults.FolderGrouping.WebsiteView
                Me.OnSortButtonClick(Me._favoriteSortByWebSiteButton, New EventArgs)
            ElseIf caption = LocalizedResources.GetText065() Then
                Me._favoriteSortByAtoZButton.Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = Defaults.FolderGrouping.AlphabeticView
                Me.OnSortButtonClick(Me._favoriteSortByAtoZButton, New EventArgs)
            ElseIf caption = LocalizedResources.GetText110() Then
                Me._favoriteSortByTagsButton.Checked = True
                SettingsAccessor.GetSettings().Option_Folder_View = Defaults.FolderGrouping.TaggedItemsView
                Me.OnSortButtonClick(Me._favoriteSortByTagsButton, New EventArgs)
            End If
        ElseIf c = ResourceStrings.DecodeString(118737492) Then
            Me._helpAboutButton.PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737496) Then
            Me.ShowOptions()
        ElseIf c = ResourceStrings.DecodeString(118737531) Then
            Me._optionsStartButton.PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737486) Then
            Me._optionsStopButton.PerformClick()
        ElseIf c = ResourceStrings.DecodeString(118737815) Then
            ' The notify and silent radio buttons are kept opposite. The favorite notification
            ' button follows the silent one, so it is checked when notifications are off.
            Me._updateNotifyRadioButton.Checked = CBool(dataitem.GetValue())
            Me._updateSilentRadioButton.Checked = Not Me._updateNotifyRadioButton.Checked
            Me._favoriteNotificationButton.Checked = Me._updateSilentRadioButton.Checked
        ElseIf c = ResourceStrings.DecodeString(118737862) Then
            ' The value is read as the offline flag: True calls SetOnlineState(False).
            Me.SetOnlineState(Not CBool(dataitem.GetValue()))
        ElseIf c = ResourceStrings.DecodeString(118737603) Then
            Dim panel As SettingsPanel
            ' Both submenus of the settings panel are closed and the fade-in timer restarts before
            ' the context popup is closed.
            panel = Me._menuPopup.MenuControl()
            panel.BookmarksMenu().Close()
            panel.SettingsMenu().Close()
            Me._popupMenuFadeInTimer.Start()

            Me._contextPopup.Close()
        ElseIf c = ResourceStrings.DecodeString(118737660) Then
            ' The value is the clicked caption, matched against the popup items' Text. A caption
            ' matching none of the seven items does nothing.
            Dim s As String = CStr(dataitem.GetValue())
            If s = Me._menuPopup.MenuControl().PopularBookmarksItem().Text Then
                Me.RebuildRecentByVisits(True)
            ElseIf s = Me._menuPopup.MenuControl().UpdatedBookmarkItem().Text Then
                Me.RebuildRecentByUpdated(True)
            ElseIf s = Me._menuPopup.MenuControl().ChangedBookmarksItem().Text Then
                Me.RebuildRecentDocuments(True)
            ElseIf s = Me._menuPopup.MenuControl().HistoryBookmarksItem().Text Then
                Me.RebuildRecentByDayOfWeek(True)
            ElseIf s = Me._menuPopup.MenuControl().ServiceLibraryItem().Text Then
                Me.BuildCommunityTypeMenu()
            ElseIf s = Me._menuPopup.MenuControl().TopWebSitesItem().Text Then
                Me.BuildTopWebSitesMenu()
            ElseIf s = Me._menuPopup.MenuControl().ComputerTypesItem().Text Then
                Me.BuildComputerTypeMenu()
            End If
        ElseIf c = ResourceStrings.DecodeString(118737464) Then
            Me._contextPopup.Close()
        End If
    End Sub

    'Option dialog
    Private Sub ShowOptions()
        Dim dlg As New Dialogs.frmOptions
        ' Option_Closing runs before the dialog is created further and shown.
        Me.Option_Closing()
        With dlg
            .StartPosition = FormStartPosition.CenterScreen
            .SetRunState(GetKeepAccountSummary())
            .AddSettingsChangedHandler(AddressOf Me.OptionsUpdate)
        End With
        ' The folder grouping in effect before the modal dialog opens is kept in _lastFolderView,
        ' and OptionsUpdate is registered to receive the dialog's settings changes.
        Me._lastFolderView = SettingsAccessor.GetSettings().Option_Folder_View
        dlg.ShowDialog(Me)
    End Sub

    Private Sub ShowAbout()
        Me._printDialog.ShowDialog()
    End Sub

#Region "Menu Popup Functions"

    ''' <summary>
    ''' When node is given, that node is used directly. Otherwise the node is found by key, the old
    ''' node's parent may be collapsed, and the new node is scrolled into view.
    ''' </summary>
    Private Sub SelectNodeByKey(ByVal key As String, ByVal node As Node)
        Dim previousNode As Node
        Dim nodeFont As Font
        Dim selectedNode As Node
        'set current node
        nodeFont = Nothing
        ' The earlier highlight is undone only when the remembered node's tag starts with the
        ' bookmark prefix.
        If Not Me._previousBookmarkNode Is Nothing Then
            If Me._previousBookmarkNode.Tag.ToString().StartsWith(ResourceStrings.DecodeString(118743483)) Then
                previousNode = Me._previousBookmarkNode
                ' The old parent is collapsed only for a lookup by key and only below the first
                ' indent level, so choosing a node directly keeps the tree as the user left it.
                If Not previousNode.Parent Is Nothing AndAlso node Is Nothing AndAlso previousNode.IndentLevel > 1 Then
                    Me._previousBookmarkNode.Parent.Collapse()
                End If
                If Not previousNode.NodeStyle Is Nothing Then nodeFont = previousNode.NodeStyle.Font
                If Not nodeFont Is Nothing Then
                    ' Only an underlined font, the highlight set below, is reset. The new style
                    ' keeps bold (1), italic (2) and strikeout (8), the FontStyle values, and
                    ' drops underline (4); for example Bold + Underline becomes 1, plain bold.
                    If (nodeFont.Style And FontStyle.Underline) <> 0 Then
                        Dim styleBits As Integer
                        styleBits = If(nodeFont.Bold, 1, 0)
                        styleBits += If(nodeFont.Strikeout, 8, 0)
                        styleBits += If(nodeFont.Italic, 2, 0)
                        previousNode.NodeStyle.Font = New Font(SystemFonts.MenuFont, CType(styleBits, FontStyle))
                        ' The colour saved from the earlier selection is restored unless it is
                        ' White.
                        If Me._hoverColor <> Color.White Then
                            previousNode.NodeStyle.ForeColor = Me._hoverColor
                        End If
                        previousNode.IsSelected = False
                    End If
                End If
            End If
        End If
        'select bookmark if this is a bookmark node
        If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then

            If node Is Nothing Then
                ' Without a node the bookmark is looked up in the tree by key; the result becomes
                ' the node the next call will undo.
                Me._previousBookmarkNode = Me._bookmarksTreeView.GetNodeByKey(key)
            Else
                Me._previousBookmarkNode = node
            End If
            If Not Me._previousBookmarkNode Is Nothing Then
                selectedNode = Me._previousBookmarkNode
                ' Scrolling into view happens only for a lookup by key.
                If node Is Nothing AndAlso selectedNode.Visible Then selectedNode.EnsureVisible()
                nodeFont = selectedNode.NodeStyle.Font
                ' The underline marks the current bookmark; the undo step above looks for exactly
                ' this.
                If Not nodeFont Is Nothing Then selectedNode.NodeStyle.Font = New Font(SystemFonts.MenuFont, CType(nodeFont.Style + FontStyle.Underline, FontStyle))
                ' _isDriveScanning is True only while IsSelected is changed and is reset right
                ' after.
                Me._isDriveScanning = True
                ' The node's own colour is kept in _hoverColor so the next call can restore it.
                Me._hoverColor = selectedNode.NodeStyle.ForeColor
                ' A dark secondary background, with a blue component under 150, gets white text;
                ' with B = 120 the node turns white.
                If Me.SecondaryBackColor.B < 150 Then selectedNode.NodeStyle.ForeColor = Color.White
                selectedNode.IsSelected = True
                Me._isDriveScanning = False
            End If
        ElseIf key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
            ' Nodes with this other prefix are selected without any font or colour change.
            Me._previousBookmarkNode = Me._bookmarksTreeView.GetNodeByKey(key)
            Me._isDriveScanning = True
            If Not Me._previousBookmarkNode Is Nothing Then Me._previousBookmarkNode.IsSelected = True
            Me._isDriveScanning = False
        End If
    End Sub

    Private Sub LoadBookmarks()
        Try
            Me.ImportIECacheEntries()
        Catch ex As DllNotFoundException
            ' No wininet outside Windows (Mono): there is no IE cache to import.
        End Try
        ' Firefox and Chrome history are imported only when that browser is reported as installed.
        If BookmarkDB.FirefoxInstalled Then
            Me.ImportFirefoxHistory()
        End If
        If BookmarkDB.ChromeInstalled Then
            Me.ImportChromeHistory()
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The Manage, Duplicates, Dead and Search buttons each bring their page of the main
    ''' navigator forward.
    ''' </summary>
    Private Sub OnShowPageButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Select Case True compares the sender by reference against each button. Any other sender
        ' leaves the current page unchanged.
        Select Case True
            Case sender Is Me._showManageButton : Me._mainNavigator.SelectedPage = Me._managePage
            Case sender Is Me._showDuplicatesButton : Me._mainNavigator.SelectedPage = Me._duplicatesPage
            Case sender Is Me._showDeadButton : Me._mainNavigator.SelectedPage = Me._deadPage
            Case sender Is Me._showSearchButton : Me._mainNavigator.SelectedPage = Me._searchPage
        End Select
    End Sub

    ''' <summary>
    ''' A sort button was chosen: the tree is rebuilt in the grouping Option_Folder_View now holds.
    ''' </summary>
    Private Sub OnSortButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The stored integer is cast to FolderGrouping, so the tree follows whatever grouping the
        ' caller saved just before.
        Me.RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), True)
    End Sub

    ''' <summary>
    ''' Fills the popup's top web sites menu with the community's most visited sites, by rank.
    ''' </summary>
    Friend Sub BuildTopWebSitesMenu()
        With Me._menuPopup.MenuControl.GetTopWebSitesMenu()
            ' The menu is emptied first so repeated calls do not stack duplicate entries.
            .Items.Clear()
            ' The header row reuses the ribbon button's first caption line, white on grey.
            .Items.Add(New ToolStripMenuItemEx(Me._communityTopWebSitesButton.TextLine1) With {.Header = True, .ForeColor = Color.White, .BackColor = Color.Gray})
            ' DataTable.Select keeps rows whose bookmark_type equals the TopWebSite value and
            ' sorts them by type_rank in ascending order.
            For Each bookmark As Bookmarks.peek_bookmarksRow In BookmarkDB.ds.peek_bookmarks.Select(String.Format("bookmark_type = {0}", CInt(TypeOfBookmark.TopWebSite)), "type_rank")
                Me.AddToolStripMenuItemEx(.Items, bookmark, True, False)
            Next
        End With
    End Sub

    ''' <summary>
    ''' A signed-in community user keeps both the account summary and the bookmarks; without an
    ''' account the account features are restricted.
    ''' </summary>
    Private Function GetKeepAccountSummary() As Defaults.CommunitySelectMode
        ' Only two modes come from here: KeepBoth with a user name, Restricted without one;
        ' KeepSummary is never returned.
        Return If(SettingsAccessor.GetSettings().Community_UserName.Length > 0, Defaults.CommunitySelectMode.KeepBoth, Defaults.CommunitySelectMode.Restricted)
    End Function

End Class
End Namespace
