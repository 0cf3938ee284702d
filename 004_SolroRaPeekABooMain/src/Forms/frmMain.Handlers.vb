Imports System.ComponentModel
Imports System.IO
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data.Bookmarks

Namespace Forms

    Partial Public Class frmMain

        ''' <summary>
        ''' Joins each handler to the control or component whose event it serves. The popups, the
        ''' tray menu and the notification panel only exist once InitializeMainWindow has run, so
        ''' they are joined after OnFormLoad (JoinStartedParts).
        ''' </summary>
        Private Sub JoinHandlers()
            AddHandler Me.Load, AddressOf OnFormLoad
            AddHandler Me.Load, Sub() JoinStartedParts()
            JoinEditCommands()
            AddHandler Me.FormClosing, AddressOf HandleFormClosing
            AddHandler Me.ResizeEnd, AddressOf HidePopups

            ' Ribbon, quick access bar and app menu.
            For Each button As KryptonRibbonGroupButton In {_favoritePageChangesButton, _favoriteDeleteButton, _favoriteUpdatePageButton, _favoriteOpenButton, _favoriteNewBookmarkButton, _favoriteNewFolderButton, _favoriteRenameButton, _favoriteScheduleButton, _favoriteAddNotesButton}
                AddHandler button.Click, AddressOf OnBookmarkActionClick
            Next
            For Each pair As KeyValuePair(Of KryptonRibbonQATButton, KryptonRibbonGroupButton) In New Dictionary(Of KryptonRibbonQATButton, KryptonRibbonGroupButton) From {
                    {_quickAccessFavoriteOpenButton, _favoriteOpenButton}, {_quickAccessFavoriteDeleteButton, _favoriteDeleteButton}, {_quickAccessFavoriteRenameButton, _favoriteRenameButton},
                    {_quickAccessFavoriteNewBookmarkButton, _favoriteNewBookmarkButton}, {_quickAccessFavoriteNewFolderButton, _favoriteNewFolderButton},
                    {_quickAccessFavoriteChangesButton, _favoritePageChangesButton}, {_quickAccessFavoriteUpdateButton, _favoriteUpdatePageButton}}
                Dim ribbonButton As KryptonRibbonGroupButton = pair.Value
                AddHandler pair.Key.Click, Sub(s, e) OnBookmarkActionClick(ribbonButton, e)
            Next
            AddHandler _favoriteUpdateButton.Click, Sub(s, e) OnBookmarkActionClick(_favoriteUpdatePageButton, e)
            For Each button As KryptonRibbonGroupButton In {_communityJoinButton, _communitySyncLibraryButton, _remoteDeleteButton, _communityUserLoginButton, _remoteUserLoginButton, _communityUserCreateButton, _remoteUserCreateButton, _communityLearnMoreButton, _communityInterestButton, _communityTopWebSitesButton, _communityAddButton, _remoteAccountSelectButton, _remoteSyncAccountButton}
                AddHandler button.Click, AddressOf OnCommunityButtonClick
            Next
            For Each button As KryptonRibbonGroupButton In {_showManageButton, _showDuplicatesButton, _showDeadButton, _showSearchButton}
                AddHandler button.Click, AddressOf OnShowPageButtonClick
            Next
            For Each button As KryptonRibbonGroupButton In {_ieOptionsButton, _firefoxOptionsButton, _chromeOptionsButton}
                AddHandler button.Click, AddressOf SyncBrowserFilterMenu
            Next
            ' A sort choice keeps its grouping (0 to 3, as Option_Closing saves it) before the tree is rebuilt.
            Dim sortButtons() As KryptonRibbonGroupButton = {_favoriteSortByFolderButton, _favoriteSortByWebSiteButton, _favoriteSortByAtoZButton, _favoriteSortByTagsButton}
            Dim sortItems()() As ToolStripItem = {New ToolStripItem() {_viewByFolderButton, _sortByFolderRadioButton}, New ToolStripItem() {_viewByWebSiteButton, _sortBySiteNameRadioButton}, New ToolStripItem() {_viewByAtoZButton, _sortByAtoZRadioButton}, New ToolStripItem() {_viewByTagsButton, _sortByTagsRadioButton}}
            For view As Integer = 0 To 3
                Dim grouping As Integer = view
                Dim sortClick As EventHandler = Sub(s, e)
                                                    SettingsAccessor.GetSettings().Option_Folder_View = grouping
                                                    OnSortButtonClick(s, e)
                                                End Sub
                AddHandler sortButtons(view).Click, sortClick
                For Each item As ToolStripItem In sortItems(view)
                    AddHandler item.Click, sortClick
                Next
            Next
            ' A display or thumbnail size choice keeps its number (as Option_Closing saves it) and is
            ' shown as the start shows it; the carousel is shown by its own click.
            For Each button As KryptonRibbonGroupButton In {_viewViewThumbnailButton, _favoriteViewThumbnailButton, _viewViewDetailsButton, _favoriteViewDetailsButton}
                Dim view As Integer = If(button Is _viewViewThumbnailButton OrElse button Is _favoriteViewThumbnailButton, 1, 2)
                AddHandler button.Click, Sub()
                                             SettingsAccessor.GetSettings().Option_Display_ViewBy = view
                                             _viewViewCarouselButton.Checked = False
                                             _favoriteViewCarouselButton.Checked = False
                                             ApplyDisplayView()
                                         End Sub
            Next
            AddHandler _viewViewCarouselButton.Click, Sub() ShowCarousel()
            AddHandler _favoriteViewCarouselButton.Click, Sub() ShowCarousel()
            Dim sizeButtons() As KryptonRibbonGroupButton = {_viewThumbnailHalfButton, _viewThumbnailThirdButton, _viewThumbnailQuarterButton}
            For size As Integer = 0 To 2
                Dim thumbnailView As Integer = size
                AddHandler sizeButtons(size).Click, Sub()
                                                        SettingsAccessor.GetSettings().Option_Thumbnail_View = thumbnailView
                                                        ApplyThumbnailView()
                                                    End Sub
            Next
            ' Either zoom slider keeps the thumbnails' zoom, moves the other and sizes the thumbnails.
            For Each slider As SolroRa.ControlsV.KryptonSlider In {_thumbnailZoomSliderBar.Tracker, _thumbnailZoomBSlider}
                AddHandler slider.ValueChanged, Sub(s, e)
                                                    SettingsAccessor.GetSettings().Option_Display_Size = e.NewValue
                                                    _thumbnailZoomSliderBar.Value = e.NewValue
                                                    _thumbnailZoomBSlider.Value = e.NewValue
                                                    ApplyThumbnailZoom()
                                                End Sub
            Next
            For Each button As ButtonSpecAppMenu In {_appMenuExitButton, _appMenuOptionsButton, _appMenuHideButton}
                AddHandler button.Click, AddressOf OnAppMenuButtonClick
            Next
            AddHandler _themeRibbonGroupGallery.Click, AddressOf OnPaletteModeChanged
            AddHandler _mainRibbon.MinimizedModeChanged, AddressOf OnRibbonMinimizedChanged
            ' The recent lists filter and sort the bookmarks by hidden strings; where these are not
            ' decoded the select fails, which is logged and leaves the list as it was.
            AddHandler _mainRibbon.AppButtonMenuOpening, Sub(s, e)
                                                             Try
                                                                 ApplyViewMenuSelection(s, e)
                                                             Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is DataException
                                                                 MessageBoxHelper.LogEntry(ex)
                                                             End Try
                                                         End Sub
            ' A recent-list choice is checked alone; the list is built by it as the menu opens.
            Dim recentItems() As KryptonContextMenuItem = {_recentListUpdatedContextMenuItem, _recentListChangedContextMenuItem, _recentListPopularContextMenuItem, _recentListHistoryContextMenuItem}
            For Each item As KryptonContextMenuItem In recentItems
                AddHandler item.Click, Sub(s, e)
                                           For Each other As KryptonContextMenuItem In recentItems
                                               other.Checked = other Is s
                                           Next
                                       End Sub
            Next
            AddHandler _showOptionDialogButton.Click, AddressOf OnOptionsButtonClick
            AddHandler _helpAboutButton.Click, AddressOf OnAboutButtonClick
            AddHandler _helpCheckUpdatesButton.Click, Sub() ShowVersionCheck()
            AddHandler _helpRegistrationCodeButton.Click, Sub() ShowRegistrationDialog()
            AddHandler _helpRegisterButton.Click, Sub() RetryRegistration()
            AddHandler _viewColumnsButton.Click, AddressOf OnOptionsClicked
            AddHandler _viewDetailsPanelButton.Click, Sub() ToggleBookmarkPanelDock()
            AddHandler _viewTreeviewPanelButton.Click, Sub() ToggleFolderPanelDock()
            AddHandler _viewResetLayoutButton.Click, Sub() ResetDockingLayout()
            AddHandler _viewFullScreenButton.Click, Sub() FullScreen()
            AddHandler _favoriteHideButton.Click, Sub() SaveWindowState()
            AddHandler _quickAccessFavoriteHideButton.Click, Sub() SaveWindowState()
            ' Offline locks the form, so a click while locked goes online and otherwise offline.
            AddHandler _favoriteWorkOfflineButton.Click, Sub() SetOnlineState(_isLocked)
            AddHandler _favoriteSyncWithButton.Click, AddressOf OnMoveBookmarkClick
            For Each button As KryptonRibbonGroupButton In {_favoriteStartButton, _optionsStartButton}
                AddHandler button.Click, Sub() LoadThumbnails(False, Nothing)
            Next
            For Each button As KryptonRibbonGroupButton In {_favoriteStopButton, _optionsStopButton}
                AddHandler button.Click, Sub() _updateAllBookmarksWorker.CancelAsync()
            Next
            AddHandler _favoritePreviewButton.Click, Sub() frmMain_ShowPreview(True, False, GetSelectedKeys().FirstOrDefault())
            AddHandler _favoritePrintButton.Click, Sub() frmMain_ShowPreview(False, False, GetSelectedKeys().FirstOrDefault())
            AddHandler _printToPreviewContextMenuItem.Click, Sub() frmMain_ShowPreview(True, False, GetSelectedKeys().FirstOrDefault())
            AddHandler _printToItemContextMenuItem.Click, Sub() frmMain_ShowPreview(False, False, GetSelectedKeys().FirstOrDefault())
            AddHandler _favoritePrintOptionsButton.Click, Sub() frmMain_GetWindowsPrinterProperties()
            AddHandler _favoriteExportButton.Click, Sub() ExportBookmark(GetSelectedKeys().FirstOrDefault())
            AddHandler _exportMenuItem.Click, Sub() ExportBookmark(GetSelectedKeys().FirstOrDefault())
            AddHandler _optionsToolsReindexButton.Click, Sub() ReloadBookmarks()
            AddHandler _utilityReIndexItem.Click, Sub() ReloadBookmarks()
            AddHandler _utilitySyncLibraryItem.Click, Sub(s, e) OnCommunityButtonClick(_communityAddButton, e)
            AddHandler _utilitySyncAccountItem.Click, Sub(s, e) OnCommunityButtonClick(_remoteSyncAccountButton, e)
            AddHandler _syncWithAccountItem.Click, Sub(s, e) OnCommunityButtonClick(_remoteSyncAccountButton, e)
            AddHandler _utilityBackupItem.Click, Sub() StartWorker(_backupWorker, Nothing, _utilityBackupItem, _utilityRestoreItem)
            AddHandler _utilityRestoreItem.Click, Sub() RestoreBackup()
            AddHandler _importMenuItem.Click, Sub() ImportBookmarks()
            AddHandler _optionsViewLogButton.Click, Sub() ShowLogViewer()
            AddHandler _utilityViewLogsItem.Click, Sub() ShowLogViewer()
            ' Purchase and Upgrade open the purchase page, as the trial-expired dialog does.
            For Each button As KryptonRibbonGroupButton In {_helpPurchaseButton, _helpUpgradeButton}
                AddHandler button.Click, Sub() OpenDocument(ResourceStrings.DecodeString(118714566), False)
            Next
            AddHandler _optionsSyncUsbButton.Click, Sub() StartWorker(_usbSyncWorker, _syncUsbItems.Items, _optionsSyncUsbButton, _utilitySyncUsbItem)
            AddHandler _utilitySyncUsbItem.Click, Sub() StartWorker(_usbSyncWorker, _syncUsbItems.Items, _optionsSyncUsbButton, _utilitySyncUsbItem)

            ' Bookmark context menu, browser filter menu and status bar.
            For Each item As ToolStripMenuItem In {_favoritePageChangesMenuItem, _favoriteDeleteMenuItem, _favoriteUpdatePageMenuItem, _favoriteOpenMenuItem, _favoriteNewBookmarkMenuItem, _favoriteNewFolderMenuItem, _favoriteRenameMenuItem, _favoriteScheduleMenuItem, _favoriteAddNotesMenuItem, _favoritePropertiesMenuItem, _closeMenuItem}
                AddHandler item.Click, AddressOf OnBookmarkActionClick
            Next
            For Each item As ToolStripMenuItem In {_optionsNotifyChangesMenuItem, _optionsSyncMenuItem, _optionsUpdateMenuItem, _optionsDeadMenuItem, _optionsSecurityRequiredMenuItem, _optionsSoftErrorMenuItem, _optionsMhtMenuItem}
                AddHandler item.Click, AddressOf OnOptionItemClick
            Next
            ' The option items work on the key the menu was opened for.
            AddHandler _favoriteContextMenu.Opening, Sub() _favoriteContextMenu.Tag = GetSelectedKeys().FirstOrDefault()
            For Each item As ToolStripMenuItem In {_syncWithIeMenuItem, _syncWithFirefoxMenuItem, _syncWithChromeMenuItem}
                AddHandler item.Click, AddressOf OnMoveBookmarkClick
            Next
            For Each item As ToolStripMenuItem In {_viewIeMenuItem, _viewFirefoxMenuItem, _viewChromeMenuItem}
                AddHandler item.Click, AddressOf SyncBrowserFilterMenu
            Next
            AddHandler _browserFilterButton.ButtonClick, AddressOf ToggleDropDown
            For Each label As ToolStripStatusLabel In {_bookmarksStatusLabel, _deadLinksStatusLabel, _duplicatesStatusLabel}
                AddHandler label.Click, AddressOf OnStatusLabelClick
            Next
            AddHandler _removeAdSponsorsButton.Click, AddressOf OnUpgradeRequested

            ' Tree, lists, preview, search and the page changes view.
            AddHandler _bookmarksTreeView.MouseUp, AddressOf OnTreeSelection
            AddHandler _bookmarksTreeView.KeyUp, AddressOf OnTreeSelection
            AddHandler _linksDataGridView.SelectionChanged, Sub() If _linksDataGridView.CurrentRow IsNot Nothing Then UpdateCommandState(False, MessageBoxHelper.ToSafeString(_linksDataGridView.CurrentRow.Tag))
            AddHandler _linksDataGridView.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then OpenBookmarks(GetSelectedKeys())
            AddHandler _linksDataGridView.MouseLeave, AddressOf StopTooltipTimer
            AddHandler _searchDataGridView.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then OpenBookmarks(New List(Of String) From {MessageBoxHelper.ToSafeString(_searchDataGridView.Rows(e.RowIndex).Tag)})
            AddHandler _searchComboButton.Click, Sub() ResetAndSearch(_searchComboBox.Text)
            AddHandler _columnsButton.Click, AddressOf OnOptionsClicked
            For Each button As ButtonSpecHeaderGroup In {_previewDefaultButton, _previewHeightButton, _previewWidthButton}
                AddHandler button.Click, AddressOf OnPreviewSizeButtonClick
            Next
            AddHandler _previewPanel.Resize, AddressOf ApplyCheckedButtons
            AddHandler _selectAllButton.Click, Sub() ShownBookmarkList().SelectAll()
            AddHandler _selectDuplicatesButton.Click, AddressOf SelectDuplicates
            For Each button As ToolStripButton In {_filterDeleteButton, _filterAddToButton, _filterReplacedButton, _filterNoChangeButton}
                AddHandler button.Click, AddressOf OnChangesFilterClick
            Next

            ' The page browsers and their tool bars.
            For Each button As ToolStripButton In {_currentWebBackButton, _currentWebForwardButton, _currentWebFitHeightButton, _currentWebFitWidthButton, _currentWebNormalButton, _currentWebPrintButton, _currentWebPrintPreviewButton, _currentWebZoomInButton, _currentWebZoomOutButton, _currentWebBookmarkPreviousButton, _currentWebBookmarkNextButton, _currentWebFindButton,
                                                   _previousWebFitHeightButton, _previousWebFitWidthButton, _previousWebNormalButton, _previousWebPrintButton, _previousWebPrintPreviewButton, _previousWebZoomInButton, _previousWebZoomOutButton}
                AddHandler button.Click, AddressOf OnToolbarClick
            Next
            AddHandler _currentWebBrowser.CanGoBackChanged, AddressOf OnBackEnabledUpdate
            AddHandler _currentWebBrowser.CanGoForwardChanged, AddressOf OnForwardEnabledUpdate
            AddHandler _currentWebBrowser.DocumentCompleted, AddressOf OnPageDocumentCompleted
            AddHandler _currentWebBrowser.NewWindow, AddressOf OnFirstCancelClosing
            AddHandler _previousWebBrowser.DocumentCompleted, AddressOf OnRefreshDocumentCompleted
            AddHandler _previousWebBrowser.NewWindow, AddressOf OnSecondCancelClosing
            AddHandler _mainWebBrowser.Navigated, AddressOf OnDocumentNavigated
            AddHandler _mainWebBrowser.Navigating, AddressOf OnNavigating

            ' Docking, tray icon, drives, printing, watchers, timers and workers.
            AddHandler _dockingManager.PageDockedRequest, AddressOf CheckDockedWindowItem
            AddHandler _dockingManager.PageAutoHiddenRequest, AddressOf UncheckDockedWindowItem
            AddHandler _trayNotifyIcon.DoubleClick, Sub() ShowFromTray()
            AddHandler _trayNotifyIcon.BalloonTipClicked, Sub() ShowFromTray()
            AddHandler _trayNotifyIcon.MouseClick, AddressOf OnTrayIconClick
            AddHandler _trayNotifyIcon.MouseMove, Sub()
                                                      _hoverAnchor = Cursor.Position
                                                      _toolTipNotifyTimer.Start()
                                                  End Sub
            If _driveDetector IsNot Nothing Then
                AddHandler _driveDetector.DeviceArrived, AddressOf OnDriveInserted
                AddHandler _driveDetector.DeviceRemoved, AddressOf OnDriveRemoved
                AddHandler _driveDetector.QueryRemove, AddressOf OnDriveQueryRemove
            End If
            AddHandler _printDocument.PrintPage, AddressOf Printer_PrintPage
            AddHandler _shortCutsWatcher.Created, AddressOf HandleFileSystemChange
            AddHandler _shortCutsWatcher.Changed, AddressOf HandleFileSystemChange
            AddHandler _shortCutsWatcher.Deleted, AddressOf HandleFileSystemChange
            AddHandler _shortCutsWatcher.Renamed, AddressOf HandleFileRenamed
            ' Mono does not hand a timer's exception to Application.ThreadException, as Windows does, and
            ' ends the program: the tick's goes there, and the commands LoadThumbnails held come back.
            AddHandler _scheduleUpdateTimer.Tick, Sub(s, e)
                                                      Try
                                                          OnScheduleTick(s, e)
                                                      Catch ex As Exception
                                                          Application.OnThreadException(ex)
                                                          If Not _updateAllBookmarksWorker.IsBusy Then OnUpdatePagesCompleted(_updateAllBookmarksWorker, New RunWorkerCompletedEventArgs(Nothing, Nothing, False))
                                                      End Try
                                                  End Sub
            AddHandler _toolTipTimer.Tick, AddressOf PositionAndShowTooltip
            AddHandler _toolTipNotifyTimer.Tick, AddressOf ShowStatusBalloon
            JoinFade(_notifyFadeInTimer, _notifyFadeOutTimer, Function() _activePopup)
            JoinFade(_popupMenuFadeInTimer, _popupMenuFadeOutTimer, Function() _menuPopup)
            JoinFade(_toolTipFadeInTimer, _toolTipFadeOutTimer, Function() _contextPopup)
            AddHandler _browserStopTimer.Tick, Sub()
                                                   _browserStopTimer.Stop()
                                                   _currentWebBrowser.Stop()
                                                   _previousWebBrowser.Stop()
                                               End Sub
            AddHandler _usbSyncWorker.DoWork, AddressOf OnExportDoWork
            AddHandler _usbSyncWorker.ProgressChanged, AddressOf OnExportProgressChanged
            AddHandler _usbSyncWorker.RunWorkerCompleted, AddressOf OnExportCompleted
            For Each worker As BackgroundWorker In {_updateAllBookmarksWorker, _updateBookmarkWorker}
                AddHandler worker.DoWork, AddressOf OnUpdatePagesDoWork
                AddHandler worker.ProgressChanged, AddressOf OnUpdatePagesProgress
                AddHandler worker.RunWorkerCompleted, AddressOf OnUpdatePagesCompleted
            Next
            AddHandler _notificationWorker.DoWork, AddressOf OnNotificationDoWork
            AddHandler _notificationWorker.ProgressChanged, AddressOf OnNotificationProgress
            AddHandler _backupWorker.DoWork, AddressOf OnBackupDoWork
            AddHandler _backupWorker.RunWorkerCompleted, AddressOf OnBackupCompleted
            AddHandler _syncServicesWorker.DoWork, AddressOf OnServicesDoWork
            AddHandler _syncServicesWorker.RunWorkerCompleted, AddressOf OnServicesCompleted
            AddHandler _remoteSyncWorker.DoWork, AddressOf OnRemoteSyncDoWork
            AddHandler _remoteSyncWorker.RunWorkerCompleted, AddressOf OnRemoteSyncCompleted
            For Each worker As BackgroundWorker In {_usbSyncWorker, _updateAllBookmarksWorker, _updateBookmarkWorker}
                worker.WorkerReportsProgress = True
                worker.WorkerSupportsCancellation = True
            Next
        End Sub

        ''' <summary>
        ''' The parts InitializeMainWindow makes: the tray popup, the tooltip, the notification
        ''' panel and the tray's bookmark menu.
        ''' </summary>
        Private Sub JoinStartedParts()
            If _menuPopup Is Nothing Then Exit Sub
            AddHandler _menuPopup.PopupRequest, AddressOf HandleMenuAction
            AddHandler _menuPopup.Deactivate, AddressOf HideMenuPopup
            ' The popup's settings show the current browser filter, theme, thumbnail size and sort each time they open.
            AddHandler _menuPopup.MenuControl.SettingsMenu().Opening, Sub()
                                                                          _menuPopup.MenuControl.SetBrowserFilter(SettingsAccessor.GetSettings().Option_Browser_Filter)
                                                                          _menuPopup.MenuControl.SetThemeIndex(_themeRibbonGroupGallery.SelectedIndex)
                                                                          _menuPopup.MenuControl.SetThumbnailSizeIndex(SettingsAccessor.GetSettings().Option_Thumbnail_View)
                                                                          _menuPopup.MenuControl.SetSortByIndex(SettingsAccessor.GetSettings().Option_Folder_View)
                                                                      End Sub
            AddHandler _contextPopup.Closed, AddressOf OnPopupClosed
            AddHandler _activePopup.Closed, AddressOf OnPopupClosed
            AddHandler _activePopup.Closed, Sub() _notificationClosed.Set()
            AddHandler _notificationPanel.NoThanks, AddressOf ShowBookmarks
            AddHandler _notificationPanel.ShowChanges, AddressOf AddListItem
            AddHandler _notificationPanel.OnSizeChange, Sub(size, index)
                                                     _currentPageIndex = index
                                                     SettingsAccessor.GetSettings().Option_NotifyWindow_Size = size
                                                 End Sub
            AddHandler _notificationPanel.Relocate, AddressOf SetAnchorPoint
            AddHandler _notificationPanel.OnChange, AddressOf OnUpgradeRequested
            AddHandler _notificationPanel.NotificationShowEnds, AddressOf OnSubPopupClosed
            AddHandler _bookmarkMenu.Opened, AddressOf OnTrayPopupOpened
            AddHandler _bookmarkMenu.Closed, AddressOf RestartPopupTimers
            _trayNotifyIcon.ContextMenuStrip = _bookmarkMenu
        End Sub

        ''' <summary>
        ''' A left click on the tray icon fades the tray popup in beside the pointer.
        ''' </summary>
        Private Sub OnTrayIconClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse _menuPopup Is Nothing Then Exit Sub
            Dim area As Rectangle = Screen.GetWorkingArea(Cursor.Position)
            _menuPopup.Location = New Point(Math.Max(area.Left, Math.Min(Cursor.Position.X, area.Right - _menuPopup.Width)), Math.Max(area.Top, Math.Min(Cursor.Position.Y, area.Bottom - _menuPopup.Height)))
            _popupMenuFadeInTimer.Start()
        End Sub

        ''' <summary>
        ''' The selected folder's bookmarks go to the list and the thumbnails (a selected bookmark's
        ''' row becomes the list's current row), and the commands follow the selection.
        ''' </summary>
        Private Sub OnTreeSelection(ByVal sender As Object, ByVal e As EventArgs)
            If _bookmarksTreeView.SelectedNode Is Nothing Then Exit Sub
            Dim key As String = _bookmarksTreeView.SelectedNode.Key
            LoadFolder(key)
            For Each row As DataGridViewRow In _linksDataGridView.Rows
                If MessageBoxHelper.ToSafeString(row.Tag) = key Then _linksDataGridView.CurrentCell = row.Cells(_selectedColumn.Index)
            Next
            UpdateCommandState(False, key)
        End Sub

        ''' <summary>
        ''' Each tick of a fade timer moves the window's opacity a step; fading in shows a hidden
        ''' form first, fading out hides the window at the end. A fade in gives way to a running
        ''' fade out.
        ''' </summary>
        Private Sub JoinFade(ByVal fadeIn As Timer, ByVal fadeOut As Timer, ByVal window As Func(Of Object))
            AddHandler fadeIn.Tick, Sub() If fadeOut.Enabled Then fadeIn.Stop() Else FadeStep(fadeIn, window(), True)
            AddHandler fadeOut.Tick, Sub() FadeStep(fadeOut, window(), False)
        End Sub

        Private Shared Sub FadeStep(ByVal timer As Timer, ByVal window As Object, ByVal fadeIn As Boolean)
            If window Is Nothing OrElse (Not fadeIn AndAlso Not window.Visible) Then timer.Stop() : Exit Sub
            If fadeIn AndAlso TypeOf window Is Form AndAlso Not window.Visible Then
                window.Opacity = 0.0
                window.Show()
            End If
            window.Opacity = Math.Max(0.0, Math.Min(1.0, window.Opacity + If(fadeIn, 0.2, -0.2)))
            If window.Opacity = If(fadeIn, 1.0, 0.0) Then
                timer.Stop()
                If Not fadeIn Then
                    window.Hide()
                    window.Opacity = 1.0
                End If
            End If
        End Sub

        ''' <summary>
        ''' Starts a worker unless it runs already; its commands rest until it has finished.
        ''' </summary>
        Private Shared Sub StartWorker(ByVal worker As BackgroundWorker, ByVal argument As Object, ByVal ParamArray commands() As Object)
            If worker.IsBusy Then Exit Sub
            For Each command As Object In commands
                command.Enabled = False
            Next
            worker.RunWorkerAsync(argument)
        End Sub

