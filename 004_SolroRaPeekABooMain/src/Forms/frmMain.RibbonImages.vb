' Loads pictures from the project resources and tooltip or extra texts from LocalizedResources
' into the main form's ribbon, quick access toolbar, application menu, context menus, tool strips,
' header labels and status labels. All of the work happens in one private method that writes
' directly into control fields of frmMain. Each control it touches must therefore exist before the
' call; if one is Nothing, a NullReferenceException stops the method there and every control after
' it keeps its previous picture or text. Statements run top to bottom, so when a property is set
' twice, the later value is the one that stays. Every text except one goes through String.Format
' with Environment.NewLine as its only argument, which turns a {0} in the resource string into a
' line break.
Imports SolroRa.Data
Imports SolroRa.PeekABoo.Common
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Workspace
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Utilities
Imports SolroRa.PhotoStorage
Imports SolroRa.PeekABoo.Options
Imports System.Web.UI
Imports AppResources = SolroRa.PeekABoo.Main.My.Resources.Resources

Namespace Forms
    Partial Public Class frmMain
        Inherits KryptonForm

        ''' <summary>
        ''' Reads no state and returns nothing, so calling it again only reassigns the same
        ''' resources and texts. Pictures are added first and texts after them. No text step depends
        ''' on a picture step, so the two halves can be reordered without changing the result. The
        ''' one exception is a property that is assigned in both halves.
        ''' </summary>
        Private Sub SetRibbonImages()
            ' The zoom label follows the suffix convention used throughout: the _16 resource goes
            ' to ImageSmall for compact layouts and the _32 resource to ImageLarge for the large
            ' layout. App_Zoom_In_16 also appears on both zoom-in tool strip buttons near the end.
            Me._zoomLabel.ImageSmall = AppResources.App_Zoom_In_16
            Me._zoomLabel.ImageLarge = AppResources.App_Zoom_In_32

            ' A Krypton ribbon group's Image is the picture drawn for the group when it is shown
            ' collapsed. Ribbon buttons instead take separate large and small images.
            Me._optionsShowRibbonGroup.Image = AppResources.App_Search_16

            ' Stops this group from folding into a single button when the ribbon runs short of
            ' width, so its controls stay laid out at full size.
            Me._optionsShowRibbonGroup.AllowCollapsed = False

            ' Sets only the tooltip picture of the application button. Its main picture,
            ' AppButtonImage, is assigned much further down beside the recent list items, and its
            ' tooltip text (text 153) among the texts near the end.
            Me._mainRibbon.RibbonAppButton.AppButtonToolTipImage = AppResources.AppButton

            ' Header button groups take a single Image. Their tooltip reuses the same 16 px
            ' picture rather than a 32 px one as the ribbon buttons do. _selectAllButton
            ' and _selectDuplicatesButton get the same options icon but different tooltip texts
            ' later on (1237 and 554).
            With Me._columnsButton
                ' The column list picture is shared with _viewColumnsButton, which gets the 32 px
                ' and 16 px versions. This button's tooltip text is 1234 and _viewColumnsButton's
                ' is 952, so the two share a picture but not a text.
                .Image = AppResources.App_Column_List_16
                .ToolTipImage = AppResources.App_Column_List_16
            End With
            With Me._selectAllButton
                .Image = AppResources.App_Options_16
                .ToolTipImage = AppResources.App_Options_16
            End With
            With Me._selectDuplicatesButton
                .Image = AppResources.App_Options_16
                .ToolTipImage = AppResources.App_Options_16
            End With
            ' Resource names matter here: App_Folder_WebSite_B32 and B16 are resources separate
            ' from App_Folder_WebSite_32 and 16, which _favoriteSortByWebSiteButton uses. Swapping
            ' one family for the other changes which picture appears.
            With _communityInterestButton
                .ImageLarge = AppResources.App_Folder_WebSite_B32
                .ImageSmall = AppResources.App_Folder_WebSite_B16
                .ToolTipImage = AppResources.App_Folder_WebSite_B32
            End With
            ' Community buttons keep the ribbon triple: the 32 px large image, the 16 px small
            ' image, and the 32 px picture again as tooltip image. Their tooltip texts are 025 for
            ' top sites, 035 for sync library and 523 for join.
            With _communityTopWebSitesButton
                .ImageLarge = AppResources.Community_TopSites_32
                .ImageSmall = AppResources.Community_TopSites_16
                .ToolTipImage = AppResources.Community_TopSites_32
            End With
            With _communitySyncLibraryButton
                .ImageLarge = AppResources.Community_Library_32
                .ImageSmall = AppResources.Community_Library_16
                .ToolTipImage = AppResources.Community_Library_32
            End With
            With _communityJoinButton
                .ImageLarge = AppResources.App_Community_Join_32
                .ImageSmall = AppResources.App_Community_Join_16
                .ToolTipImage = AppResources.App_Community_Join_32
            End With
            ' _communityUserLoginButton and _remoteUserLoginButton receive identical logon images
            ' and later identical tooltip text 564. A change to one should be repeated on the
            ' other, or the two entries will look different.
            With _communityUserLoginButton
                .ImageLarge = AppResources.App_User_Logon32
                .ImageSmall = AppResources.App_User_Logon16
                .ToolTipImage = AppResources.App_User_Logon32
            End With
            With _remoteUserLoginButton
                .ImageLarge = AppResources.App_User_Logon32
                .ImageSmall = AppResources.App_User_Logon16
                .ToolTipImage = AppResources.App_User_Logon32
            End With
            ' _communityUserCreateButton and _remoteUserCreateButton are paired the same way. Both get
            ' the add images here and tooltip text 195 further down.
            With _communityUserCreateButton
                .ImageLarge = AppResources.App_Community_Add_32
                .ImageSmall = AppResources.App_Community_Add_16
                .ToolTipImage = AppResources.App_Community_Add_32
            End With
            With _remoteUserCreateButton
                .ImageLarge = AppResources.App_Community_Add_32
                .ImageSmall = AppResources.App_Community_Add_16
                .ToolTipImage = AppResources.App_Community_Add_32
            End With
            ' The learn more button's tooltip text is 1262.
            With _communityLearnMoreButton
                .ImageLarge = AppResources.App_Community_Learn_32
                .ImageSmall = AppResources.App_Community_Learn_16
                .ToolTipImage = AppResources.App_Community_Learn_32
            End With
            ' App_Account_Sync_32 is also the picture of _utilitySyncAccountItem further down.
            ' Text 1092 is then used twice: as this button's tooltip body and as that item's
            ' ExtraText.
            With _remoteSyncAccountButton
                .ImageLarge = AppResources.App_Account_Sync_32
                .ImageSmall = AppResources.App_Account_Sync_16
                .ToolTipImage = AppResources.App_Account_Sync_32
            End With
            ' The two web service test buttons reuse community pictures, Up for the dev button and
            ' Delete for the prod button. App_Community_Up_16 also returns on
            ' _syncWithAccountItem. Their tooltip texts are 951 and 857.
            With _testWebServiceDevButton
                .ImageLarge = AppResources.App_Community_Up_32
                .ImageSmall = AppResources.App_Community_Up_16
                .ToolTipImage = AppResources.App_Community_Up_32
            End With
            With _testWebServiceProdButton
                .ImageLarge = AppResources.App_Community_Delete_32
                .ImageSmall = AppResources.App_Community_Delete_16
                .ToolTipImage = AppResources.App_Community_Delete_32
            End With

            ' _communityAddButton takes the refresh pictures, and App_Community_Refresh_32 also
            ' sits on _utilitySyncLibraryItem in the utilities menu. Its tooltip text is 1206.
            With _communityAddButton
                .ImageLarge = AppResources.App_Community_Refresh_32
                .ImageSmall = AppResources.App_Community_Refresh_16
                .ToolTipImage = AppResources.App_Community_Refresh_32
            End With
            ' The clipboard buttons' 16 px pictures are repeated on the matching favorite menu
            ' items near the end: Edit_Copy_16 and Edit_Cut_16 on the copy and cut items.
            With _favoriteEditCopyButton
                .ImageLarge = AppResources.Edit_Copy_32
                .ImageSmall = AppResources.Edit_Copy_16
                .ToolTipImage = AppResources.Edit_Copy_32
            End With
            With _favoriteEditCutButton
                .ImageSmall = AppResources.Edit_Cut_16
                .ToolTipImage = AppResources.Edit_Cut_32
            End With
            With _favoriteEditPasteButton
                .ImageLarge = AppResources.Edit_Paste_32
                ' Edit_Paste has no size suffix and fills the small image slot here. The same
                ' resource is used again for a ribbon group image and for _favoriteEditPasteMenuItem further
                ' down.
                .ImageSmall = AppResources.Edit_Paste
                .ToolTipImage = AppResources.Edit_Paste_32
            End With
            ' The ribbon and quick access versions of new bookmark and new folder share pictures
            ' but not texts. The ribbon buttons get texts 018 and 023, and the quick access
            ' buttons get 020 and 021.
            With _favoriteNewBookmarkButton
                .ImageLarge = AppResources.Favorite_AddURL_32
                .ImageSmall = AppResources.Favorite_AddURL_16
                .ToolTipImage = AppResources.Favorite_AddURL_32
            End With
            With _favoriteNewFolderButton
                .ImageLarge = AppResources.Favorite_AddFolder_32
                .ImageSmall = AppResources.Favorite_AddFolder_16
                .ToolTipImage = AppResources.Favorite_AddFolder_32
            End With
            ' The notification button takes the App_Notify pair and gets no tooltip text in this
            ' method.
            With _favoriteNotificationButton
                .ImageLarge = AppResources.App_Notify_32
                .ImageSmall = AppResources.App_Notify_16
                .ToolTipImage = AppResources.App_Notify_32
            End With
            ' The application menu item, _favoriteNewFolderMenuItem and the two quick access buttons
            ' below repeat the add URL and add folder icons of _favoriteNewBookmarkButton and
            ' _favoriteNewFolderButton. Replacing one of these icons means updating all of those
            ' places.
            Me._favoriteNewBookmarkMenuItem.Image = AppResources.Favorite_AddURL_16
            Me._favoriteNewFolderMenuItem.Image = AppResources.Favorite_AddFolder_16
            With Me._quickAccessFavoriteNewBookmarkButton
                .Image = AppResources.Favorite_AddURL_16
                .ToolTipImage = AppResources.Favorite_AddURL_32
            End With
            With Me._quickAccessFavoriteNewFolderButton
                .Image = AppResources.Favorite_AddFolder_16
                .ToolTipImage = AppResources.Favorite_AddFolder_32
            End With


            ' The large and tooltip pictures come from Favorite_Notes_32, but the small one comes
            ' from Favorite_Note_16, a name without the s. That same 16 px resource is reused for
            ' _notesHeader and _favoriteAddNotesMenuItem.
            With _favoriteAddNotesButton
                .ImageLarge = AppResources.Favorite_Notes_32
                .ImageSmall = AppResources.Favorite_Note_16
                .ToolTipImage = AppResources.Favorite_Notes_32
            End With
            ' The ribbon and quick access delete buttons share the Favorite_Delete pictures. The
            ' context menu's _favoriteDeleteMenuItem takes Web_Stop_16 instead, so changing the
            ' delete icon here leaves the menu entry as it is. The quick access button's text is
            ' 229.
            With _favoriteDeleteButton
                .ImageLarge = AppResources.Favorite_Delete_32
                .ImageSmall = AppResources.Favorite_Delete_16
                .ToolTipImage = AppResources.Favorite_Delete_32
            End With
            ' The e-mail button's tooltip text is 322.
            With _favoriteEmailButton
                .ImageLarge = AppResources.App_Email_Favorite_32
                .ImageSmall = AppResources.App_Email_Favorite_16
                .ToolTipImage = AppResources.App_Email_Favorite_32
            End With

            ' App_Help_32 and App_Help_16 serve three ribbon buttons: this one,
            ' _favoriteQuickStartButton and _helpAboutButton. Only the quick start and about
            ' buttons get tooltip texts, 280 and 275.
            With _favoriteHelpButton
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With

            ' The hide picture appears three times: here, on _quickAccessFavoriteHideButton (16 px
            ' image with a 32 px tooltip picture) and on _appMenuHideButton (16 px). The ribbon
            ' text is 478 and the quick access text is 475.
            With _favoriteHideButton
                .ImageLarge = AppResources.App_Hide_32
                .ImageSmall = AppResources.App_Hide_16
                .ToolTipImage = AppResources.App_Hide_32
            End With
            ' Favorite_View serves the ribbon open button, its quick access twin and
            ' _favoriteOpenMenuItem. Their texts are 284 for the ribbon and 285 for quick access.
            With _favoriteOpenButton
                .ImageLarge = AppResources.Favorite_View_32
                .ImageSmall = AppResources.Favorite_View_16
                .ToolTipImage = AppResources.Favorite_View_32
            End With
            ' Favorite_Changes is shared the same way with _quickAccessFavoriteChangesButton and
            ' _favoritePageChangesMenuItem. The ribbon text is 1270 and the quick access text is
            ' 1269.
            With _favoritePageChangesButton
                .ImageLarge = AppResources.Favorite_Changes_32
                .ImageSmall = AppResources.Favorite_Changes_16
                .ToolTipImage = AppResources.Favorite_Changes_32
            End With
            ' The sync with browser button takes text 1085. The per-browser sync entries in the
            ' context menu use the separate App_Page_ pictures.
            With _favoriteSyncWithButton
                .ImageLarge = AppResources.Favorite_Sync_Browser_32
                .ImageSmall = AppResources.Favorite_Sync_Browser_16
                .ToolTipImage = AppResources.Favorite_Sync_Browser_32
            End With
            ' _favoritePrintButton and _favoritePreviewButton get the same print preview images. Only
            ' _favoritePreviewButton receives a tooltip text (812) further down.
            With _favoritePrintButton
                .ImageLarge = AppResources.App_Print_Preview_32
                .ImageSmall = AppResources.App_Print_Preview_16
                .ToolTipImage = AppResources.App_Print_Preview_32
            End With
            With _favoritePreviewButton
                .ImageLarge = AppResources.App_Print_Preview_32
                .ImageSmall = AppResources.App_Print_Preview_16
                .ToolTipImage = AppResources.App_Print_Preview_32
            End With
            ' The export button's tooltip text is 403, and the print options button below takes
            ' text 959.
            With _favoriteExportButton
                .ImageLarge = AppResources.App_Folder_Export_32
                .ImageSmall = AppResources.App_Folder_Export_16
                .ToolTipImage = AppResources.App_Folder_Export_32
            End With
            With _favoritePrintOptionsButton
                .ImageLarge = AppResources.App_Print_Options_32
                .ImageSmall = AppResources.App_Print_Options_16
                .ToolTipImage = AppResources.App_Print_Options_32
            End With
            With _favoriteQuickStartButton
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With
            ' Rename follows the ribbon, quick access and menu item pattern with Favorite_Rename.
            ' The ribbon text is 862 and the quick access text is 863.
            With _favoriteRenameButton
                .ImageLarge = AppResources.Favorite_Rename_32
                .ImageSmall = AppResources.Favorite_Rename_16
                .ToolTipImage = AppResources.Favorite_Rename_32
            End With
            ' Favorite_Schedule appears here at both sizes, on _favoriteScheduleMenuItem at 16 px,
            ' and on _scheduleLink at 16 px in its label and 32 px as its super tooltip picture.
            ' The tooltip text here is 992.
            With _favoriteScheduleButton
                .ImageLarge = AppResources.Favorite_Schedule_32
                .ImageSmall = AppResources.Favorite_Schedule_16
                .ToolTipImage = AppResources.Favorite_Schedule_32
            End With
            ' The four sort buttons pair with the four view-by tool strip buttons further down,
            ' which draw the same folder pictures at another size. Tooltip texts are 299 for A to
            ' Z, 302 for folder, 293 for web site and 291 for tags.
            With _favoriteSortByAtoZButton
                .ImageLarge = AppResources.App_Folder_AToZ_32
                .ImageSmall = AppResources.App_Folder_AToZ_16
                .ToolTipImage = AppResources.App_Folder_AToZ_32
            End With
            With _favoriteSortByFolderButton
                .ImageLarge = AppResources.App_Folder_Dir_32
                .ImageSmall = AppResources.App_Folder_Dir_16
                .ToolTipImage = AppResources.App_Folder_Dir_32
            End With
            With _favoriteSortByWebSiteButton
                .ImageLarge = AppResources.App_Folder_WebSite_32
                .ImageSmall = AppResources.App_Folder_WebSite_16
                .ToolTipImage = AppResources.App_Folder_WebSite_32
            End With
            With _favoriteSortByTagsButton
                .ImageLarge = AppResources.App_Folder_Tag_32
                .ImageSmall = AppResources.App_Folder_Tag_16
                .ToolTipImage = AppResources.App_Folder_Tag_32
            End With
            ' _favoriteStartButton and 22 carry the same start and stop images as
            ' _optionsStartButton and 14 further down. They also share tooltip texts 572 and
            ' 573. Keep the two pairs in step when changing either one.
            With _favoriteStartButton
                .ImageLarge = AppResources.App_Update_Start_32
                .ImageSmall = AppResources.App_Update_Start_16
                .ToolTipImage = AppResources.App_Update_Start_32
            End With
            With _favoriteStopButton
                .ImageLarge = AppResources.App_Update_Stop_32
                .ImageSmall = AppResources.App_Update_Stop_16
                .ToolTipImage = AppResources.App_Update_Stop_32
            End With
            ' Favorite_Update is reused by _quickAccessFavoriteUpdateButton and
            ' _favoriteUpdatePageMenuItem. The ribbon and quick access buttons also share text
            ' 574.
            With _favoriteUpdatePageButton
                .ImageLarge = AppResources.Favorite_Update_32
                .ImageSmall = AppResources.Favorite_Update_16
                .ToolTipImage = AppResources.Favorite_Update_32
            End With
            ' ImageLarge and ImageSmall set here are replaced later by the App_Network_Offline
            ' pair in the second block for this button, so only this ToolTipImage remains from it.
            ' _networkStatusLabel near the end takes App_Network_Online_16, and the button's
            ' tooltip text is 1157.
            With _favoriteWorkOfflineButton
                .ImageLarge = AppResources.App_Network_Online_32
                .ImageSmall = AppResources.App_Network_Online_16
                .ToolTipImage = AppResources.App_Network_Online_32
            End With
            ' The Help tab buttons use the ribbon triple. Their tooltip texts, in block order, are
            ' 275, 1141, 1328, 283, 683, 868 and 320. The visit web site button gets none, and
            ' upgrade gets 1211.
            With _helpAboutButton
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With
            With _helpCheckUpdatesButton
                .ImageLarge = AppResources.App_Update_32
                .ImageSmall = AppResources.App_Update_16
                .ToolTipImage = AppResources.App_Update_32
            End With
            With _helpPurchaseButton
                .ImageLarge = AppResources.App_Buy_32
                .ImageSmall = AppResources.App_Buy_16
                .ToolTipImage = AppResources.App_Buy_32
            End With
            With _helpRegisterButton
                .ImageLarge = AppResources.App_Register_32
                .ImageSmall = AppResources.App_Register_16
                .ToolTipImage = AppResources.App_Register_32
            End With
            With _helpRegistrationCodeButton
                .ImageLarge = AppResources.App_Register_Code_32
                .ImageSmall = AppResources.App_Register_Code_16
                .ToolTipImage = AppResources.App_Register_Code_32
            End With
            With _helpReportBugButton
                .ImageLarge = AppResources.App_Bug_32
                .ImageSmall = AppResources.App_Bug_16
                .ToolTipImage = AppResources.App_Bug_32
            End With
            With _helpSendFeedbackButton
                .ImageLarge = AppResources.App_Email_SendFeedback_32
                .ImageSmall = AppResources.App_Email_SendFeedback_16
                .ToolTipImage = AppResources.App_Email_SendFeedback_32
            End With
            ' Favorite_WebSite_16 also appears on _webSiteHeaderLabel among the detail header
            ' labels.
            With _helpVisitWebSiteButton
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            With _helpUpgradeButton
                .ImageLarge = AppResources.App_Upgrade_32
                .ImageSmall = AppResources.App_Upgrade_16
                .ToolTipImage = AppResources.App_Upgrade_32
            End With

            ' _viewByMultiSelectButton uses App_Multi_Select, a resource without a size suffix.
            Me._viewByMultiSelectButton.Image = AppResources.App_Multi_Select


            ' Application menu entries take a single 16 px Image. The options entry uses the small
            ' half of the App_Options_Defaults pair that _showOptionDialogButton uses at full
            ' size, and exit shares App_Close_16 with _closeToolStripButton.
            Me._appMenuExitButton.Image = AppResources.App_Close_16
            Me._appMenuOptionsButton.Image = AppResources.App_Options_Defaults_16
            Me._appMenuHideButton.Image = AppResources.App_Hide_16

            ' The browser option buttons' 16 px pictures come back on _viewIeMenuItem,
            ' _viewChromeMenuItem and _viewFirefoxMenuItem. The sync-with menu items use the
            ' different App_Page_ resources.
            With _ieOptionsButton
                .ImageLarge = AppResources.App_IE_32
                .ImageSmall = AppResources.App_IE_16
                .ToolTipImage = AppResources.App_IE_32
            End With
            With _firefoxOptionsButton
                .ImageLarge = AppResources.App_Firefox_32
                .ImageSmall = AppResources.App_Firefox_16
                .ToolTipImage = AppResources.App_Firefox_32
            End With
            With _chromeOptionsButton
                .ImageLarge = AppResources.App_Chrome_32
                .ImageSmall = AppResources.App_Chrome_16
                .ToolTipImage = AppResources.App_Chrome_32
            End With
            With _optionsStartButton
                .ImageLarge = AppResources.App_Update_Start_32
                .ImageSmall = AppResources.App_Update_Start_16
                .ToolTipImage = AppResources.App_Update_Start_32
            End With
            With _optionsStopButton
                .ImageLarge = AppResources.App_Update_Stop_32
                .ImageSmall = AppResources.App_Update_Stop_16
                .ToolTipImage = AppResources.App_Update_Stop_32
            End With
            ' The USB sync button's tooltip text is 1095.
            With _optionsSyncUsbButton
                .ImageLarge = AppResources.App_Usb_32
                .ImageSmall = AppResources.App_Usb_16
                .ToolTipImage = AppResources.App_Usb_32
            End With
            ' App_Log_32 is used twice: here as large and tooltip picture, and on
            ' _utilityViewLogsItem just below.
            With _optionsViewLogButton
                .ImageLarge = AppResources.App_Log_32
                .ImageSmall = AppResources.App_Log_16
                .ToolTipImage = AppResources.App_Log_32
            End With
            ' This group image is 32 px while the other group images in this method are 16 px or
            ' unsuffixed. The 16 px App_Filter goes to _browserFilterButton near the end.
            Me._browserOptionsGroup.Image = AppResources.App_Filter_32
            Me._utilityViewLogsItem.Image = AppResources.App_Log_32
            ' Favorite_Reindex_32 is shared with _utilityReIndexItem. The ribbon button's tooltip
            ' text is 832 and the item's ExtraText is 833.
            With _optionsToolsReindexButton
                .ImageLarge = AppResources.Favorite_Reindex_32
                .ImageSmall = AppResources.Favorite_Reindex_16
                .ToolTipImage = AppResources.Favorite_Reindex_32
            End With

            ' These three preview buttons share their 16 px pictures with the current and previous
            ' web tool strip buttons further down. App_Doc_Dif_Normal_16 also marks
            ' _filterNoChangeButton. Their texts are 282, 902 and 903.
            Me._previewDefaultButton.Image = AppResources.App_Doc_Dif_Normal_16
            Me._previewHeightButton.Image = AppResources.App_Doc_Fit_Height_16
            Me._previewWidthButton.Image = AppResources.App_Doc_Fit_Width_16

            ' Quick access toolbar buttons carry one Image at 16 px plus a 32 px ToolTipImage, the
            ' same two sizes their ribbon twins use for small and tooltip pictures.
            Me._quickAccessFavoriteChangesButton.Image = AppResources.Favorite_Changes_16
            Me._quickAccessFavoriteChangesButton.ToolTipImage = AppResources.Favorite_Changes_32

            Me._quickAccessFavoriteDeleteButton.Image = AppResources.Favorite_Delete_16
            Me._quickAccessFavoriteDeleteButton.ToolTipImage = AppResources.Favorite_Delete_32

            Me._quickAccessFavoriteOpenButton.Image = AppResources.Favorite_View_16
            Me._quickAccessFavoriteOpenButton.ToolTipImage = AppResources.Favorite_View_32

            Me._quickAccessFavoriteHideButton.Image = AppResources.App_Hide_16
            Me._quickAccessFavoriteHideButton.ToolTipImage = AppResources.App_Hide_32

            ' StateNormal.Background.Image is the Krypton palette picture drawn behind the grid in
            ' its normal state. A 128 px resource is used because it fills the grid area rather
            ' than an icon slot.
            Me._searchDataGridView.StateNormal.Background.Image = AppResources.App_Search_Folder_128
            ' Sets the picture the thumbnail preview box holds when this method runs, using the
            ' 128 px size like the grid background above.
            Me._thumbPreviewPictureBox.Image = AppResources.App_Page_NoImage_128
            Me._quickAccessFavoriteRenameButton.Image = AppResources.Favorite_Rename_16
            Me._quickAccessFavoriteRenameButton.ToolTipImage = AppResources.Favorite_Rename_32

            Me._quickAccessFavoriteUpdateButton.Image = AppResources.Favorite_Update_16
            Me._quickAccessFavoriteUpdateButton.ToolTipImage = AppResources.Favorite_Update_32

            ' The option dialog button's tooltip text is 281.
            With _showOptionDialogButton
                .ImageLarge = AppResources.App_Options_Defaults_32
                .ImageSmall = AppResources.App_Options_Defaults_16
                .ToolTipImage = AppResources.App_Options_Defaults_32
            End With
            ' The dead link, duplicate and manage show buttons share their 16 px pictures with
            ' _deadLinksStatusLabel, _duplicatesStatusLabel and _bookmarksStatusLabel, so the
            ' status bar and ribbon show matching icons. These Favorites_ resources, plural, are a
            ' separate family from the Favorite_ ones.
            With _showDeadButton
                .ImageLarge = AppResources.Favorites_Dead_32
                .ImageSmall = AppResources.Favorites_Dead_16
                .ToolTipImage = AppResources.Favorites_Dead_32
            End With
            With _showDuplicatesButton
                .ImageLarge = AppResources.Favorites_Duplicates_32
                .ImageSmall = AppResources.Favorites_Duplicates_16
                .ToolTipImage = AppResources.Favorites_Duplicates_32
            End With
            With _showManageButton
                .ImageLarge = AppResources.Favorites_Manage_32
                .ImageSmall = AppResources.Favorites_Manage_16
                .ToolTipImage = AppResources.Favorites_Manage_32
            End With
            ' The show buttons' tooltip texts are 256 for dead, 257 for duplicates, 571 for manage
            ' and 277 for search.
            With _showSearchButton
                .ImageLarge = AppResources.Favorites_Search_32
                .ImageSmall = AppResources.Favorites_Search_16
                .ToolTipImage = AppResources.Favorites_Search_32
            End With
            ' The notify test button borrows the App_Thumbnail_Half pictures that
            ' _viewThumbnailHalfButton also uses further down.
            With _testShowNotifyButton
                .ImageLarge = AppResources.App_Thumbnail_Half_32
                .ImageSmall = AppResources.App_Thumbnail_Half_16
                .ToolTipImage = AppResources.App_Thumbnail_Half_32
            End With
            ' SocialSync32 and SocialSync16 carry no underscore in their names. The same pictures
            ' reappear on _syncBookmarksStatusLabel and _syncEditSocialItem.
            With _testSyncDriveButton
                .ImageLarge = AppResources.SocialSync32
                .ImageSmall = AppResources.SocialSync16
                .ToolTipImage = AppResources.SocialSync32
            End With
            With _helpVisitWebSiteButton
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            With _helpVisitWebSiteButton
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            ' These tool strip buttons use the 24 px variants. The exception is
            ' _viewByTagsButton, which gets the 16 px tag image.
            Me._viewByAtoZButton.Image = AppResources.App_Folder_AToZ_24
            Me._viewByFolderButton.Image = AppResources.App_Folder_Dir_24
            Me._viewByWebSiteButton.Image = AppResources.App_Folder_WebSite_24
            Me._viewByTagsButton.Image = AppResources.App_Folder_Tag_16

            ' The view tab panel buttons' texts are 952 for columns, 1155 for the details panel
            ' and 1156 for the tree view panel.
            With _viewColumnsButton
                .ImageLarge = AppResources.App_Column_List_32
                .ImageSmall = AppResources.App_Column_List_16
                .ToolTipImage = AppResources.App_Column_List_32
            End With
            With _viewDetailsPanelButton
                .ImageLarge = AppResources.App_Bottom_Panel_32
                .ImageSmall = AppResources.App_Bottom_Panel_16
                .ToolTipImage = AppResources.App_Bottom_Panel_32
            End With
            With _viewResetLayoutButton
                .ImageLarge = AppResources.App_Windows_32
                .ImageSmall = AppResources.App_Windows_16
                .ToolTipImage = AppResources.App_Windows_32
            End With
            With _viewTreeviewPanelButton
                .ImageLarge = AppResources.App_Left_Panel_32
                .ImageSmall = AppResources.App_Left_Panel_16
                .ToolTipImage = AppResources.App_Left_Panel_32
            End With
            ' The Thrid and Quater resource names must be written exactly as the generated
            ' resource properties are named, or the code stops compiling. Their tooltip texts are
            ' 133 for half, 134 for quarter and 135 for third.
            With _viewThumbnailHalfButton
                .ImageLarge = AppResources.App_Thumbnail_Half_32
                .ImageSmall = AppResources.App_Thumbnail_Half_16
                .ToolTipImage = AppResources.App_Thumbnail_Half_32
            End With
            With _viewThumbnailThirdButton
                .ImageLarge = AppResources.App_Thumbnail_Thrid_32
                .ImageSmall = AppResources.App_Thumbnail_Thrid_16
                .ToolTipImage = AppResources.App_Thumbnail_Thrid_32
            End With
            With _viewThumbnailQuarterButton
                .ImageLarge = AppResources.App_Thumbnail_Quater_32
                .ImageSmall = AppResources.App_Thumbnail_Quater_16
                .ToolTipImage = AppResources.App_Thumbnail_Quater_32
            End With
            ' The errors test button takes the App_Resize_Up pictures.
            With _testErrorsButton
                .ImageLarge = AppResources.App_Resize_Up_32
                .ImageSmall = AppResources.App_Resize_Up_16
                .ToolTipImage = AppResources.App_Resize_Up_32
            End With

            ' Each document icon is given to two tool strip buttons. For example,
            ' _currentWebFitHeightButton and _previousWebFitHeightButton both get fit height, and
            ' _currentWebPrintButton and _previousWebPrintButton both get print. An icon change here
            ' has to be made on both members of each pair.
            Me._currentWebBookmarkNextButton.Image = AppResources.App_Browser_Next_16
            Me._currentWebBookmarkPreviousButton.Image = AppResources.App_Browser_Previous_16
            Me._currentWebFitHeightButton.Image = AppResources.App_Doc_Fit_Height_16
            Me._previousWebFitHeightButton.Image = AppResources.App_Doc_Fit_Height_16
            Me._currentWebFitWidthButton.Image = AppResources.App_Doc_Fit_Width_16
            Me._previousWebFitWidthButton.Image = AppResources.App_Doc_Fit_Width_16
            Me._currentWebNormalButton.Image = AppResources.App_Doc_Dif_Normal_16
            Me._previousWebNormalButton.Image = AppResources.App_Doc_Dif_Normal_16
            ' App_Search_16 is used by the find button, by _optionsShowRibbonGroup, and as the
            ' super tooltip icon of every search option control just below.
            Me._currentWebFindButton.Image = AppResources.App_Search_16
            Me._currentWebBackButton.Image = AppResources.Web_Forward_16
            Me._currentWebBackButton.Image = AppResources.Web_Back_16
            Me._currentWebPrintButton.Image = AppResources.App_Print_16
            Me._previousWebPrintButton.Image = AppResources.App_Print_16
            Me._currentWebPrintPreviewButton.Image = AppResources.App_Print_Preview_16
            Me._previousWebPrintPreviewButton.Image = AppResources.App_Print_Preview_16
            ' Zoom in and zoom out are given to both the current and the previous web strips,
            ' following the pairing used for the document buttons.
            Me._currentWebZoomInButton.Image = AppResources.App_Zoom_In_16
            Me._previousWebZoomInButton.Image = AppResources.App_Zoom_In_16
            Me._currentWebZoomOutButton.Image = AppResources.App_Zoom_Out_16
            Me._previousWebZoomOutButton.Image = AppResources.App_Zoom_Out_16
            ' Pictures for these ordinary controls are attached through _superToolTip, keyed by
            ' control, rather than through properties on the controls. The tooltip texts for the
            ' same check boxes are attached the same way at the very end of the method.
            With Me._superToolTip
                ' Each search option gets the same pair: App_Search_16 as icon and
                ' App_Folder_Search_24 as image. _searchComboBox gets this pair too but is not
                ' among the controls that receive a text at the end.
                .SetSuperToolTipIcon(Me._searchCaseCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._searchCaseCheckBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._searchComboBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._searchComboBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._useRegExCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._useRegExCheckBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._wildcardsCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._wildcardsCheckBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._searchWholeWordCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._searchWholeWordCheckBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._searchHtmlCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._searchHtmlCheckBox, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me._searchTitleCheckBox, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me._searchTitleCheckBox, AppResources.App_Folder_Search_24)

                ' These three controls get the 16 px help icon. Only _scheduleLink also receives an
                ' image, the 32 px schedule picture.
                .SetSuperToolTipIcon(Me._changeStatusLink, AppResources.App_Help_16)
                .SetSuperToolTipIcon(Me._scheduleLink, AppResources.App_Help_16)
                .SetSuperToolTipIcon(Me._mainNavigator, AppResources.App_Help_16)
                .SetSuperToolTipImage(Me._scheduleLink, AppResources.Favorite_Schedule_32)
            End With
            ' These run after the online pictures set earlier for this button, so the offline pair
            ' is what remains in the large and small slots.
            With _favoriteWorkOfflineButton
                .ImageLarge = AppResources.App_Network_Offline_32
                .ImageSmall = AppResources.App_Network_Offline_16
            End With
            ' ValuesPrimary is the primary header content of the Krypton header group. App_Info_16
            ' is also the image of _changeStatusLink further down.
            Me._bookmarkContentsGroup.ValuesPrimary.Image = AppResources.App_Info_16
            ' The order of the three assignments does not matter, because ImageLarge, ToolTipImage
            ' and ImageSmall are independent properties. The carousel block below lists them in
            ' yet another order.
            With _favoriteViewDetailsButton
                .ImageLarge = AppResources.View_Detail_Grid_32
                .ToolTipImage = AppResources.View_Detail_Grid_32
                .ImageSmall = AppResources.View_Detail_Grid_16
            End With
            With _favoriteViewThumbnailButton
                .ImageLarge = AppResources.View_Thumbnail_32
                .ToolTipImage = AppResources.View_Thumbnail_32
                .ImageSmall = AppResources.View_Thumbnail_16
            End With
            With _favoriteViewCarouselButton
                .ImageSmall = AppResources.App_View_Carousel_16
                .ToolTipImage = AppResources.App_View_Carousel_32
                .ImageLarge = AppResources.App_View_Carousel_32
            End With
            ' _viewViewCarouselButton gets only the small and tooltip carousel images.
            ' _favoriteViewCarouselButton above also receives ImageLarge.
            Me._viewViewCarouselButton.ImageSmall = AppResources.App_View_Carousel_16
            Me._viewViewCarouselButton.ToolTipImage = AppResources.App_View_Carousel_32
            Me._favoriteViewDetailsButton.ToolTipImage = AppResources.View_Detail_Grid_32
            Me._favoriteViewThumbnailButton.ToolTipImage = AppResources.View_Thumbnail_32
            ' _viewViewDetailsButton and _viewViewThumbnailButton repeat the detail grid and
            ' thumbnail images of _favoriteViewDetailsButton and _favoriteViewThumbnailButton. A change to
            ' those icons belongs in both places.
            With _viewViewDetailsButton
                .ToolTipImage = AppResources.View_Detail_Grid_32
                .ImageLarge = AppResources.View_Detail_Grid_32
                .ImageSmall = AppResources.View_Detail_Grid_16
            End With
            With _viewViewThumbnailButton
                .ToolTipImage = AppResources.View_Thumbnail_32
                .ImageLarge = AppResources.View_Thumbnail_32
                .ImageSmall = AppResources.View_Thumbnail_16
            End With
            ' All five star boxes get one identical gray picture, so this method makes no
            ' distinction between them.
            Me._starPictureBox1.Image = AppResources.Favorite_Manage_Gray
            Me._starPictureBox2.Image = AppResources.Favorite_Manage_Gray
            Me._starPictureBox3.Image = AppResources.Favorite_Manage_Gray
            Me._starPictureBox4.Image = AppResources.Favorite_Manage_Gray
            Me._starPictureBox5.Image = AppResources.Favorite_Manage_Gray

            ' Detail header labels take 16 px pictures through Values.Image, the content object
            ' Krypton labels draw from, rather than an Image property on the label.
            Me._nameHeaderLabel.Values.Image = AppResources.Favorite_Page_16
            Me._notesHeader.Values.Image = AppResources.Favorite_Note_16
            Me._favoriteAddNotesMenuItem.Image = AppResources.Favorite_Note_16
            ' Context menu items in this area take 32 px pictures, unlike the 16 px favorite menu
            ' items further down. App_Print_32 is shared by _printToContextMenuItem and
            ' _printToItemContextMenuItem.
            Me._printToContextMenuItem.Image = AppResources.App_Print_32
            Me._saveToContextMenuItem.Image = AppResources.Favorite_SaveOn_32
            Me._saveToImageContextMenuItem.Image = AppResources.App_Options_Pictures_32

            ' The MHTML and text save entries use App_Doc_MHT_32 and App_Doc_Normal_32.
            ' _saveToMhtmlContextMenuItem also gets text 892 as ExtraText, and the two print items
            ' get 810 and 268.
            Me._saveToMhtmlContextMenuItem.Image = AppResources.App_Doc_MHT_32
            Me._saveToTextContextMenuItem.Image = AppResources.App_Doc_Normal_32
            Me._printToItemContextMenuItem.Image = AppResources.App_Print_32
            Me._printToPreviewContextMenuItem.Image = AppResources.App_Print_Preview_32
            ' _notesSaveButton gets only a tooltip image, at 16 px, unlike the 32 px
            ' tooltip images given to the ribbon buttons.
            Me._notesSaveButton.ToolTipImage = AppResources.App_Save_Log_16
            ' The utilities menu items use 32 px pictures. Backup and reindex also get ExtraText,
            ' texts 081 and 833.
            Me._utilitiesContextMenuItem.Image = AppResources.App_Option_Form_32
            Me._utilityBackupItem.Image = AppResources.Favorites_Backup_32
            Me._utilityRestoreItem.Image = AppResources.Favorites_Restore_32
            Me._utilityReIndexItem.Image = AppResources.Favorite_Reindex_32
            Me._importMenuItem.Image = AppResources.Bookmarks_Import_32
            Me._exportMenuItem.Image = AppResources.Bookmarks_Export_32

            ' All three preview radio buttons share one tooltip picture, so only their texts tell
            ' them apart. Those texts are assigned near the end for the URL and web archive
            ' buttons.
            Me._previewByWebArchiveRadioButton.ToolTipImage = AppResources.Display_View_32
            Me._previewByUrlRadioButton.ToolTipImage = AppResources.Display_View_32
            Me._previewByImageRadioButton.ToolTipImage = AppResources.Display_View_32
            Me._viewPreviewByRibbonGroup.Image = AppResources.Display_View_16

            Me._currentWebPrintButton.Image = AppResources.App_Print_16
            ' Edit_Paste, the unsuffixed resource, serves this group image as well as the paste
            ' button's small slot and the paste menu item. Favorites_ViewBy_16 is shared by the
            ' sort and display groups and _sortByMenuItem.
            Me._clipboardRibbonGroup.Image = AppResources.Edit_Paste
            Me._sortByRibbonGroup.Image = AppResources.Favorites_ViewBy_16
            Me._displayRibbonGroup.Image = AppResources.Favorites_ViewBy_16
            Me._viewThemeRibbonGroup.Image = AppResources.App_Theme_16
            ' The theme gallery gets its large and tooltip pictures here and text 936 further
            ' down. The group that holds it takes App_Theme_16.
            With Me._themeRibbonGroupGallery
                .ToolTipImage = AppResources.App_Theme_32
                .ImageLarge = AppResources.App_Theme_32
            End With
            ' The application button's main picture reuses App_Folder_Dir_32, the large picture of
            ' _favoriteSortByFolderButton.
            Me._mainRibbon.RibbonAppButton.AppButtonImage = AppResources.App_Folder_Dir_32
            ' Item names and resource names do not line up one to one: the Updated item gets
            ' RecentList_Viewed, the Popular item gets RecentList_Used, and the History item gets
            ' RecentList_Updated. Check each pairing before swapping one.
            Me._recentListContextMenuItem.Image = AppResources.App_RecentList_32
            Me._recentListUpdatedContextMenuItem.Image = AppResources.App_RecentList_Viewed_32
            Me._recentListChangedContextMenuItem.Image = AppResources.App_RecentChanged_32
            Me._recentListPopularContextMenuItem.Image = AppResources.App_RecentList_Used_32
            Me._recentListHistoryContextMenuItem.Image = AppResources.App_RecentList_Updated_32

            ' The remaining header labels use Values.Image in the same way. _siteLocationLabel
            ' belongs to the same set despite its name.
            Me._folderHeaderLabel.Values.Image = AppResources.App_Web_Folder_16
            Me._lastUpdatedHeaderLabel.Values.Image = AppResources.Favorite_Last_Updated_16
            Me._lastVisitedHeaderLabel.Values.Image = AppResources.Favorite_Last_Visited_16
            Me._savedOnHeaderLabel.Values.Image = AppResources.Favorite_SaveOn_16
            Me._urlHeaderLabel.Values.Image = AppResources.Favorite_URL_16
            Me._webSiteHeaderLabel.Values.Image = AppResources.Favorite_WebSite_16
            Me._siteLocationLabel.Values.Image = AppResources.Favorite_Location_16
            Me._timesVisitedHeaderLabel.Values.Image = AppResources.Favorite_TimesVisited_16

            ' _changeStatusLink and _scheduleLink also take their images through Values.Image. _scheduleLink
            ' shows the 16 px schedule image here and the 32 px one in its tooltip.
            Me._changeStatusLink.Values.Image = AppResources.App_Info_16
            Me._scheduleLink.Values.Image = AppResources.Favorite_Schedule_16

            ' The favorite context menu items take 16 px pictures mirroring the ribbon buttons.
            ' The paste entry uses the unsuffixed Edit_Paste, and delete uses Web_Stop_16 rather
            ' than Favorite_Delete_16.
            Me._favoriteEditCopyMenuItem.Image = AppResources.Edit_Copy_16
            Me._favoriteEditCutMenuItem.Image = AppResources.Edit_Cut_16
            Me._favoriteEditPasteMenuItem.Image = AppResources.Edit_Paste

            Me._favoriteDeleteMenuItem.Image = AppResources.Web_Stop_16
            Me._favoriteOpenMenuItem.Image = AppResources.Favorite_View_16
            Me._favoritePageChangesMenuItem.Image = AppResources.Favorite_Changes_16
            Me._favoriteRenameMenuItem.Image = AppResources.Favorite_Rename_16
            Me._favoriteScheduleMenuItem.Image = AppResources.Favorite_Schedule_16
            Me._favoriteUpdatePageMenuItem.Image = AppResources.Favorite_Update_16
            Me._sortByMenuItem.Image = AppResources.Favorites_ViewBy_16
            Me._favoritePropertiesMenuItem.Image = AppResources.Favorite_Properties_16
            ' The sync-with items use the App_Page_ browser resources, which are distinct from the
            ' App_IE_16, App_Chrome_16 and App_Firefox_16 pictures on the view menu items further
            ' down.
            Me._syncWithChromeMenuItem.Image = AppResources.App_Page_Chrome_16
            Me._syncWithFirefoxMenuItem.Image = AppResources.App_Page_Firefox_16
            Me._syncWithIeMenuItem.Image = AppResources.App_Page_IE_16
            Me._syncWithAccountItem.Image = AppResources.App_Community_Up_16
            Me._closeToolStripButton.Image = AppResources.App_Close_16
            ' The four filter buttons use the App_Doc_Dif family: Add, Removed, Normal and
            ' Replaced. Normal is the same picture used by the preview default button and the
            ' normal document buttons.
            Me._filterAddToButton.Image = AppResources.App_Doc_Dif_Add_16
            Me._filterDeleteButton.Image = AppResources.App_Doc_Dif_Removed_16
            Me._filterNoChangeButton.Image = AppResources.App_Doc_Dif_Normal_16
            Me._filterReplacedButton.Image = AppResources.App_Doc_Dif_Replaced_16
            ' Status labels take 16 px pictures that match the ribbon show buttons and the online
            ' network picture.
            Me._deadLinksStatusLabel.Image = AppResources.Favorites_Dead_16
            Me._duplicatesStatusLabel.Image = AppResources.Favorites_Duplicates_16
            Me._bookmarksStatusLabel.Image = AppResources.Favorites_Manage_16
            Me._networkStatusLabel.Image = AppResources.App_Network_Online_16
            Me._syncBookmarksStatusLabel.Image = AppResources.SocialSync16
            Me._notesHeader.Values.Image = AppResources.Favorite_Note_16
            ' The social sync and utility sync items use 32 px pictures that match the large
            ' images of the corresponding ribbon buttons.
            Me._syncEditSocialItem.Image = AppResources.SocialSync32
            Me._utilitySyncLibraryItem.Image = AppResources.App_Community_Refresh_32
            Me._utilitySyncAccountItem.Image = AppResources.App_Account_Sync_32
            Me._viewIeMenuItem.Image = AppResources.App_IE_16
            Me._viewChromeMenuItem.Image = AppResources.App_Chrome_16
            Me._viewFirefoxMenuItem.Image = AppResources.App_Firefox_16
            Me._browserFilterButton.Image = AppResources.App_Filter_16

            ' Each text comes from a numbered LocalizedResources getter and is passed to
            ' String.Format with Environment.NewLine as argument {0}. For example, a resource
            ' string such as "Columns{0}Pick the columns to show" becomes two lines. A string
            ' holding an unescaped brace or a placeholder above {0} makes String.Format throw
            ' FormatException, which stops the method at that statement.
            Me._columnsButton.ToolTipBody = String.Format(LocalizedResources.GetText1234(), Environment.NewLine)
            ' Several text numbers are shared between controls. 572 and 573 go to both start and
            ' stop pairs, and 574 to _favoriteUpdatePageButton and _quickAccessFavoriteUpdateButton. 195 and 564
            ' go to the two add and logon pairs, 885 and 1183 to two button spec pairs, and 1092
            ' to _remoteSyncAccountButton and _utilitySyncAccountItem. Editing one of these
            ' texts changes every control that uses it.
            Me._communitySyncLibraryButton.ToolTipBody = String.Format(LocalizedResources.GetText035(), Environment.NewLine)
            Me._communityInterestButton.ToolTipBody = String.Format(LocalizedResources.GetText682(), Environment.NewLine)
            Me._communityJoinButton.ToolTipBody = String.Format(LocalizedResources.GetText523(), Environment.NewLine)
            Me._communityLearnMoreButton.ToolTipBody = String.Format(LocalizedResources.GetText1262(), Environment.NewLine)
            Me._communityAddButton.ToolTipBody = String.Format(LocalizedResources.GetText1206(), Environment.NewLine)
            Me._communityTopWebSitesButton.ToolTipBody = String.Format(LocalizedResources.GetText025(), Environment.NewLine)
            Me._communityUserCreateButton.ToolTipBody = String.Format(LocalizedResources.GetText195(), Environment.NewLine)
            Me._communityUserLoginButton.ToolTipBody = String.Format(LocalizedResources.GetText564(), Environment.NewLine)
            ' The favorite ribbon buttons receive their texts in alphabetical order of field name.
            ' The order does not matter for the result, since each statement writes a different
            ' control.
            Me._favoriteEmailButton.ToolTipBody = String.Format(LocalizedResources.GetText322(), Environment.NewLine)
            Me._favoriteExportButton.ToolTipBody = String.Format(LocalizedResources.GetText403(), Environment.NewLine)
            Me._favoriteHideButton.ToolTipBody = String.Format(LocalizedResources.GetText478(), Environment.NewLine)
            Me._favoriteNewBookmarkButton.ToolTipBody = String.Format(LocalizedResources.GetText018(), Environment.NewLine)
            Me._favoriteNewFolderButton.ToolTipBody = String.Format(LocalizedResources.GetText023(), Environment.NewLine)
            Me._favoriteOpenButton.ToolTipBody = String.Format(LocalizedResources.GetText284(), Environment.NewLine)
            Me._favoritePageChangesButton.ToolTipBody = String.Format(LocalizedResources.GetText1270(), Environment.NewLine)
            Me._favoritePreviewButton.ToolTipBody = String.Format(LocalizedResources.GetText812(), Environment.NewLine)
            Me._favoritePrintOptionsButton.ToolTipBody = String.Format(LocalizedResources.GetText959(), Environment.NewLine)
            Me._favoriteQuickStartButton.ToolTipBody = String.Format(LocalizedResources.GetText280(), Environment.NewLine)
            Me._favoriteRenameButton.ToolTipBody = String.Format(LocalizedResources.GetText862(), Environment.NewLine)
            Me._favoriteScheduleButton.ToolTipBody = String.Format(LocalizedResources.GetText992(), Environment.NewLine)
            Me._favoriteSortByAtoZButton.ToolTipBody = String.Format(LocalizedResources.GetText299(), Environment.NewLine)
            Me._favoriteSortByFolderButton.ToolTipBody = String.Format(LocalizedResources.GetText302(), Environment.NewLine)
            Me._favoriteSortByTagsButton.ToolTipBody = String.Format(LocalizedResources.GetText291(), Environment.NewLine)
            Me._favoriteSortByWebSiteButton.ToolTipBody = String.Format(LocalizedResources.GetText293(), Environment.NewLine)
            Me._favoriteStartButton.ToolTipBody = String.Format(LocalizedResources.GetText572(), Environment.NewLine)
            Me._favoriteStopButton.ToolTipBody = String.Format(LocalizedResources.GetText573(), Environment.NewLine)
            Me._favoriteSyncWithButton.ToolTipBody = String.Format(LocalizedResources.GetText1085(), Environment.NewLine)
            Me._favoriteUpdatePageButton.ToolTipBody = String.Format(LocalizedResources.GetText574(), Environment.NewLine)
            Me._favoriteWorkOfflineButton.ToolTipBody = String.Format(LocalizedResources.GetText1157(), Environment.NewLine)
            Me._helpAboutButton.ToolTipBody = String.Format(LocalizedResources.GetText275(), Environment.NewLine)
            Me._helpCheckUpdatesButton.ToolTipBody = String.Format(LocalizedResources.GetText1141(), Environment.NewLine)
            Me._helpPurchaseButton.ToolTipBody = String.Format(LocalizedResources.GetText1328(), Environment.NewLine)
            Me._helpRegisterButton.ToolTipBody = String.Format(LocalizedResources.GetText283(), Environment.NewLine)
            Me._helpRegistrationCodeButton.ToolTipBody = String.Format(LocalizedResources.GetText683(), Environment.NewLine)
            Me._helpReportBugButton.ToolTipBody = String.Format(LocalizedResources.GetText868(), Environment.NewLine)
            Me._helpSendFeedbackButton.ToolTipBody = String.Format(LocalizedResources.GetText320(), Environment.NewLine)
            Me._helpUpgradeButton.ToolTipBody = String.Format(LocalizedResources.GetText1211(), Environment.NewLine)
            ' The notes buttons get texts 430, 885 and 1183. The last two are also given to the
            ' tags save and undo buttons further down.
            Me._notesGetButton.ToolTipBody = String.Format(LocalizedResources.GetText430(), Environment.NewLine)
            Me._notesSaveButton.ToolTipBody = String.Format(LocalizedResources.GetText885(), Environment.NewLine)
            Me._notesUndoButton.ToolTipBody = String.Format(LocalizedResources.GetText1183(), Environment.NewLine)
            Me._optionsStartButton.ToolTipBody = String.Format(LocalizedResources.GetText572(), Environment.NewLine)
            Me._optionsStopButton.ToolTipBody = String.Format(LocalizedResources.GetText573(), Environment.NewLine)
            Me._optionsSyncUsbButton.ToolTipBody = String.Format(LocalizedResources.GetText1095(), Environment.NewLine)
            Me._optionsToolsReindexButton.ToolTipBody = String.Format(LocalizedResources.GetText832(), Environment.NewLine)
            ' Text 282 is used exactly as returned, with no String.Format call, so no {0} in it is
            ' replaced by a line break and a brace in it cannot raise a format error.
            Me._previewDefaultButton.ToolTipBody = LocalizedResources.GetText282()
            Me._previewHeightButton.ToolTipBody = String.Format(LocalizedResources.GetText902(), Environment.NewLine)
            Me._previewWidthButton.ToolTipBody = String.Format(LocalizedResources.GetText903(), Environment.NewLine)
            Me._quickAccessFavoriteChangesButton.ToolTipBody = String.Format(LocalizedResources.GetText1269(), Environment.NewLine)
            Me._quickAccessFavoriteDeleteButton.ToolTipBody = String.Format(LocalizedResources.GetText229(), Environment.NewLine)
            Me._quickAccessFavoriteHideButton.ToolTipBody = String.Format(LocalizedResources.GetText475(), Environment.NewLine)
            Me._quickAccessFavoriteNewBookmarkButton.ToolTipBody = String.Format(LocalizedResources.GetText020(), Environment.NewLine)
            Me._quickAccessFavoriteNewFolderButton.ToolTipBody = String.Format(LocalizedResources.GetText021(), Environment.NewLine)
            Me._quickAccessFavoriteOpenButton.ToolTipBody = String.Format(LocalizedResources.GetText285(), Environment.NewLine)
            Me._quickAccessFavoriteRenameButton.ToolTipBody = String.Format(LocalizedResources.GetText863(), Environment.NewLine)
            Me._quickAccessFavoriteUpdateButton.ToolTipBody = String.Format(LocalizedResources.GetText574(), Environment.NewLine)
            ' The web service test buttons take texts 951 and 857, and _remoteSyncAccountButton
            ' takes 1092.
            Me._testWebServiceDevButton.ToolTipBody = String.Format(LocalizedResources.GetText951(), Environment.NewLine)
            Me._testWebServiceProdButton.ToolTipBody = String.Format(LocalizedResources.GetText857(), Environment.NewLine)
            Me._remoteSyncAccountButton.ToolTipBody = String.Format(LocalizedResources.GetText1092(), Environment.NewLine)
            Me._remoteUserCreateButton.ToolTipBody = String.Format(LocalizedResources.GetText195(), Environment.NewLine)
            Me._remoteUserLoginButton.ToolTipBody = String.Format(LocalizedResources.GetText564(), Environment.NewLine)
            Me._selectAllButton.ToolTipBody = String.Format(LocalizedResources.GetText1237(), Environment.NewLine)
            Me._selectDuplicatesButton.ToolTipBody = String.Format(LocalizedResources.GetText554(), Environment.NewLine)
            Me._showDeadButton.ToolTipBody = String.Format(LocalizedResources.GetText256(), Environment.NewLine)
            Me._showDuplicatesButton.ToolTipBody = String.Format(LocalizedResources.GetText257(), Environment.NewLine)
            Me._showManageButton.ToolTipBody = String.Format(LocalizedResources.GetText571(), Environment.NewLine)
            Me._showOptionDialogButton.ToolTipBody = String.Format(LocalizedResources.GetText281(), Environment.NewLine)
            Me._showSearchButton.ToolTipBody = String.Format(LocalizedResources.GetText277(), Environment.NewLine)
            ' The close and minimize button specs reuse texts 885 and 1183. The same texts are
            ' already given to _notesSaveButton and _notesUndoButton, so both pairs show
            ' identical tooltips.
            Me._tagsSaveButton.ToolTipBody = String.Format(LocalizedResources.GetText885(), Environment.NewLine)
            Me._tagsUndoButton.ToolTipBody = String.Format(LocalizedResources.GetText1183(), Environment.NewLine)
            Me._viewColumnsButton.ToolTipBody = String.Format(LocalizedResources.GetText952(), Environment.NewLine)
            Me._viewDetailsPanelButton.ToolTipBody = String.Format(LocalizedResources.GetText1155(), Environment.NewLine)
            Me._viewThumbnailHalfButton.ToolTipBody = String.Format(LocalizedResources.GetText133(), Environment.NewLine)
            Me._viewThumbnailQuarterButton.ToolTipBody = String.Format(LocalizedResources.GetText134(), Environment.NewLine)
            Me._viewThumbnailThirdButton.ToolTipBody = String.Format(LocalizedResources.GetText135(), Environment.NewLine)
            Me._viewTreeviewPanelButton.ToolTipBody = String.Format(LocalizedResources.GetText1156(), Environment.NewLine)
            ' AppButtonToolTipBody completes the application button's tooltip, whose picture was
            ' set at the start of the method.
            Me._mainRibbon.RibbonAppButton.AppButtonToolTipBody = String.Format(LocalizedResources.GetText153(), Environment.NewLine)
            Me._themeRibbonGroupGallery.ToolTipBody = String.Format(LocalizedResources.GetText936(), Environment.NewLine)
            ' ExtraText is the secondary text a Krypton label or menu item draws beside its main
            ' text, not a tooltip. The line break from {0} therefore lands inside the visible
            ' label.
            Me._statusHeaderLabel.Values.ExtraText = String.Format(LocalizedResources.GetText1158(), Environment.NewLine)
            ' This menu item takes ToolTipText rather than ToolTipBody, the property the other
            ' items in this part use.
            Me._optionsMhtMenuItem.ToolTipText = String.Format(LocalizedResources.GetText1229(), Environment.NewLine)
            ' The print and save context menu items show their texts as ExtraText under the item
            ' caption, next to the 32 px pictures assigned earlier.
            Me._printToItemContextMenuItem.ExtraText = String.Format(LocalizedResources.GetText810(), Environment.NewLine)
            Me._printToPreviewContextMenuItem.ExtraText = String.Format(LocalizedResources.GetText268(), Environment.NewLine)
            Me._saveToMhtmlContextMenuItem.ExtraText = String.Format(LocalizedResources.GetText892(), Environment.NewLine)
            Me._utilityBackupItem.ExtraText = String.Format(LocalizedResources.GetText081(), Environment.NewLine)
            Me._utilityReIndexItem.ExtraText = String.Format(LocalizedResources.GetText833(), Environment.NewLine)
            Me._utilitySyncAccountItem.ExtraText = String.Format(LocalizedResources.GetText1092(), Environment.NewLine)
            ' The radio button group and _previewByWebArchiveRadioButton get tooltip texts 1140 and 286.
            ' _previewByImageRadioButton receives a tooltip image above but no text in this method.
            Me._previewByUrlRadioButton.ToolTipBody = String.Format(LocalizedResources.GetText1140(), Environment.NewLine)
            Me._previewByWebArchiveRadioButton.ToolTipBody = String.Format(LocalizedResources.GetText286(), Environment.NewLine)

            ' The six search option check boxes all receive text 1235 through _superToolTip, the
            ' component that gave them an icon and image earlier, so they show one shared tooltip
            ' text.
            Me._superToolTip.SetToolTip(Me._searchCaseCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me._superToolTip.SetToolTip(Me._useRegExCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me._superToolTip.SetToolTip(Me._wildcardsCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me._superToolTip.SetToolTip(Me._searchWholeWordCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me._superToolTip.SetToolTip(Me._searchHtmlCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me._superToolTip.SetToolTip(Me._searchTitleCheckBox, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))

        End Sub
    End Class
End Namespace
