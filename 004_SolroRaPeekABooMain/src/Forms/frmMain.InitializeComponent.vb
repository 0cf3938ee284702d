Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls
Imports SolroRa.Controls.DataViewColumns
Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.WebBrowserEx.Controls
Imports AppResources = SolroRa.PeekABoo.Main.My.Resources.Resources

Namespace Forms
    Partial Public Class frmMain
        Inherits KryptonForm

        Public Sub New()
            InitializeComponent()
            JoinHandlers()
        End Sub

        ''' <summary>
        ''' Builds the main window: the ribbon (tabs, groups, buttons, quick access buttons, the
        ''' application menu and the buttons' menus), the folder tree on the left, the bookmark
        ''' details at the bottom, and in the middle the navigator whose first page holds the list,
        ''' thumbnail, browser and preview views; the status strip, the bookmark menus, the tray
        ''' icon, timers, workers and file watchers. Images and most tool tips come from
        ''' SetRibbonImages, and the view state from the saved options.
        ''' </summary>
        Private Sub InitializeComponent()
            _components = New System.ComponentModel.Container()
            _kryptonManager = New KryptonManager(_components)
            _office2003Palette = New KryptonPalette()
            _superToolTip = New SolroRa.ControlsV.SuperToolTip()
            _components.Add(_superToolTip)

            ' Timers, workers, watchers and the tray icon
            _scheduleUpdateTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 60000}
            _browserStopTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30000}
            _toolTipTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 750}
            _toolTipNotifyTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 500}
            _toolTipFadeInTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _toolTipFadeOutTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _popupMenuFadeInTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _popupMenuFadeOutTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _notifyFadeInTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _notifyFadeOutTimer = New System.Windows.Forms.Timer(_components) With {.Interval = 30}
            _searchWorker = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True}
            _notificationWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            _updateAllBookmarksWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            _updateBookmarkWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            _usbSyncWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            _syncServicesWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}
            _remoteSyncWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}
            _backupWorker = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}
            _shortCutsWatcher = New IO.FileSystemWatcher()
            _imageFilesWatcher = New IO.FileSystemWatcher With {.Filter = "*.jpg"}
            _mhtmlFilesWatcher = New IO.FileSystemWatcher With {.Filter = "*.mht"}
            _trayNotifyIcon = New NotifyIcon()
            _components.Add(_trayNotifyIcon)
            _printDocument = New System.Drawing.Printing.PrintDocument()
            _printDialog = New PrintDialog()
            _driveDetector = New SolroRa.Controls.DriveDetection.DriveDetector(Me)
            _keyboardHook = New SolroRa.ControlsV.Hook.LLKeyboardHook()
            _mouseHook = New SolroRa.ControlsV.LLMouseHook()
            CarouselView = New Carousel()

            ' The theme gallery's pictures, in the order OnPaletteModeChanged reads its index
            _themesImageList = New ImageList(_components) With {.ImageSize = New Size(32, 32), .ColorDepth = ColorDepth.Depth32Bit}
            _themesImageList.Images.Add("Office 2010 Blue", AppResources.App_Theme_Blue_2010)
            _themesImageList.Images.Add("Office 2010 Silver", AppResources.App_Theme_Silver_2010)
            _themesImageList.Images.Add("Office 2010 Black", AppResources.App_Theme_Black_2010)
            _themesImageList.Images.Add("Office 2007 Blue", AppResources.App_Theme_Blue_2007)
            _themesImageList.Images.Add("Office 2007 Silver", AppResources.App_Theme_Silver_2007)
            _themesImageList.Images.Add("Office 2007 Black", AppResources.App_Theme_Black_2007)
            _themesImageList.Images.Add("Sparkle Blue", AppResources.App_Theme_Sparkle_Blue)
            _themesImageList.Images.Add("Sparkle Orange", AppResources.App_Theme_Sparkle_Orange)
            _themesImageList.Images.Add("Sparkle Purple", AppResources.App_Theme_Sparkle_Purple)
            _themesImageList.Images.Add("Office 2003", AppResources.App_Theme_Office2003)
            _themesImageList.Images.Add("System", AppResources.App_Theme_Professional)

            InitializeRibbon()
            InitializeMenus()
            InitializeViews()

            ' The form: ribbon on top, status strip at the bottom, the docked windows between
            Me.Controls.Add(_mainPanel)
            Me.Controls.Add(_statusStrip)
            Me.Controls.Add(_mainRibbon)
            Me.Icon = AppResources.App_Folder_Dir_Icon
            Me.Name = "frmMain"
            Me.MinimumSize = New Size(640, 480)
            Me.StartPosition = FormStartPosition.Manual
            Me.AllowButtonSpecToolTips = True
        End Sub

        ''' <summary>Fills a group's triple or lines with its items.</summary>
        Private Shared Function Fill(Of T As KryptonRibbonGroupContainer)(ByVal container As T, ByVal ParamArray items() As KryptonRibbonGroupItem) As T
            container.Items.AddRange(items)
            Return container
        End Function

        ''' <summary>A ribbon group with its caption and containers.</summary>
        Private Shared Function Group(ByVal caption As String, ByVal ParamArray containers() As KryptonRibbonGroupContainer) As KryptonRibbonGroup
            Dim g As New KryptonRibbonGroup With {.TextLine1 = caption}
            g.Items.AddRange(containers)
            Return g
        End Function

        ''' <summary>A ribbon button; Check buttons keep their state, drop-down and split buttons open their menu.</summary>
        Private Shared Function RibbonButton(ByVal line1 As String, Optional ByVal line2 As String = "", Optional ByVal type As GroupButtonType = GroupButtonType.Push, Optional ByVal menu As KryptonContextMenu = Nothing) As KryptonRibbonGroupButton
            Return New KryptonRibbonGroupButton With {.TextLine1 = line1, .TextLine2 = line2, .ButtonType = type, .KryptonContextMenu = menu}
        End Function

        Private Sub InitializeRibbon()
            ' The menus the drop-down and split buttons open
            _pasteMenuBookmarksRadioButton = New KryptonContextMenuRadioButton("Bookmarks") With {.Checked = True}
            _pasteMenuUrlRadioButton = New KryptonContextMenuRadioButton("Web address")
            _pasteMenuImageRadioButton = New KryptonContextMenuRadioButton("Page image")
            _pasteContextMenu = New KryptonContextMenu(_components)
            _pasteContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_pasteMenuBookmarksRadioButton, _pasteMenuUrlRadioButton, _pasteMenuImageRadioButton})
            _printOptionsHeading = New KryptonContextMenuHeading("Print")
            _printOptionStandardRadioButton = New KryptonContextMenuRadioButton("Standard") With {.Checked = True}
            _printOptionDetailRadioButton = New KryptonContextMenuRadioButton("Detailed")
            _printOptionsContextMenu = New KryptonContextMenu(_components)
            _printOptionsContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_printOptionsHeading, _printOptionStandardRadioButton, _printOptionDetailRadioButton})
            _exportOptionsHeading = New KryptonContextMenuHeading("Export")
            _exportOptionHtmlRadioButton = New KryptonContextMenuRadioButton("HTML") With {.Checked = True}
            _exportOptionsContextMenu = New KryptonContextMenu(_components)
            _exportOptionsContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_exportOptionsHeading, _exportOptionHtmlRadioButton})
            _updateOptionsHeading = New KryptonContextMenuHeading("When a page changes")
            _updateNotifyRadioButton = New KryptonContextMenuRadioButton("Notify me") With {.Checked = True}
            _updateSilentRadioButton = New KryptonContextMenuRadioButton("Update silently")
            _updateOptionsContextMenu = New KryptonContextMenu(_components)
            _updateOptionsContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_updateOptionsHeading, _updateNotifyRadioButton, _updateSilentRadioButton})
            _syncUsbDrivesHeading = New KryptonContextMenuHeading("USB drives")
            _syncUsbItems = New KryptonContextMenuItems()
            _syncConfigureHeading = New KryptonContextMenuHeading("Configure")
            _syncEditSocialItem = New KryptonContextMenuItem("Social bookmarking...")
            _syncConfigureItems = New KryptonContextMenuItems(New KryptonContextMenuItemBase() {_syncEditSocialItem})
            _syncAllContextMenu = New KryptonContextMenu(_components)
            _syncAllContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_syncUsbDrivesHeading, _syncUsbItems, _syncConfigureHeading, _syncConfigureItems})
            _syncBookmarksHeading = New KryptonContextMenuHeading("Computers")
            _syncBookmarksItems = New KryptonContextMenuItems()
            _syncRemoteContextMenu = New KryptonContextMenu(_components)
            _syncRemoteContextMenu.Items.AddRange(New KryptonContextMenuItemBase() {_syncBookmarksHeading, _syncBookmarksItems})

            ' Bookmarks tab
            _favoriteOpenButton = RibbonButton("Open")
            _favoriteDeleteButton = RibbonButton("Delete")
            _favoriteRenameButton = RibbonButton("Rename")
            _favoriteNewBookmarkButton = RibbonButton("New", "Bookmark")
            _favoriteNewFolderButton = RibbonButton("New", "Folder")
            _favoriteEditPasteButton = RibbonButton("Paste", "", GroupButtonType.Split, _pasteContextMenu)
            _favoriteEditCutButton = RibbonButton("Cut")
            _favoriteEditCopyButton = RibbonButton("Copy")
            _favoriteUpdatePageButton = RibbonButton("Update", "Page")
            _favoritePageChangesButton = RibbonButton("Page", "Changes")
            _favoriteSyncWithButton = RibbonButton("Move to", "Browser")
            _favoriteScheduleButton = RibbonButton("Schedule")
            _favoriteAddNotesButton = RibbonButton("Notes")
            _favoriteNotificationButton = RibbonButton("Notify", "", GroupButtonType.DropDown, _updateOptionsContextMenu)
            _favoriteUpdateButton = RibbonButton("Update", "Selected")
            _favoriteStartButton = RibbonButton("Start", "Updates")
            _favoriteStopButton = RibbonButton("Stop", "Updates")
            _favoriteEmailButton = RibbonButton("E-mail")
            _favoritePrintButton = RibbonButton("Print")
            _favoriteExportButton = RibbonButton("Export", "", GroupButtonType.Split, _exportOptionsContextMenu)
            _favoritePreviewButton = RibbonButton("Preview")
            _favoritePrintOptionsButton = RibbonButton("Options", "", GroupButtonType.DropDown, _printOptionsContextMenu)
            _favoriteSortByFolderButton = RibbonButton("Folders", "", GroupButtonType.Check)
            _favoriteSortByAtoZButton = RibbonButton("A to Z", "", GroupButtonType.Check)
            _favoriteSortByWebSiteButton = RibbonButton("Web Sites", "", GroupButtonType.Check)
            _favoriteSortByTagsButton = RibbonButton("Tags", "", GroupButtonType.Check)
            _favoriteViewThumbnailButton = RibbonButton("Thumbnails", "", GroupButtonType.Check)
            _favoriteViewDetailsButton = RibbonButton("Details", "", GroupButtonType.Check)
            _favoriteViewCarouselButton = RibbonButton("Carousel", "", GroupButtonType.Check)
            _favoriteWorkOfflineButton = RibbonButton("Work", "Offline", GroupButtonType.Check)
            _favoriteHideButton = RibbonButton("Hide")
            _favoriteHelpButton = RibbonButton("Help")
            _favoriteQuickStartButton = RibbonButton("Quick Start")
            _commandsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteOpenButton, _favoriteDeleteButton, _favoriteRenameButton)
            _bookmarksRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteNewBookmarkButton, _favoriteNewFolderButton)
            _commandsRibbonGroup = Group("Bookmarks", _commandsRibbonGroupTriple, _bookmarksRibbonGroupTriple)
            _editRibbonGroupTriple1 = Fill(New KryptonRibbonGroupTriple, _favoriteEditPasteButton)
            _editRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _favoriteEditCutButton, _favoriteEditCopyButton)
            _clipboardRibbonGroup = Group("Clipboard", _editRibbonGroupTriple1, _editRibbonGroupLines)
            _actionsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteUpdatePageButton, _favoritePageChangesButton, _favoriteSyncWithButton)
            _actionsRibbonGroup = Group("Actions", _actionsRibbonGroupTriple)
            _optionsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteScheduleButton, _favoriteAddNotesButton, _favoriteNotificationButton)
            _optionsRibbonGroup = Group("Options", _optionsRibbonGroupTriple)
            _updateRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteUpdateButton, _favoriteStartButton, _favoriteStopButton)
            _updateRibbonGroup = Group("Update", _updateRibbonGroupTriple)
            _printingRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteEmailButton, _favoritePrintButton, _favoriteExportButton)
            _printingRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _favoritePreviewButton, _favoritePrintOptionsButton)
            _printingRibbonGroup = Group("Print", _printingRibbonGroupTriple, _printingRibbonGroupLines)
            _sortByRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteSortByFolderButton, _favoriteSortByAtoZButton, _favoriteSortByWebSiteButton)
            _sortByRibbonGroupTriple2 = Fill(New KryptonRibbonGroupTriple, _favoriteSortByTagsButton)
            _sortByRibbonGroup = Group("Sort By", _sortByRibbonGroupTriple, _sortByRibbonGroupTriple2)
            _displayRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteViewThumbnailButton, _favoriteViewDetailsButton, _favoriteViewCarouselButton)
            _displayRibbonGroup = Group("Display", _displayRibbonGroupTriple)
            _applicationRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _favoriteWorkOfflineButton, _favoriteHideButton)
            _helpRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _favoriteHelpButton, _favoriteQuickStartButton)
            _applicationRibbonGroup = Group("Application", _applicationRibbonGroupTriple, _helpRibbonGroupLines)
            _bookmarksRibbonTab = New KryptonRibbonTab With {.Text = "Bookmarks"}
            _bookmarksRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_commandsRibbonGroup, _clipboardRibbonGroup, _actionsRibbonGroup, _optionsRibbonGroup, _updateRibbonGroup, _printingRibbonGroup, _sortByRibbonGroup, _displayRibbonGroup, _applicationRibbonGroup})

            ' View tab
            _viewTreeviewPanelButton = RibbonButton("Folders", "Pane", GroupButtonType.Check)
            _viewTreeviewPanelButton.Checked = True
            _viewDetailsPanelButton = RibbonButton("Details", "Pane", GroupButtonType.Check)
            _viewDetailsPanelButton.Checked = True
            _viewResetLayoutButton = RibbonButton("Reset", "Layout")
            _viewFullScreenButton = RibbonButton("Full", "Screen", GroupButtonType.Check)
            _viewViewThumbnailButton = RibbonButton("Thumbnails", "", GroupButtonType.Check)
            _viewViewDetailsButton = RibbonButton("Details", "", GroupButtonType.Check)
            _viewViewCarouselButton = RibbonButton("Carousel", "", GroupButtonType.Check)
            _previewByImageRadioButton = New KryptonRibbonGroupRadioButton With {.TextLine1 = "Page image", .Checked = True}
            _previewByWebArchiveRadioButton = New KryptonRibbonGroupRadioButton With {.TextLine1 = "Web archive"}
            _previewByUrlRadioButton = New KryptonRibbonGroupRadioButton With {.TextLine1 = "Web address"}
            _viewThumbnailHalfButton = RibbonButton("Half", "", GroupButtonType.Check)
            _viewThumbnailThirdButton = RibbonButton("Third", "", GroupButtonType.Check)
            _viewThumbnailQuarterButton = RibbonButton("Quarter", "", GroupButtonType.Check)
            _zoomLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Zoom"}
            _thumbnailZoomBSlider = New SolroRa.ControlsV.KryptonSlider()
            _zoomLevelRibbonGroupCustomControl = New KryptonRibbonGroupCustomControl With {.CustomControl = _thumbnailZoomBSlider}
            _themeRibbonGroupGallery = New KryptonRibbonGroupGallery With {.TextLine1 = "Themes", .ImageList = _themesImageList}
            _office2010GalleryRange = New KryptonGalleryRange With {.Heading = "Office 2010", .ImageIndexStart = 0, .ImageIndexEnd = 2}
            _office2007GalleryRange = New KryptonGalleryRange With {.Heading = "Office 2007", .ImageIndexStart = 3, .ImageIndexEnd = 5}
            _vistaGalleryRange = New KryptonGalleryRange With {.Heading = "Sparkle", .ImageIndexStart = 6, .ImageIndexEnd = 8}
            _otherGalleryRange = New KryptonGalleryRange With {.Heading = "Other", .ImageIndexStart = 9, .ImageIndexEnd = 10}
            _themeRibbonGroupGallery.DropButtonRanges.AddRange(New KryptonGalleryRange() {_office2010GalleryRange, _office2007GalleryRange, _vistaGalleryRange, _otherGalleryRange})
            _viewColumnsButton = RibbonButton("Columns")
            _viewViewRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _viewTreeviewPanelButton, _viewDetailsPanelButton)
            _layoutRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _viewResetLayoutButton, _viewFullScreenButton)
            _viewViewRibbonGroup = Group("Windows", _viewViewRibbonGroupTriple, _layoutRibbonGroupTriple)
            _viewDisplayViewRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _viewViewThumbnailButton, _viewViewDetailsButton, _viewViewCarouselButton)
            _viewDisplayRibbonGroup = Group("Display", _viewDisplayViewRibbonGroupTriple)
            _viewPreviewByRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _previewByImageRadioButton, _previewByWebArchiveRadioButton, _previewByUrlRadioButton)
            _viewPreviewByRibbonGroup = Group("Preview By", _viewPreviewByRibbonGroupLines)
            _viewThumbnailSizeRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _viewThumbnailHalfButton, _viewThumbnailThirdButton, _viewThumbnailQuarterButton)
            _viewPopupRibbonGroup = Group("Popup Size", _viewThumbnailSizeRibbonGroupTriple)
            _viewThumbnailZoomRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _zoomLabel, _zoomLevelRibbonGroupCustomControl)
            _viewThumbnailRibbonGroup = Group("Thumbnails", _viewThumbnailZoomRibbonGroupLines)
            _viewThemeRibbonGroup = Group("Theme", Fill(New KryptonRibbonGroupTriple, _themeRibbonGroupGallery))
            _viewDisplayRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _viewColumnsButton)
            _viewDisplayColumnRibbonGroup = Group("List", _viewDisplayRibbonGroupTriple)
            _viewRibbonTab = New KryptonRibbonTab With {.Text = "View"}
            _viewRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_viewViewRibbonGroup, _viewDisplayRibbonGroup, _viewPreviewByRibbonGroup, _viewPopupRibbonGroup, _viewThumbnailRibbonGroup, _viewThemeRibbonGroup, _viewDisplayColumnRibbonGroup})

            ' Community tab
            _communityJoinButton = RibbonButton("Join")
            _communityLearnMoreButton = RibbonButton("Learn", "More")
            _communityInterestButton = RibbonButton("My", "Groups")
            _communitySyncLibraryButton = RibbonButton("Library")
            _communityAddButton = RibbonButton("Refresh")
            _communityTopWebSitesButton = RibbonButton("Top", "Web Sites")
            _communityUserCreateButton = RibbonButton("Create", "User")
            _communityUserLoginButton = RibbonButton("Log On")
            _communityMembersLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Members"}
            _communitySitesLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Sites"}
            _communityTotalLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Bookmarks"}
            _communityJoinRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _communityJoinButton, _communityLearnMoreButton)
            _communityActionsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _communityInterestButton, _communitySyncLibraryButton, _communityAddButton)
            _communityBookmarksRibbonGroup = Group("Community", _communityJoinRibbonGroupTriple, _communityActionsRibbonGroupTriple)
            _topWebSitesRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _communityTopWebSitesButton)
            _communityTopWebSitesRibbonGroup = Group("Top Sites", _topWebSitesRibbonGroupTriple)
            _communityUserGroupRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _communityUserCreateButton, _communityUserLoginButton)
            _communityUserRibbonGroup = Group("User", _communityUserGroupRibbonGroupTriple)
            _communityRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _communityMembersLabel, _communitySitesLabel, _communityTotalLabel)
            _communityStatsRibbonGroup = Group("Statistics", _communityRibbonGroupLines)
            _communityRibbonTab = New KryptonRibbonTab With {.Text = "Community"}
            _communityRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_communityBookmarksRibbonGroup, _communityTopWebSitesRibbonGroup, _communityUserRibbonGroup, _communityStatsRibbonGroup})

            ' Account tab
            _remoteUserCreateButton = RibbonButton("Create", "User")
            _remoteUserLoginButton = RibbonButton("Log On")
            _remoteDeleteButton = RibbonButton("Delete", "User")
            _remoteSyncAccountButton = RibbonButton("Sync", "Account", GroupButtonType.Split, _syncRemoteContextMenu)
            _remoteAccountSelectButton = RibbonButton("Select", "Computers")
            _favoriteTotalLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Users"}
            _favoriteDateLabel = New KryptonRibbonGroupLabel With {.TextLine1 = "Renewal"}
            _remoteRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _remoteUserCreateButton, _remoteUserLoginButton, _remoteDeleteButton)
            _remoteUserRibbonGroup = Group("User", _remoteRibbonGroupTriple)
            _communitySyncRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _remoteSyncAccountButton, _remoteAccountSelectButton)
            _communityStatsRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _favoriteTotalLabel, _favoriteDateLabel)
            _remoteBookmarksRibbonGroup = Group("Bookmarks", _communitySyncRibbonGroupTriple, _communityStatsRibbonGroupLines)
            _remoteRibbonTab = New KryptonRibbonTab With {.Text = "Account"}
            _remoteRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_remoteUserRibbonGroup, _remoteBookmarksRibbonGroup})

            ' Tools tab
            _showManageButton = RibbonButton("Manage")
            _showDuplicatesButton = RibbonButton("Duplicates")
            _showDeadButton = RibbonButton("Dead Links")
            _showSearchButton = RibbonButton("Search")
            _optionsStartButton = RibbonButton("Start", "Updates")
            _optionsStopButton = RibbonButton("Stop", "Updates")
            _optionsViewLogButton = RibbonButton("View", "Log")
            _optionsSyncUsbButton = RibbonButton("Sync", "USB", GroupButtonType.Split, _syncAllContextMenu)
            _optionsToolsReindexButton = RibbonButton("Reindex")
            _showOptionDialogButton = RibbonButton("Options")
            _ieOptionsButton = RibbonButton("Internet", "Explorer", GroupButtonType.Check)
            _firefoxOptionsButton = RibbonButton("Firefox", "", GroupButtonType.Check)
            _chromeOptionsButton = RibbonButton("Chrome", "", GroupButtonType.Check)
            _optionsShowRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _showManageButton, _showDuplicatesButton, _showDeadButton, _showSearchButton)
            _optionsShowRibbonGroup = Group("Show", _optionsShowRibbonGroupLines)
            _optionsUpdateRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _optionsStartButton, _optionsStopButton)
            _optionsLogRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _optionsViewLogButton)
            _optionsUpdateRibbonGroup = Group("Update", _optionsUpdateRibbonGroupTriple, _optionsLogRibbonGroupTriple)
            _optionsSyncRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _optionsSyncUsbButton)
            _optionsSyncRibbonGroup = Group("Sync", _optionsSyncRibbonGroupTriple)
            _optionsToolsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _optionsToolsReindexButton)
            _optionsDialogsRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _showOptionDialogButton)
            _optionsToolsRibbonGroup = Group("Tools", _optionsToolsRibbonGroupTriple, _optionsDialogsRibbonGroupTriple)
            _browserOptionsTriple = Fill(New KryptonRibbonGroupTriple, _ieOptionsButton, _firefoxOptionsButton, _chromeOptionsButton)
            _browserOptionsGroup = Group("Browsers", _browserOptionsTriple)
            _optionsRibbonTab = New KryptonRibbonTab With {.Text = "Tools"}
            _optionsRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_optionsShowRibbonGroup, _optionsUpdateRibbonGroup, _optionsSyncRibbonGroup, _optionsToolsRibbonGroup, _browserOptionsGroup})

            ' Help tab
            _helpSendFeedbackButton = RibbonButton("Send", "Feedback")
            _helpReportBugButton = RibbonButton("Report", "a Bug")
            _helpCheckUpdatesButton = RibbonButton("Check for", "Updates")
            _helpVisitWebSiteButton = RibbonButton("Web Site")
            _helpAboutButton = RibbonButton("About")
            _helpRegisterButton = RibbonButton("Register")
            _helpRegistrationCodeButton = RibbonButton("Registration", "Code")
            _helpPurchaseButton = RibbonButton("Purchase")
            _helpUpgradeButton = RibbonButton("Upgrade")
            _feedbackEmailRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _helpSendFeedbackButton, _helpReportBugButton)
            _helpFeedbackRibbonGroup = Group("Feedback", _feedbackEmailRibbonGroupTriple)
            _helpHelpRibbonGroupTriple2 = Fill(New KryptonRibbonGroupTriple, _helpCheckUpdatesButton, _helpVisitWebSiteButton)
            _helpHelpRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _helpAboutButton)
            _helpHelpRibbonGroup = Group("Help", _helpHelpRibbonGroupTriple2, _helpHelpRibbonGroupLines)
            _feedbackRegisterRibbonGroupLines = Fill(New KryptonRibbonGroupLines, _helpRegisterButton, _helpRegistrationCodeButton)
            _helpRegisterRibbonGroup = Group("Register", _feedbackRegisterRibbonGroupLines)
            _helpHelpRibbonGroupTriple1 = Fill(New KryptonRibbonGroupTriple, _helpPurchaseButton, _helpUpgradeButton)
            _helpPurchaseRibbonGroup = Group("Purchase", _helpHelpRibbonGroupTriple1)
            _helpRibbonTab = New KryptonRibbonTab With {.Text = "Help"}
            _helpRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_helpFeedbackRibbonGroup, _helpHelpRibbonGroup, _helpRegisterRibbonGroup, _helpPurchaseRibbonGroup})

            ' The developers' test tab stays hidden
            _testSyncDriveButton = RibbonButton("Sync", "Drive")
            _testShowNotifyButton = RibbonButton("Show", "Notify")
            _testErrorsButton = RibbonButton("Errors")
            _testWebServiceDevButton = RibbonButton("Development")
            _testWebServiceProdButton = RibbonButton("Production")
            _testRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _testSyncDriveButton, _testShowNotifyButton, _testErrorsButton)
            _testRibbonGroup = Group("Test", _testRibbonGroupTriple)
            _webServiceRibbonGroupTriple = Fill(New KryptonRibbonGroupTriple, _testWebServiceDevButton, _testWebServiceProdButton)
            _testWebServiceRibbonGroup = Group("Web Service", _webServiceRibbonGroupTriple)
            _testRibbonTab = New KryptonRibbonTab With {.Text = "Test", .Visible = False}
            _testRibbonTab.Groups.AddRange(New KryptonRibbonGroup() {_testRibbonGroup, _testWebServiceRibbonGroup})

            ' Quick access buttons
            _quickAccessFavoriteOpenButton = New KryptonRibbonQATButton With {.Text = "Open"}
            _quickAccessFavoriteNewBookmarkButton = New KryptonRibbonQATButton With {.Text = "New Bookmark"}
            _quickAccessFavoriteNewFolderButton = New KryptonRibbonQATButton With {.Text = "New Folder"}
            _quickAccessFavoriteRenameButton = New KryptonRibbonQATButton With {.Text = "Rename"}
            _quickAccessFavoriteDeleteButton = New KryptonRibbonQATButton With {.Text = "Delete"}
            _quickAccessFavoriteUpdateButton = New KryptonRibbonQATButton With {.Text = "Update"}
            _quickAccessFavoriteChangesButton = New KryptonRibbonQATButton With {.Text = "Page Changes"}
            _quickAccessFavoriteHideButton = New KryptonRibbonQATButton With {.Text = "Hide"}

            ' The application menu: recent lists, save, print, import and export, utilities
            _recentListUpdatedContextMenuItem = New KryptonContextMenuItem("Recently Viewed")
            _recentListChangedContextMenuItem = New KryptonContextMenuItem("Recently Changed")
            _recentListPopularContextMenuItem = New KryptonContextMenuItem("Most Visited")
            _recentListHistoryContextMenuItem = New KryptonContextMenuItem("By Day of Week")
            _recentListContextMenuItems = New KryptonContextMenuItems(New KryptonContextMenuItemBase() {_recentListUpdatedContextMenuItem, _recentListChangedContextMenuItem, _recentListPopularContextMenuItem, _recentListHistoryContextMenuItem})
            _recentListContextMenuItem = New KryptonContextMenuItem("Recent List")
            _recentListContextMenuItem.Items.Add(_recentListContextMenuItems)
            _saveToImageContextMenuItem = New KryptonContextMenuItem("Page Image")
            _saveToMhtmlContextMenuItem = New KryptonContextMenuItem("Web Archive")
            _saveToTextContextMenuItem = New KryptonContextMenuItem("Text")
            _saveToContextMenuItems = New KryptonContextMenuItems(New KryptonContextMenuItemBase() {_saveToImageContextMenuItem, _saveToMhtmlContextMenuItem, _saveToTextContextMenuItem})
            _saveToContextMenuItem = New KryptonContextMenuItem("Save As")
            _saveToContextMenuItem.Items.Add(_saveToContextMenuItems)
            _printToItemContextMenuItem = New KryptonContextMenuItem("Print")
            _printToPreviewContextMenuItem = New KryptonContextMenuItem("Print Preview")
            _printToContextMenuItems = New KryptonContextMenuItems(New KryptonContextMenuItemBase() {_printToItemContextMenuItem, _printToPreviewContextMenuItem})
            _printToContextMenuItem = New KryptonContextMenuItem("Print")
            _printToContextMenuItem.Items.Add(_printToContextMenuItems)
            _importMenuItem = New KryptonContextMenuItem("Import Bookmarks")
            _exportMenuItem = New KryptonContextMenuItem("Export Bookmarks")
            _utilityBackupItem = New KryptonContextMenuItem("Backup")
            _utilityRestoreItem = New KryptonContextMenuItem("Restore")
            _utilitySeparator1 = New KryptonContextMenuSeparator()
            _utilitySyncUsbItem = New KryptonContextMenuItem("Sync USB Drive")
            _utilityReIndexItem = New KryptonContextMenuItem("Reindex")
            _utilitySyncLibraryItem = New KryptonContextMenuItem("Sync Community Library")
            _utilitySyncAccountItem = New KryptonContextMenuItem("Sync Account")
            _utilityViewLogsItem = New KryptonContextMenuItem("View Logs")
            _utilityItems = New KryptonContextMenuItems(New KryptonContextMenuItemBase() {_utilityBackupItem, _utilityRestoreItem, _utilitySeparator1, _utilitySyncUsbItem, _utilityReIndexItem, _utilitySyncLibraryItem, _utilitySyncAccountItem, _utilityViewLogsItem})
            _utilitiesContextMenuItem = New KryptonContextMenuItem("Utilities")
            _utilitiesContextMenuItem.Items.Add(_utilityItems)
            _contextMenuSeparator1 = New KryptonContextMenuSeparator()
            _contextMenuSeparator2 = New KryptonContextMenuSeparator()
            _appMenuOptionsButton = New ButtonSpecAppMenu With {.Text = "Options"}
            _appMenuHideButton = New ButtonSpecAppMenu With {.Text = "Hide"}
            _appMenuExitButton = New ButtonSpecAppMenu With {.Text = "Exit"}

            _mainRibbon = New KryptonRibbon With {.Name = "_mainRibbon"}
            _mainRibbon.RibbonTabs.AddRange(New KryptonRibbonTab() {_bookmarksRibbonTab, _viewRibbonTab, _communityRibbonTab, _remoteRibbonTab, _optionsRibbonTab, _helpRibbonTab, _testRibbonTab})
            _mainRibbon.QATButtons.AddRange(New System.ComponentModel.Component() {_quickAccessFavoriteOpenButton, _quickAccessFavoriteNewBookmarkButton, _quickAccessFavoriteNewFolderButton, _quickAccessFavoriteRenameButton, _quickAccessFavoriteDeleteButton, _quickAccessFavoriteUpdateButton, _quickAccessFavoriteChangesButton, _quickAccessFavoriteHideButton})
            _mainRibbon.RibbonAppButton.AppButtonMenuItems.AddRange(New KryptonContextMenuItemBase() {_recentListContextMenuItem, _saveToContextMenuItem, _printToContextMenuItem, _contextMenuSeparator1, _importMenuItem, _exportMenuItem, _contextMenuSeparator2, _utilitiesContextMenuItem})
            _mainRibbon.RibbonAppButton.AppButtonSpecs.AddRange(New ButtonSpecAppMenu() {_appMenuOptionsButton, _appMenuHideButton, _appMenuExitButton})
        End Sub

        ''' <summary>A menu item with its name, which the option handlers compare.</summary>
        Private Shared Function MenuItem(ByVal name As String, ByVal text As String, Optional ByVal checkOnClick As Boolean = False) As ToolStripMenuItem
            Return New ToolStripMenuItem(text) With {.Name = name, .CheckOnClick = checkOnClick}
        End Function

        Private Sub InitializeMenus()
            ' The bookmark menu of the tree, the list and the thumbnails
            _favoriteOpenMenuItem = MenuItem("_favoriteOpenMenuItem", "Open")
            _favoriteUpdatePageMenuItem = MenuItem("_favoriteUpdatePageMenuItem", "Update Page")
            _favoritePageChangesMenuItem = MenuItem("_favoritePageChangesMenuItem", "Page Changes")
            _separator1 = New ToolStripSeparator()
            _favoriteNewBookmarkMenuItem = MenuItem("_favoriteNewBookmarkMenuItem", "New Bookmark")
            _favoriteNewFolderMenuItem = MenuItem("_favoriteNewFolderMenuItem", "New Folder")
            _favoriteRenameMenuItem = MenuItem("_favoriteRenameMenuItem", "Rename")
            _favoriteDeleteMenuItem = MenuItem("_favoriteDeleteMenuItem", "Delete")
            _separator2 = New ToolStripSeparator()
            _favoriteEditCutMenuItem = MenuItem("_favoriteEditCutMenuItem", "Cut")
            _favoriteEditCopyMenuItem = MenuItem("_favoriteEditCopyMenuItem", "Copy")
            _favoriteEditPasteMenuItem = MenuItem("_favoriteEditPasteMenuItem", "Paste")
            _separator3 = New ToolStripSeparator()
            _favoriteAddNotesMenuItem = MenuItem("_favoriteAddNotesMenuItem", "Notes")
            _favoriteScheduleMenuItem = MenuItem("_favoriteScheduleMenuItem", "Schedule")
            _syncWithIeMenuItem = MenuItem("_syncWithIeMenuItem", "Internet Explorer")
            _syncWithFirefoxMenuItem = MenuItem("_syncWithFirefoxMenuItem", "Firefox")
            _syncWithChromeMenuItem = MenuItem("_syncWithChromeMenuItem", "Chrome")
            _separator12 = New ToolStripSeparator()
            _syncWithAccountItem = MenuItem("_syncWithAccountItem", "Account")
            _syncWithMenuItem = MenuItem("_syncWithMenuItem", "Move To")
            _syncWithMenuItem.DropDownItems.AddRange(New ToolStripItem() {_syncWithIeMenuItem, _syncWithFirefoxMenuItem, _syncWithChromeMenuItem, _separator12, _syncWithAccountItem})
            _sortByFolderRadioButton = New SolroRa.ControlsV.ToolStripRadioButtonMenuItem With {.Text = "Folders"}
            _sortByAtoZRadioButton = New SolroRa.ControlsV.ToolStripRadioButtonMenuItem With {.Text = "A to Z"}
            _sortBySiteNameRadioButton = New SolroRa.ControlsV.ToolStripRadioButtonMenuItem With {.Text = "Web Sites"}
            _sortByTagsRadioButton = New SolroRa.ControlsV.ToolStripRadioButtonMenuItem With {.Text = "Tags"}
            _sortByMenuItem = MenuItem("_sortByMenuItem", "Sort By")
            _sortByMenuItem.DropDownItems.AddRange(New ToolStripItem() {_sortByFolderRadioButton, _sortByAtoZRadioButton, _sortBySiteNameRadioButton, _sortByTagsRadioButton})
            _optionsUpdateMenuItem = MenuItem("_optionsUpdateMenuItem", "Update", True)
            _optionsNotifyChangesMenuItem = MenuItem("_optionsNotifyChangesMenuItem", "Notify Changes", True)
            _optionsSyncMenuItem = MenuItem("_optionsSyncMenuItem", "Synchronize", True)
            _optionsMhtMenuItem = MenuItem("_optionsMhtMenuItem", "Use Web Archive", True)
            _separator8 = New ToolStripSeparator()
            _optionsDeadMenuItem = MenuItem("_optionsDeadMenuItem", "Dead Link", True)
            _optionsSecurityRequiredMenuItem = MenuItem("_optionsSecurityRequiredMenuItem", "Needs a Logon", True)
            _optionsSoftErrorMenuItem = MenuItem("_optionsSoftErrorMenuItem", "Page Error", True)
            _favoriteOptionsMenuItem = MenuItem("_favoriteOptionsMenuItem", "Options")
            _favoriteOptionsMenuItem.DropDownItems.AddRange(New ToolStripItem() {_optionsUpdateMenuItem, _optionsNotifyChangesMenuItem, _optionsSyncMenuItem, _optionsMhtMenuItem, _separator8, _optionsDeadMenuItem, _optionsSecurityRequiredMenuItem, _optionsSoftErrorMenuItem})
            _separator4 = New ToolStripSeparator()
            _favoritePropertiesMenuItem = MenuItem("_favoritePropertiesMenuItem", "Properties")
            _closeMenuItem = MenuItem("_closeMenuItem", "Close")
            _favoriteContextMenu = New ContextMenuStrip(_components) With {.Name = "_favoriteContextMenu"}
            _favoriteContextMenu.Items.AddRange(New ToolStripItem() {_favoriteOpenMenuItem, _favoriteUpdatePageMenuItem, _favoritePageChangesMenuItem, _separator1, _favoriteNewBookmarkMenuItem, _favoriteNewFolderMenuItem, _favoriteRenameMenuItem, _favoriteDeleteMenuItem, _separator2, _favoriteEditCutMenuItem, _favoriteEditCopyMenuItem, _favoriteEditPasteMenuItem, _separator3, _favoriteAddNotesMenuItem, _favoriteScheduleMenuItem, _syncWithMenuItem, _sortByMenuItem, _favoriteOptionsMenuItem, _separator4, _favoritePropertiesMenuItem, _closeMenuItem})

            ' The paste menu of an empty place in the list or the thumbnails
            _editPasteMenuItem = MenuItem("_editPasteMenuItem", "Paste")
            _favoriteEditContextMenu = New ContextMenuStrip(_components) With {.Name = "_favoriteEditContextMenu"}
            _favoriteEditContextMenu.Items.Add(_editPasteMenuItem)

            ' The list's columns: item n shows or hides column n of the list
            _columnsContextMenu = New ContextMenuStrip(_components) With {.Name = "_columnsContextMenu"}
            _columnsSelectMenuItem = MenuItem("_columnsSelectMenuItem", "Select", True)
            _columnsIconMenuItem = MenuItem("_columnsIconMenuItem", LocalizedResources.GetText488(), True)
            _columnsNameMenuItem = MenuItem("_columnsNameMenuItem", LocalizedResources.GetText615(), True)
            _columnsWebSiteNameMenuItem = MenuItem("_columnsWebSiteNameMenuItem", LocalizedResources.GetText1295(), True)
            _columnsUrlMenuItem = MenuItem("_columnsUrlMenuItem", ResourceStrings.DecodeString(118739670), True)
            _columnsContentChangeMenuItem = MenuItem("_columnsContentChangeMenuItem", LocalizedResources.GetText184(), True)
            _columnsVisitedCountMenuItem = MenuItem("_columnsVisitedCountMenuItem", LocalizedResources.GetText1272(), True)
            _columnsLastVisitedMenuItem = MenuItem("_columnsLastVisitedMenuItem", LocalizedResources.GetText539(), True)
            _columnsLastUpdatedMenuItem = MenuItem("_columnsLastUpdatedMenuItem", LocalizedResources.GetText538(), True)
            _columnsCreatedOnMenuItem = MenuItem("_columnsCreatedOnMenuItem", LocalizedResources.GetText197(), True)
            _columnsDirectoryMenuItem = MenuItem("_columnsDirectoryMenuItem", LocalizedResources.GetText239(), True)
            _columnsStarRatingMenuItem = MenuItem("_columnsStarRatingMenuItem", LocalizedResources.GetText1056(), True)
            _columnsUpdatedMenuItem = MenuItem("_columnsUpdatedMenuItem", LocalizedResources.GetText1193(), True)
            _columnsSiteLocationMenuItem = MenuItem("_columnsSiteLocationMenuItem", LocalizedResources.GetText1011(), True)
            _columnsPageIsDeadMenuItem = MenuItem("_columnsPageIsDeadMenuItem", LocalizedResources.GetText705(), True)
            _columnsSecurityRequiredMenuItem = MenuItem("_columnsSecurityRequiredMenuItem", LocalizedResources.GetText710(), True)
            _columnsSoftErrorMenuItem = MenuItem("_columnsSoftErrorMenuItem", LocalizedResources.GetText703(), True)
            _columnsContextMenu.Items.AddRange(New ToolStripItem() {_columnsSelectMenuItem, _columnsIconMenuItem, _columnsNameMenuItem, _columnsWebSiteNameMenuItem, _columnsUrlMenuItem, _columnsContentChangeMenuItem, _columnsVisitedCountMenuItem, _columnsLastVisitedMenuItem, _columnsLastUpdatedMenuItem, _columnsCreatedOnMenuItem, _columnsDirectoryMenuItem, _columnsStarRatingMenuItem, _columnsUpdatedMenuItem, _columnsSiteLocationMenuItem, _columnsPageIsDeadMenuItem, _columnsSecurityRequiredMenuItem, _columnsSoftErrorMenuItem})

            ' The status strip: update progress, the sync state, the network and the counts, the
            ' thumbnails' zoom
            _pageUpdateStatusLabel = New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
            _busyLoadingCircle = New LoadingCircleToolStripMenuItem With {.Visible = False}
            _usbBusyLoadingCircle = New LoadingCircleToolStripMenuItem With {.Visible = False}
            _syncBookmarksStatusLabel = New ToolStripStatusLabel With {.ToolTipText = "USB sync"}
            _networkStatusLabel = New ToolStripStatusLabel()
            _bookmarksStatusLabel = New ToolStripStatusLabel With {.ToolTipText = "Bookmarks", .IsLink = True}
            _duplicatesStatusLabel = New ToolStripStatusLabel With {.ToolTipText = "Duplicates", .IsLink = True}
            _deadLinksStatusLabel = New ToolStripStatusLabel With {.ToolTipText = "Dead links", .IsLink = True}
            _thumbnailZoomSliderBar = New SolroRa.ControlsV.KryptonSliderBar With {.AutoSize = False, .Size = New Size(125, 16)}
            _statusStrip = New StatusStrip With {.Name = "_statusStrip", .ShowItemToolTips = True}
            _statusStrip.Items.AddRange(New ToolStripItem() {_pageUpdateStatusLabel, _busyLoadingCircle, _usbBusyLoadingCircle, _syncBookmarksStatusLabel, _networkStatusLabel, _bookmarksStatusLabel, _duplicatesStatusLabel, _deadLinksStatusLabel, _thumbnailZoomSliderBar})
        End Sub

        ''' <summary>A details label: the caption, then the value as its extra text.</summary>
        Private Shared Function DetailsLabel(ByVal caption As String) As KryptonLabel
            Return New KryptonLabel With {.Text = caption, .Margin = New Padding(2)}
        End Function

        ''' <summary>A table of one column holding the controls one below the other.</summary>
        Private Shared Function Table(ByVal panel As TableLayoutPanel, ByVal ParamArray controls() As Control) As TableLayoutPanel
            panel.ColumnCount = 1
            ' Mono's table layout gives an AutoSize table all the width it is offered (the flow
            ' panel's, growing at each layout), so the table takes its content's size itself.
            AddHandler panel.Layout, Sub() panel.Size = panel.GetPreferredSize(Size.Empty)
            panel.Controls.AddRange(controls)
            Return panel
        End Function

        Private Sub InitializeViews()
            ' The folder tree with its view buttons, and the tags that replace it in the tag view
            _viewByFolderButton = New ToolStripButton("Folders")
            _viewByAtoZButton = New ToolStripButton("A-Z")
            _viewByWebSiteButton = New ToolStripButton("Sites")
            _viewByTagsButton = New ToolStripButton("Tags")
            _viewByMultiSelectButton = New ToolStripButton("Select") With {.CheckOnClick = True}
            _firstToolSeparator = New ToolStripSeparator()
            _viewIeMenuItem = MenuItem("_viewIeMenuItem", "Internet Explorer", True)
            _viewFirefoxMenuItem = MenuItem("_viewFirefoxMenuItem", "Firefox", True)
            _viewChromeMenuItem = MenuItem("_viewChromeMenuItem", "Chrome", True)
            _browserFilterButton = New ToolStripSplitButton("Browsers")
            _browserFilterButton.DropDownItems.AddRange(New ToolStripItem() {_viewIeMenuItem, _viewFirefoxMenuItem, _viewChromeMenuItem})
            _bookmarksTreeToolStrip = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .LayoutStyle = ToolStripLayoutStyle.Flow}
            _bookmarksTreeToolStrip.Items.AddRange(New ToolStripItem() {_viewByFolderButton, _viewByAtoZButton, _viewByWebSiteButton, _viewByTagsButton, _viewByMultiSelectButton, _firstToolSeparator, _browserFilterButton})
            _bookmarksTreeView = New SolroRa.EntrySet.Lists.TreeView With {.Name = "_bookmarksTreeView", .Dock = DockStyle.Fill, .ContextMenuStrip = _favoriteContextMenu}
            _cloudTags = New PageListControl With {.Dock = DockStyle.Fill, .Visible = False}
            _bookmarkTreePanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _bookmarkTreePanel.Controls.AddRange(New Control() {_bookmarksTreeView, _cloudTags, _bookmarksTreeToolStrip})

            ' The bookmark's details: name and address, dates and state, notes, tags and preview
            _nameHeaderLabel = New KryptonLabel With {.Text = "Name", .LabelStyle = LabelStyle.BoldControl}
            _urlHeaderLabel = DetailsLabel("Address:")
            _webSiteHeaderLabel = DetailsLabel("Web site:")
            _folderHeaderLabel = DetailsLabel("Folder:")
            _siteLocationLabel = DetailsLabel("Location:")
            _starPictureBox1 = New PictureBox With {.Size = New Size(16, 16), .Location = New Point(0, 0)}
            _starPictureBox2 = New PictureBox With {.Size = New Size(16, 16), .Location = New Point(18, 0)}
            _starPictureBox3 = New PictureBox With {.Size = New Size(16, 16), .Location = New Point(36, 0)}
            _starPictureBox4 = New PictureBox With {.Size = New Size(16, 16), .Location = New Point(54, 0)}
            _starPictureBox5 = New PictureBox With {.Size = New Size(16, 16), .Location = New Point(72, 0)}
            _starRatingPanel = New Panel With {.Size = New Size(90, 18)}
            _starRatingPanel.Controls.AddRange(New Control() {_starPictureBox1, _starPictureBox2, _starPictureBox3, _starPictureBox4, _starPictureBox5})
            _nameTableLayoutPanel = Table(New TableLayoutPanel, _nameHeaderLabel, _urlHeaderLabel, _webSiteHeaderLabel, _folderHeaderLabel, _siteLocationLabel, _starRatingPanel)
            _savedOnHeaderLabel = DetailsLabel("Saved on:")
            _lastUpdatedHeaderLabel = DetailsLabel("Last updated:")
            _lastVisitedHeaderLabel = DetailsLabel("Last visited:")
            _timesVisitedHeaderLabel = DetailsLabel("Times visited:")
            _statusHeaderLabel = DetailsLabel("Status:")
            _changeStatusLink = New KryptonLinkLabel With {.Text = "Changes", .Margin = New Padding(2)}
            _scheduleLink = New KryptonLinkLabel With {.Text = "Schedule", .Margin = New Padding(2)}
            _updatesProgressBar = New SolroRa.ControlsV.ProgressBarEx With {.Size = New Size(160, 16), .Visible = False}
            _detailsTableLayoutPanel = Table(New TableLayoutPanel, _savedOnHeaderLabel, _lastUpdatedHeaderLabel, _lastVisitedHeaderLabel, _timesVisitedHeaderLabel, _statusHeaderLabel, _changeStatusLink, _scheduleLink, _updatesProgressBar)
            _notesSaveButton = New ButtonSpecAny With {.Text = "Save"}
            _notesUndoButton = New ButtonSpecAny With {.Text = "Undo"}
            _notesGetButton = New ButtonSpecAny With {.Text = "Get"}
            _notesHeader = New KryptonHeader With {.Dock = DockStyle.Top}
            _notesHeader.Values.Heading = "Notes"
            _notesHeader.ButtonSpecs.AddRange(New ButtonSpecAny() {_notesSaveButton, _notesUndoButton, _notesGetButton})
            _notesTextBox = New KryptonTextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
            _notesPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _notesPanel.Controls.AddRange(New Control() {_notesTextBox, _notesHeader})
            _notesPage = New KryptonPage("Notes")
            _notesPage.Controls.Add(_notesPanel)
            _tagsSaveButton = New ButtonSpecAny With {.Text = "Save"}
            _tagsUndoButton = New ButtonSpecAny With {.Text = "Undo"}
            _tagsHeader = New KryptonHeader With {.Dock = DockStyle.Top}
            _tagsHeader.Values.Heading = "Tags"
            _tagsHeader.ButtonSpecs.AddRange(New ButtonSpecAny() {_tagsSaveButton, _tagsUndoButton})
            _tagsTextBox = New KryptonTextBox With {.Multiline = True, .Dock = DockStyle.Fill}
            _tagsPage = New KryptonPage("Tags")
            _tagsPage.Controls.AddRange(New Control() {_tagsTextBox, _tagsHeader})
            _thumbPreviewPictureBox = New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
            _previewPage = New KryptonPage("Preview")
            _previewPage.Controls.Add(_thumbPreviewPictureBox)
            _bookmarkSettingsNavigator = New KryptonNavigator With {.Dock = DockStyle.Fill}
            _bookmarkSettingsNavigator.Pages.AddRange(New KryptonPage() {_notesPage, _tagsPage, _previewPage})
            _notesTableLayoutPanel = New TableLayoutPanel With {.ColumnCount = 1, .Size = New Size(240, 150)}
            _notesTableLayoutPanel.Controls.Add(_bookmarkSettingsNavigator)
            _flowPanel = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
            _flowPanel.Controls.AddRange(New Control() {_nameTableLayoutPanel, _detailsTableLayoutPanel, _notesTableLayoutPanel})
            _bookmarkDetailsPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _bookmarkDetailsPanel.Controls.Add(_flowPanel)

            ' The list of the folder's bookmarks: column n is shown when bit n of the saved column
            ' option is set
            _selectedColumn = New KryptonDataGridViewCheckBoxColumn With {.Name = "selectedColumn", .HeaderText = String.Empty, .Width = 20}
            _pageIconColumn = New DataGridViewImageColumn With {.Name = "pageIconColumn", .HeaderText = LocalizedResources.GetText488(), .Width = 20}
            _pageNameColumn = New DataGridViewTextBoxColumn With {.Name = "pageNameColumn", .HeaderText = LocalizedResources.GetText615(), .Width = 180}
            _pageWebSiteColumn = New DataGridViewTextBoxColumn With {.Name = "pageWebSiteColumn", .HeaderText = LocalizedResources.GetText1295(), .Width = 120}
            _pageUrlColumn = New DataGridViewTextBoxColumn With {.Name = "pageUrlColumn", .HeaderText = ResourceStrings.DecodeString(118739670), .Width = 180}
            _pageContentChangedColumn = New SolroRa.ControlsV.DataGridViewProgressColumn With {.Name = "pageContentChangedColumn", .HeaderText = LocalizedResources.GetText184(), .Width = 80}
            _pageVisitedCountColumn = New DataGridViewTextBoxColumn With {.Name = "pageVisitedCountColumn", .HeaderText = LocalizedResources.GetText1272(), .Width = 120}
            _pageLastVisitedColumn = New DataGridViewTextBoxColumn With {.Name = "pageLastVisitedColumn", .HeaderText = LocalizedResources.GetText539()}
            _pageLastUpdatedColumn = New DataGridViewTextBoxColumn With {.Name = "pageLastUpdatedColumn", .HeaderText = LocalizedResources.GetText538()}
            _pageCreatedOnColumn = New DataGridViewTextBoxColumn With {.Name = "pageCreatedOnColumn", .HeaderText = LocalizedResources.GetText197()}
            _pageDirectoryColumn = New DataGridViewTextBoxColumn With {.Name = "pageDirectoryColumn", .HeaderText = LocalizedResources.GetText239()}
            _pageStarRatingColumn = New RatingColumn With {.Name = "pageStarRatingColumn", .HeaderText = LocalizedResources.GetText1056()}
            _pageIsUpdatedColumn = New DataGridViewTextBoxColumn With {.Name = "pageIsUpdatedColumn", .HeaderText = LocalizedResources.GetText1193()}
            _pageSiteLocationColumn = New DataGridViewTextBoxColumn With {.Name = "pageSiteLocationColumn", .HeaderText = LocalizedResources.GetText1011()}
            _pageIsDeadColumn = New DataGridViewTextBoxColumn With {.Name = "pageIsDeadColumn", .HeaderText = LocalizedResources.GetText705()}
            _pageRequiredSecurityColumn = New DataGridViewTextBoxColumn With {.Name = "pageRequiredSecurityColumn", .HeaderText = LocalizedResources.GetText710()}
            _pageSoftErrorColumn = New DataGridViewTextBoxColumn With {.Name = "pageSoftErrorColumn", .HeaderText = LocalizedResources.GetText703()}
            _pageOrderColumn = New DataGridViewTextBoxColumn With {.Name = "pageOrderColumn", .Visible = False}
            _linksDataGridView = New KryptonDataGridView With {.Name = "_linksDataGridView", .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .ContextMenuStrip = _favoriteContextMenu}
            _linksDataGridView.Columns.AddRange(New DataGridViewColumn() {_selectedColumn, _pageIconColumn, _pageNameColumn, _pageWebSiteColumn, _pageUrlColumn, _pageContentChangedColumn, _pageVisitedCountColumn, _pageLastVisitedColumn, _pageLastUpdatedColumn, _pageCreatedOnColumn, _pageDirectoryColumn, _pageStarRatingColumn, _pageIsUpdatedColumn, _pageSiteLocationColumn, _pageIsDeadColumn, _pageRequiredSecurityColumn, _pageSoftErrorColumn, _pageOrderColumn})
            _gridListPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _gridListPanel.Controls.Add(_linksDataGridView)

            ' The thumbnails (the flow panel must stay the panel's first control)
            _thumbnailFlowPanel = New ThumbnailFlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .ContextMenuStrip = _favoriteEditContextMenu}
            _thumbnailViewerPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _thumbnailViewerPanel.Controls.Add(_thumbnailFlowPanel)

            ' The page now and at its last update side by side, their differences below
            _currentWebBackButton = New ToolStripButton("Back")
            _currentWebForwardButton = New ToolStripButton("Forward")
            _webSeparator5 = New ToolStripSeparator()
            _currentWebBookmarkPreviousButton = New ToolStripButton("Previous")
            _currentWebBookmarkNextButton = New ToolStripButton("Next")
            _webSeparator6 = New ToolStripSeparator()
            _currentWebNormalButton = New ToolStripButton("Normal")
            _currentWebFitHeightButton = New ToolStripButton("Fit Height")
            _currentWebFitWidthButton = New ToolStripButton("Fit Width")
            _currentWebZoomInButton = New ToolStripButton("Zoom In")
            _currentWebZoomOutButton = New ToolStripButton("Zoom Out")
            _currentWebPrintButton = New ToolStripButton("Print")
            _currentWebPrintPreviewButton = New ToolStripButton("Print Preview")
            _webSeparator7 = New ToolStripSeparator()
            _currentWebSearchComboBox = New ToolStripComboBox With {.AutoSize = False, .Width = 120}
            _currentWebFindButton = New ToolStripButton("Find")
            _currentWebBrowserToolStrip = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
            For Each button As ToolStripButton In New ToolStripButton() {_currentWebBackButton, _currentWebForwardButton, _currentWebBookmarkPreviousButton, _currentWebBookmarkNextButton, _currentWebNormalButton, _currentWebFitHeightButton, _currentWebFitWidthButton, _currentWebZoomInButton, _currentWebZoomOutButton, _currentWebPrintButton, _currentWebPrintPreviewButton}
                button.DisplayStyle = ToolStripItemDisplayStyle.Image
                button.ToolTipText = button.Text
            Next
            _currentWebBrowserToolStrip.Items.AddRange(New ToolStripItem() {_currentWebBackButton, _currentWebForwardButton, _webSeparator5, _currentWebBookmarkPreviousButton, _currentWebBookmarkNextButton, _webSeparator6, _currentWebNormalButton, _currentWebFitHeightButton, _currentWebFitWidthButton, _currentWebZoomInButton, _currentWebZoomOutButton, _currentWebPrintButton, _currentWebPrintPreviewButton, _webSeparator7, _currentWebSearchComboBox, _currentWebFindButton})
            _currentWebBrowser = New ExtendedWebBrowser With {.Dock = DockStyle.Fill}
            _previousWebNormalButton = New ToolStripButton("Normal")
            _previousWebFitHeightButton = New ToolStripButton("Fit Height")
            _previousWebFitWidthButton = New ToolStripButton("Fit Width")
            _previousWebZoomInButton = New ToolStripButton("Zoom In")
            _previousWebZoomOutButton = New ToolStripButton("Zoom Out")
            _previousWebPrintButton = New ToolStripButton("Print")
            _previousWebPrintPreviewButton = New ToolStripButton("Print Preview")
            _previousWebBrowserToolStrip = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
            For Each button As ToolStripButton In New ToolStripButton() {_previousWebNormalButton, _previousWebFitHeightButton, _previousWebFitWidthButton, _previousWebZoomInButton, _previousWebZoomOutButton, _previousWebPrintButton, _previousWebPrintPreviewButton}
                button.DisplayStyle = ToolStripItemDisplayStyle.Image
                button.ToolTipText = button.Text
                _previousWebBrowserToolStrip.Items.Add(button)
            Next
            _previousWebBrowser = New ExtendedWebBrowser With {.Dock = DockStyle.Fill}
            _webBrowserSplitContainer = New KryptonSplitContainer With {.Dock = DockStyle.Fill}
            _webBrowserSplitContainer.Panel1.Controls.AddRange(New Control() {_currentWebBrowser, _currentWebBrowserToolStrip})
            _webBrowserSplitContainer.Panel2.Controls.AddRange(New Control() {_previousWebBrowser, _previousWebBrowserToolStrip})
            _filterAddToButton = New ToolStripButton("Added") With {.CheckOnClick = True, .Checked = True}
            _filterDeleteButton = New ToolStripButton("Removed") With {.CheckOnClick = True, .Checked = True}
            _filterReplacedButton = New ToolStripButton("Replaced") With {.CheckOnClick = True, .Checked = True}
            _filterNoChangeButton = New ToolStripButton("Unchanged") With {.CheckOnClick = True}
            _differenceTotalLabel = New ToolStripLabel()
            _closeToolStripButton = New ToolStripButton("Close") With {.Alignment = ToolStripItemAlignment.Right, .DisplayStyle = ToolStripItemDisplayStyle.Image}
            _textFilterToolStrip = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
            _textFilterToolStrip.Items.AddRange(New ToolStripItem() {_filterAddToButton, _filterDeleteButton, _filterReplacedButton, _filterNoChangeButton, _differenceTotalLabel, _closeToolStripButton})
            _textLineColumn = New DataGridViewTextBoxColumn With {.Name = "textLineColumn", .HeaderText = "Line", .Width = 50}
            _textColumn = New DataGridViewTextBoxColumn With {.Name = "textColumn", .HeaderText = "Now", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
            _textPreviousColumn = New DataGridViewTextBoxColumn With {.Name = "textPreviousColumn", .HeaderText = "Before", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
            _textDiffDataGridView = New KryptonDataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True, .RowHeadersVisible = False}
            _textDiffDataGridView.Columns.AddRange(New DataGridViewColumn() {_textLineColumn, _textColumn, _textPreviousColumn})
            _browserMainSplitContainer = New KryptonSplitContainer With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal, .Panel2Collapsed = True}
            _browserMainSplitContainer.Panel1.Controls.Add(_webBrowserSplitContainer)
            _browserMainSplitContainer.Panel2.Controls.AddRange(New Control() {_textDiffDataGridView, _textFilterToolStrip})
            _browserPanel = New KryptonPanel With {.Dock = DockStyle.Fill, .Visible = False}
            _browserPanel.Controls.Add(_browserMainSplitContainer)

            ' The page image at full size
            _previewPictureBox = New PictureBox With {.Location = New Point(10, 10), .SizeMode = PictureBoxSizeMode.Zoom}
            _previewPanel = New KryptonPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Visible = False}
            _previewPanel.Controls.Add(_previewPictureBox)

            ' The four views fill the contents group one at a time
            _mainRightPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _mainRightPanel.Controls.AddRange(New Control() {_gridListPanel, _thumbnailViewerPanel, _browserPanel, _previewPanel})
            _columnsButton = New ButtonSpecHeaderGroup With {.Text = "Columns"}
            _selectAllButton = New ButtonSpecHeaderGroup With {.Text = "Select All"}
            _selectDuplicatesButton = New ButtonSpecHeaderGroup With {.Text = "Select Duplicates"}
            _previewDefaultButton = New ButtonSpecHeaderGroup With {.Text = "Normal", .Checked = ButtonCheckState.Checked}
            _previewHeightButton = New ButtonSpecHeaderGroup With {.Text = "Fit Height", .Checked = ButtonCheckState.Checked}
            _previewWidthButton = New ButtonSpecHeaderGroup With {.Text = "Fit Width", .Checked = ButtonCheckState.Checked}
            _bookmarkContentsGroup = New KryptonHeaderGroup With {.Dock = DockStyle.Fill, .AllowButtonSpecToolTips = True}
            _bookmarkContentsGroup.ValuesPrimary.Heading = "Bookmarks"
            _bookmarkContentsGroup.ButtonSpecs.AddRange(New ButtonSpecHeaderGroup() {_previewDefaultButton, _previewHeightButton, _previewWidthButton, _selectDuplicatesButton, _selectAllButton, _columnsButton})
            _bookmarkContentsGroup.Panel.Controls.Add(_mainRightPanel)

            ' The start page, beside the bookmarks
            _mainWebBrowser = New ExtendedWebBrowser With {.Dock = DockStyle.Fill}
            _removeAdSponsorsButton = New ButtonSpecHeaderGroup With {.Type = PaletteButtonSpecStyle.Close}
            _adsenseHeaderGroup = New KryptonHeaderGroup With {.Dock = DockStyle.Right, .Width = 160}
            _adsenseHeaderGroup.ValuesPrimary.Heading = "Sponsors"
            _adsenseHeaderGroup.ButtonSpecs.Add(_removeAdSponsorsButton)
            _adsenseHeaderGroup.Panel.Controls.Add(_mainWebBrowser)

            ' The search: the text, its options and the bookmarks found
            _searchComboButton = New ButtonSpecAny With {.Text = "Search"}
            _searchComboBox = New KryptonComboBox With {.Location = New Point(8, 8), .Width = 300}
            _searchComboBox.ButtonSpecs.Add(_searchComboButton)
            _searchTitleCheckBox = New KryptonCheckBox With {.Text = "Title", .Checked = True, .Location = New Point(8, 40)}
            _searchNotesCheckBox = New KryptonCheckBox With {.Text = "Notes", .Location = New Point(88, 40)}
            _searchHtmlCheckBox = New KryptonCheckBox With {.Text = "Page text", .Location = New Point(168, 40)}
            _searchCaseCheckBox = New KryptonCheckBox With {.Text = "Match case", .Location = New Point(8, 64)}
            _searchWholeWordCheckBox = New KryptonCheckBox With {.Text = "Whole word", .Location = New Point(108, 64)}
            _wildcardsCheckBox = New KryptonCheckBox With {.Text = "Wildcards", .Location = New Point(208, 64)}
            _useRegExCheckBox = New KryptonCheckBox With {.Text = "Regular expression", .Location = New Point(308, 64)}
            _searchPanel = New KryptonPanel With {.Dock = DockStyle.Top, .Height = 92}
            _searchPanel.Controls.AddRange(New Control() {_searchComboBox, _searchTitleCheckBox, _searchNotesCheckBox, _searchHtmlCheckBox, _searchCaseCheckBox, _searchWholeWordCheckBox, _wildcardsCheckBox, _useRegExCheckBox})
            _searchColumn = New DataGridViewTextBoxColumn With {.Name = "searchColumn", .HeaderText = LocalizedResources.GetText615(), .Width = 200}
            _matchesColumn = New DataGridViewTextBoxColumn With {.Name = "matchesColumn", .HeaderText = "Matches", .Width = 70}
            _urlColumn = New DataGridViewTextBoxColumn With {.Name = "urlColumn", .HeaderText = ResourceStrings.DecodeString(118739670), .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
            _searchDataGridView = New KryptonDataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            _searchDataGridView.Columns.AddRange(New DataGridViewColumn() {_searchColumn, _matchesColumn, _urlColumn})

            ' The main navigator: the bookmarks, their duplicates and dead links, the search
            _managePage = New KryptonPage("Manage")
            _managePage.Controls.AddRange(New Control() {_bookmarkContentsGroup, _adsenseHeaderGroup})
            _duplicatesPage = New KryptonPage("Duplicates")
            _deadPage = New KryptonPage("Dead Links")
            ' Each lists the bookmarks that the status bar counts, by name and address
            _duplicatesDataGridView = New KryptonDataGridView
            _deadDataGridView = New KryptonDataGridView
            For Each list As KryptonDataGridView In {_duplicatesDataGridView, _deadDataGridView}
                With list
                    .Dock = DockStyle.Fill : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False : .ReadOnly = True : .RowHeadersVisible = False : .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .Columns.Add("nameColumn", "Name")
                    .Columns(.Columns.Add("addressColumn", "Address")).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With
            Next
            _duplicatesPage.Controls.Add(_duplicatesDataGridView)
            _deadPage.Controls.Add(_deadDataGridView)
            _searchPage = New KryptonPage("Search")
            _searchPage.Controls.AddRange(New Control() {_searchDataGridView, _searchPanel})
            _mainNavigator = New KryptonNavigator With {.Dock = DockStyle.Fill}
            _mainNavigator.Pages.AddRange(New KryptonPage() {_managePage, _duplicatesPage, _deadPage, _searchPage})

            ' The docked windows (the folders on the left, the details at the bottom, the
            ' navigator in the workspace) are laid out at the start by BuildDockingLayout
            _mainPanel = New KryptonPanel With {.Dock = DockStyle.Fill}
            _dockableWorkspace = New KryptonDockableWorkspace With {.Dock = DockStyle.Fill}
            _dockingManager = New KryptonDockingManager()
            _components.Add(_dockingManager)
        End Sub
    End Class
End Namespace