#Region " Page updates "

        ''' <summary>
        ''' Reads the page of each bookmark given (a scan of all skips those marked not to update);
        ''' a page that cannot be read comes back as Nothing. The rows are changed on the form's
        ''' thread, in OnUpdatePagesProgress.
        ''' </summary>
        Private Sub OnUpdatePagesDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim rows As List(Of peek_bookmarksRow) = CType(e.Argument, List(Of peek_bookmarksRow))
            For i As Integer = 0 To rows.Count - 1
                If worker.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If
                If rows(i).IsurlNull() OrElse (worker Is _updateAllBookmarksWorker AndAlso rows(i).do_not_update) Then Continue For
                Dim text As String = Nothing
                Try
                    Using client As New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}
                        text = client.DownloadString(rows(i).url)
                    End Using
                Catch ex As Exception
                    MessageBoxHelper.ErrorLogDebug(rows(i).url, ex.Message, False)
                End Try
                worker.ReportProgress(CInt((i + 1) * 100 / rows.Count), New Object() {rows(i), text})
            Next
        End Sub

        ''' <summary>
        ''' Keeps what a page read gave: a dead page, or a new text in the bookmark's history (newest
        ''' first) with the share of its lines that are new; then the bookmark's views are redrawn.
        ''' </summary>
        Private Sub OnUpdatePagesProgress(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
            _updatesProgressBar.Value = Math.Min(100, e.ProgressPercentage)
            Dim bookmark As peek_bookmarksRow = CType(e.UserState(0), peek_bookmarksRow)
            Dim text As String = CStr(e.UserState(1))
            _pageUpdateStatusLabel.Text = bookmark.bookmark_name
            bookmark.page_is_dead = text Is Nothing
            If text IsNot Nothing Then
                Dim history() As peek_update_historyRow = bookmark.Getpeek_update_historyRows()
                Dim previous As String = If(history.Length = 0 OrElse history(0).Isbookmark_textNull(), Nothing, history(0).bookmark_text)
                If Not String.Equals(previous, text) Then
                    If previous IsNot Nothing Then
                        Dim before As New HashSet(Of String)(previous.Split(ControlChars.Lf))
                        Dim lines() As String = text.Split(ControlChars.Lf)
                        bookmark.html_changed_percent = lines.Count(Function(line) Not before.Contains(line)) * 100.0 / lines.Length
                        bookmark.is_updated = True
                        If Not bookmark.do_not_notify Then NotifyChange(bookmark)
                    End If
                    Dim entry As peek_update_historyRow = BookmarkDB.ds.peek_update_history.Newpeek_update_historyRow()
                    entry.bookmark_id = bookmark.bookmark_id
                    entry.update_date = Now
                    entry.bookmark_text = text
                    KeepPage(bookmark, entry, text)
                    BookmarkDB.ds.peek_update_history.Rows.InsertAt(entry, 0)
                End If
            End If
            bookmark.date_last_updated = Now
            UpdateBookmarkEntry(bookmark)
            ShowGridInfo(bookmark.Key)
        End Sub

        ''' <summary>
        ''' Keeps a new page text as the page browsers, the thumbnails and offline reading use it: the
        ''' web archive at MHTLMFilename (the one it replaces at MHTLMFilename(True)), written as 005
        ''' writes one, and the page's image at HTMLImagePage, drawn by the browser; the history entry
        ''' holds both and the image's thumbnail.
        ''' </summary>
        Private Sub KeepPage(ByVal bookmark As peek_bookmarksRow, ByVal entry As peek_update_historyRow, ByVal text As String)
            Const boundary As String = "----=_NextPart_000_0000_PeekABoo"
            Dim archive As String = bookmark.MHTLMFilename(False)
            Dim picture As String = bookmark.HTMLImagePage(False)
            bookmark.mhtlm_capture_started = True
            Directory.CreateDirectory(Path.GetDirectoryName(archive))
            If File.Exists(archive) Then File.Copy(archive, bookmark.MHTLMFilename(True), True)
            File.WriteAllText(archive, String.Format("From: <Saved by Peek-A-Boo>{0}Subject: {1}{0}Date: {2:r}{0}MIME-Version: 1.0{0}Content-Type: multipart/related;{0}{3}type=""text/html"";{0}{3}boundary=""{4}""{0}{0}This is a multi-part message in MIME format.{0}{0}--{4}{0}Content-Type: text/html; charset=""utf-8""{0}Content-Transfer-Encoding: base64{0}Content-Location: {1}{0}{0}{5}{0}{0}--{4}--{0}",
                                                     vbCrLf, bookmark.url, DateTime.UtcNow, vbTab, boundary, Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(text), Base64FormattingOptions.InsertLineBreaks)), System.Text.Encoding.ASCII)
            ' A page browser that shows this bookmark loads the new archive when it is shown again.
            If MessageBoxHelper.ToText(_currentWebBrowser.Tag) = bookmark.Key Then _currentWebBrowser.Tag = Nothing
            ' Written through memory: the file functions map the path's backslashes under Mono, GDI+ does not.
            Using browser As New SolroRa.WebBrowserEx.Controls.ExtendedWebBrowser With {.Size = New Size(1024, 768)}, page As New Bitmap(1024, 768), kept As New MemoryStream()
                browser.DocumentText = text
                browser.DrawToBitmap(page, New Rectangle(Point.Empty, page.Size))
                page.Save(kept, Drawing.Imaging.ImageFormat.Jpeg)
                entry.image_file = kept.ToArray()
            End Using
            File.WriteAllBytes(picture, entry.image_file)
            Using thumbnail As Image = bookmark.GetHTMLImage(240, 180, Nothing, True), kept As New MemoryStream()
                thumbnail.Save(kept, Drawing.Imaging.ImageFormat.Jpeg)
                entry.image_thumbnail_file = kept.ToArray()
            End Using
            entry.mht_file = File.ReadAllBytes(archive)
        End Sub

        ''' <summary>
        ''' Gives back the commands that LoadThumbnails or QueueBookmarkLoad held while the pages
        ''' were read.
        ''' </summary>
        Private Sub OnUpdatePagesCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
            If e.Error IsNot Nothing Then MessageBoxHelper.LogEntry(e.Error)
            If sender Is _updateBookmarkWorker Then
                _busyLoadingCircle.LoadingCircleControl.Active = False
                _busyLoadingCircle.Visible = False
                _favoriteWorkOfflineButton.Enabled = True
                _favoriteUpdatePageButton.Enabled = Not _isLocked
                _favoriteUpdatePageMenuItem.Enabled = Not _isLocked
            Else
                _favoriteStartButton.Enabled = Not _isLocked
                _optionsStartButton.Enabled = Not _isLocked
                _favoriteStopButton.Enabled = False
                _optionsStopButton.Enabled = False
                _menuPopup.MenuControl.SetPreviewUpdateEnabled(Not _isLocked)
                _menuPopup.MenuControl.SetPreviewStopEnabled(False)
            End If
            _optionsToolsReindexButton.Enabled = Not _isLocked
            _updatesProgressBar.Visible = _updateAllBookmarksWorker.IsBusy OrElse _updateBookmarkWorker.IsBusy
            RefreshAfterChange()
        End Sub

#End Region

#Region " Duplicates and dead links "

        Private _duplicatesDataGridView, _deadDataGridView As KryptonDataGridView

        ''' <summary>
        ''' Lists on the Duplicates page the bookmarks whose address another one has (by address),
        ''' and on the Dead Links page those whose page was found dead, as the status bar counts them.
        ''' </summary>
        Private Sub ListCountedBookmarks()
            Dim bookmarks() As peek_bookmarksRow = CType(BookmarkDB.ds.peek_bookmarks.Select(), peek_bookmarksRow())
            Dim duplicates = From b In bookmarks Where Not b.IsurlNull Group By address = b.url.ToLower Into copies = Group Where copies.Count > 1 Order By address From copy In copies Select copy
            For Each pair As KeyValuePair(Of DataGridView, IEnumerable(Of peek_bookmarksRow)) In New Dictionary(Of DataGridView, IEnumerable(Of peek_bookmarksRow)) From {{_duplicatesDataGridView, duplicates}, {_deadDataGridView, bookmarks.Where(Function(b) b.page_is_dead)}}
                pair.Key.Rows.Clear()
                For Each bookmark As peek_bookmarksRow In pair.Value
                    pair.Key.Rows(pair.Key.Rows.Add(bookmark.bookmark_name, bookmark.url)).Tag = bookmark.Key
                Next
            Next
        End Sub

        ''' <summary>
        ''' The list in front: the Duplicates or Dead Links page's, otherwise the bookmark list.
        ''' </summary>
        Private Function ShownBookmarkList() As DataGridView
            If _mainNavigator.SelectedPage Is _duplicatesPage Then Return _duplicatesDataGridView
            If _mainNavigator.SelectedPage Is _deadPage Then Return _deadDataGridView
            Return _linksDataGridView
        End Function

        ''' <summary>
        ''' Selects in the list in front the bookmarks that the Duplicates page lists.
        ''' </summary>
        Private Sub SelectDuplicates(ByVal sender As Object, ByVal e As EventArgs)
            Dim duplicates As New HashSet(Of String)(_duplicatesDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(row) MessageBoxHelper.ToSafeString(row.Tag)))
            For Each row As DataGridViewRow In ShownBookmarkList().Rows
                row.Selected = duplicates.Contains(MessageBoxHelper.ToSafeString(row.Tag))
            Next
        End Sub

#End Region

#Region " Change notification "

        Private ReadOnly _changedPages As New Concurrent.ConcurrentQueue(Of String)
        Private ReadOnly _notificationClosed As New Threading.AutoResetEvent(False)

        ''' <summary>
        ''' A change that a check found is shown in the notification popup when the update
        ''' notification is chosen (Option_Update_Notification 1: the notify item of the update
        ''' options, which holds that setting while the window runs).
        ''' </summary>
        Private Sub NotifyChange(ByVal bookmark As peek_bookmarksRow)
            If Not _updateNotifyRadioButton.Checked Then Exit Sub
            _changedPages.Enqueue(bookmark.Key)
            If Not _notificationWorker.IsBusy Then _notificationWorker.RunWorkerAsync()
        End Sub

        ''' <summary>
        ''' Hands the changed bookmarks one at a time to the popup: the next waits until the popup
        ''' has closed (its Close button, its display time or a View button).
        ''' </summary>
        Private Sub OnNotificationDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim key As String = Nothing
            While Not worker.CancellationPending AndAlso _changedPages.TryDequeue(key)
                _notificationClosed.Reset()
                worker.ReportProgress(0, key)
                While Not worker.CancellationPending AndAlso Not _notificationClosed.WaitOne(250)
                End While
            End While
            e.Cancel = worker.CancellationPending
        End Sub

        ''' <summary>
        ''' Fades the popup in with the changed bookmark, at the size, slider value and place that
        ''' Option_NotifyWindow_* keep (the lower right of the screen while it has no place).
        ''' </summary>
        Private Sub OnNotificationProgress(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
            Dim bookmark As peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(CStr(e.UserState))
            If bookmark Is Nothing Then
                _notificationClosed.Set()
                Exit Sub
            End If
            _activePopup.AutoClose = False
            _activePopup.FocusOnOpen = False
            _activePopup.Size = SettingsAccessor.GetSettings().Option_NotifyWindow_Size
            _notificationPanel.SetPageSize(_activePopup.Size)
            _notificationPanel.SetNotifyValue(_currentPageIndex)
            _notificationPanel.LoadBookmark(bookmark.Key, bookmark.bookmark_name)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Dim place As Point = If(_anchorPoint.IsEmpty, New Point(area.Right - _activePopup.Width - 50, area.Bottom - _activePopup.Height - 50), _anchorPoint)
            ' The fade out of the popup before must not take this one.
            _notifyFadeOutTimer.Stop()
            _activePopup.Opacity = 0.0
            _activePopup.Show(place)
            _notifyFadeInTimer.Start()
        End Sub

#End Region

#Region " Backup, community services and account "

        ''' <summary>
        ''' Copies the database to the backup file that the options dialog restores from, with the
        ''' page images and web archives beside it as the backup options ask.
        ''' </summary>
        Private Sub OnBackupDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            Dim target As String = Path.GetFullPath(String.Format(ResourceStrings.DecodeString(118729908), SettingsAccessor.GetSettings().BackUp_Location))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(SolroRa.PeekABoo.Data.DAL.BookMarkDB.DBFileName, target, True)
            For Each bookmark As peek_bookmarksRow In BookmarkDB.ds.peek_bookmarks.ToList()
                For Each kept As String In {If(SettingsAccessor.GetSettings().Backup_PreviewImages, bookmark.HTMLImagePage(False), Nothing), If(SettingsAccessor.GetSettings().Backup_WebArchives, bookmark.MHTLMFilename(False), Nothing)}
                    If kept IsNot Nothing AndAlso File.Exists(kept) Then File.Copy(kept, Path.Combine(Path.GetDirectoryName(target), Path.GetFileName(kept)), True)
                Next
            Next
        End Sub

        Private Sub OnBackupCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
            If e.Error IsNot Nothing Then MessageBoxHelper.ShowMessage(e.Error.Message, LocalizedResources.GetText356(), True)
            _utilityBackupItem.Enabled = True
            _utilityRestoreItem.Enabled = True
        End Sub

        ''' <summary>
        ''' Reads the community's figures from its service.
        ''' </summary>
        Private Sub OnServicesDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            Dim members, sites, favorites, groups As Integer
            _communityProxy.CommunityStatistics(members, sites, favorites, groups)
            e.Result = New Integer() {members, sites, favorites}
        End Sub

        ''' <summary>
        ''' Shows the community's figures and the account's computers again, and gives back the
        ''' commands held while the service was asked.
        ''' </summary>
        Private Sub OnServicesCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
            _usbBusyLoadingCircle.Visible = False
            _syncBookmarksStatusLabel.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.SocialSync16
            _communityAddButton.Enabled = Not _isLocked
            _utilitySyncLibraryItem.Enabled = Not _isLocked
            If e.Error IsNot Nothing Then
                MessageBoxHelper.ErrorLogDebug(e.Error.Message, LocalizedResources.GetText356(), False)
                Exit Sub
            End If
            Dim figures() As Integer = CType(e.Result, Integer())
            _communityMembersLabel.TextLine1 = String.Format(LocalizedResources.GetText1173() & ResourceStrings.DecodeString(118714669), figures(0))
            _communitySitesLabel.TextLine1 = String.Format(LocalizedResources.GetText1174() & ResourceStrings.DecodeString(118714669), figures(1))
            _communityTotalLabel.TextLine1 = String.Format(LocalizedResources.GetText1166() & ResourceStrings.DecodeString(118714669), figures(2))
            If SettingsAccessor.GetSettings().Community_UserName.Length > 0 Then _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.AccountID)), _accountFilter)
        End Sub

        ''' <summary>
        ''' Sends this computer's bookmarks that may be synced to the account, each as the XML of a
        ''' one-row table, drops the account's older entries of this computer and files its summary.
        ''' </summary>
        Private Sub OnRemoteSyncDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            Dim accountId As Integer = CInt(GetCommunityValue(Defaults.AccountType.AccountID))
            Dim computerName As String = AppServices.GetComputer().Name
            Dim stamp As Date = Now
            Dim sent As Integer
            For Each bookmark As peek_bookmarksRow In BookmarkDB.ds.peek_bookmarks.Select("do_not_sync = False AND bookmark_type <= 2")
                Dim table As New peek_bookmarksDataTable()
                Dim copy As peek_bookmarksRow = table.Newpeek_bookmarksRow()
                copy.ItemArray = bookmark.ItemArray
                copy.computer_name = computerName
                copy.web_site_icon = New Byte() {}
                table.Rows.Add(copy)
                table.AcceptChanges()
                Using writer As New StringWriter()
                    table.WriteXml(writer, XmlWriteMode.IgnoreSchema)
                    _communityProxy.AccountAddFavortie(computerName, bookmark.UrlPathFileName, Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(writer.ToString())), accountId, stamp)
                End Using
                sent += 1
            Next
            _communityProxy.AccountRemoveOld(accountId, computerName, stamp)
            _communityProxy.AccountAddSummary(accountId, computerName, computerName, sent, stamp)
            e.Result = accountId
        End Sub

        Private Sub OnRemoteSyncCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
            SetAccountSyncEnabled(True)
            If e.Error IsNot Nothing Then
                MessageBoxHelper.ShowMessage(e.Error.Message, LocalizedResources.GetText356(), True)
            Else
                _communityProxy.AccountSummaryListAsync(CInt(e.Result), _accountFilter)
            End If
        End Sub

#End Region

    End Class

End Namespace
