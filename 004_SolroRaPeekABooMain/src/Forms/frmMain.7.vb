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
        ''' Gives icons to ribbon buttons and groups, quick access toolbar buttons, tool strips,
        ''' menus, labels and picture boxes, then fills tooltip bodies and extra texts from
        ''' LocalizedResources. It only writes properties and never reads them back, so running it
        ''' again gives the same result. The texts are copied in when this runs. A later change to
        ''' the localized texts shows up only after the method runs again. Properties of the
        ''' generated My.Resources class build a new image object on every read. Each assignment
        ''' below therefore holds its own bitmap, even where the same resource name appears twice
        ''' for Image and ToolTipImage.
        ''' </summary>
        Private Sub SetRibbonImages()
            Me.GetRibbonGroupLabel().ImageSmall = AppResources.App_Zoom_In_16
            Me.GetRibbonGroupLabel().ImageLarge = AppResources.App_Zoom_In_32

            Me.GetRibbonGroup4().Image = AppResources.App_Search_16

            ' With AllowCollapsed set to False, this group stays expanded when the ribbon gets
            ' narrow instead of shrinking to a single button. Other groups can still collapse
            ' first to make room.
            Me.GetRibbonGroup4().AllowCollapsed = False

            Me.GetRibbon().RibbonAppButton.AppButtonToolTipImage = AppResources.AppButton

            ' Header button groups take a single Image. Their tooltip reuses the same 16 px
            ' picture rather than a 32 px one as the ribbon buttons do. PrimaryHeaderButtonGroup
            ' and SecondaryHeaderButtonGroup get the same options icon but different tooltip texts
            ' later on (1237 and 554).
            With Me.OpenButtonGroup()
                .Image = AppResources.App_Column_List_16
                .ToolTipImage = AppResources.App_Column_List_16
            End With
            With Me.PrimaryHeaderButtonGroup()
                .Image = AppResources.App_Options_16
                .ToolTipImage = AppResources.App_Options_16
            End With
            With Me.SecondaryHeaderButtonGroup()
                .Image = AppResources.App_Options_16
                .ToolTipImage = AppResources.App_Options_16
            End With
            ' Ribbon buttons follow one pattern. ImageLarge gets the _32 resource, ImageSmall the
            ' _16 resource, and ToolTipImage the _32 one again. The ribbon shows the large or
            ' small image depending on the size the button is laid out at, so both are set to keep
            ' the button right in every layout.
            With GetRibbonButton53()
                .ImageLarge = AppResources.App_Folder_WebSite_B32
                .ImageSmall = AppResources.App_Folder_WebSite_B16
                .ToolTipImage = AppResources.App_Folder_WebSite_B32
            End With
            With GetRibbonGroupButton5()
                .ImageLarge = AppResources.Community_TopSites_32
                .ImageSmall = AppResources.Community_TopSites_16
                .ToolTipImage = AppResources.Community_TopSites_32
            End With
            With GetRibbonGroupButton1()
                .ImageLarge = AppResources.Community_Library_32
                .ImageSmall = AppResources.Community_Library_16
                .ToolTipImage = AppResources.Community_Library_32
            End With
            With GetRibbonButton51()
                .ImageLarge = AppResources.App_Community_Join_32
                .ImageSmall = AppResources.App_Community_Join_16
                .ToolTipImage = AppResources.App_Community_Join_32
            End With
            ' SecondaryRibbonGroupButton and GetRibbonSecondAction receive identical logon images
            ' and later identical tooltip text 564. A change to one should be repeated on the
            ' other, or the two entries will look different.
            With SecondaryRibbonGroupButton()
                .ImageLarge = AppResources.App_User_Logon32
                .ImageSmall = AppResources.App_User_Logon16
                .ToolTipImage = AppResources.App_User_Logon32
            End With
            With GetRibbonSecondAction()
                .ImageLarge = AppResources.App_User_Logon32
                .ImageSmall = AppResources.App_User_Logon16
                .ToolTipImage = AppResources.App_User_Logon32
            End With
            ' PrimaryRibbonGroupButton and GetRibbonFirstAction are paired the same way. Both get
            ' the add images here and tooltip text 195 further down.
            With PrimaryRibbonGroupButton()
                .ImageLarge = AppResources.App_Community_Add_32
                .ImageSmall = AppResources.App_Community_Add_16
                .ToolTipImage = AppResources.App_Community_Add_32
            End With
            With GetRibbonFirstAction()
                .ImageLarge = AppResources.App_Community_Add_32
                .ImageSmall = AppResources.App_Community_Add_16
                .ToolTipImage = AppResources.App_Community_Add_32
            End With
            With GetRibbonGroupButton7()
                .ImageLarge = AppResources.App_Community_Learn_32
                .ImageSmall = AppResources.App_Community_Learn_16
                .ToolTipImage = AppResources.App_Community_Learn_32
            End With
            With GetRibbonGroupButtonThree()
                .ImageLarge = AppResources.App_Account_Sync_32
                .ImageSmall = AppResources.App_Account_Sync_16
                .ToolTipImage = AppResources.App_Account_Sync_32
            End With
            With rbtnFacebookPostToFacebook
                .ImageLarge = AppResources.App_Community_Up_32
                .ImageSmall = AppResources.App_Community_Up_16
                .ToolTipImage = AppResources.App_Community_Up_32
            End With
            With rbtnFacebookDeletePosts
                .ImageLarge = AppResources.App_Community_Delete_32
                .ImageSmall = AppResources.App_Community_Delete_16
                .ToolTipImage = AppResources.App_Community_Delete_32
            End With

            With GetRibbonButton54()
                .ImageLarge = AppResources.App_Community_Refresh_32
                .ImageSmall = AppResources.App_Community_Refresh_16
                .ToolTipImage = AppResources.App_Community_Refresh_32
            End With
            With GetRibbonButton12()
                .ImageLarge = AppResources.Edit_Copy_32
                .ImageSmall = AppResources.Edit_Copy_16
                .ToolTipImage = AppResources.Edit_Copy_32
            End With
            ' Only the small and tooltip images are set for this button. Its ImageLarge keeps
            ' whatever value it already had, so a large layout of this button does not show
            ' Edit_Cut_32 through this method.
            With GetRibbonButton11()
                .ImageSmall = AppResources.Edit_Cut_16
                .ToolTipImage = AppResources.Edit_Cut_32
            End With
            With GetRibbonButton09()
                .ImageLarge = AppResources.Edit_Paste_32
                ' Edit_Paste has no size suffix and fills the small image slot here. The same
                ' resource is used again for a ribbon group image and for AboutMenuItem further
                ' down.
                .ImageSmall = AppResources.Edit_Paste
                .ToolTipImage = AppResources.Edit_Paste_32
            End With
            With GetRibbonGroupButton2()
                .ImageLarge = AppResources.Favorite_AddURL_32
                .ImageSmall = AppResources.Favorite_AddURL_16
                .ToolTipImage = AppResources.Favorite_AddURL_32
            End With
            With GetRibbonGroupButton32()
                .ImageLarge = AppResources.Favorite_AddFolder_32
                .ImageSmall = AppResources.Favorite_AddFolder_16
                .ToolTipImage = AppResources.Favorite_AddFolder_32
            End With
            With TertiaryRibbonGroupButton()
                .ImageLarge = AppResources.App_Notify_32
                .ImageSmall = AppResources.App_Notify_16
                .ToolTipImage = AppResources.App_Notify_32
            End With
            ' The application menu item, btnAppAddFavoriteFolder and the two quick access buttons
            ' below repeat the add URL and add folder icons of GetRibbonGroupButton2 and
            ' GetRibbonGroupButton32. Replacing one of these icons means updating all of those
            ' places.
            Me.GetMenuItem2().Image = AppResources.Favorite_AddURL_16
            Me.btnAppAddFavoriteFolder.Image = AppResources.Favorite_AddFolder_16
            ' Quick access toolbar buttons take one 16 px Image, plus a 32 px ToolTipImage for the
            ' larger tooltip picture.
            With Me.GetQatButton1()
                .Image = AppResources.Favorite_AddURL_16
                .ToolTipImage = AppResources.Favorite_AddURL_32
            End With
            With Me.GetQatButton2()
                .Image = AppResources.Favorite_AddFolder_16
                .ToolTipImage = AppResources.Favorite_AddFolder_32
            End With


            ' The small and large images come from differently named resources: Favorite_Note_16
            ' and Favorite_Notes_32, singular and plural. Keep both names in mind when renaming
            ' resources.
            With GetRibbonButtonSix()
                .ImageLarge = AppResources.Favorite_Notes_32
                .ImageSmall = AppResources.Favorite_Note_16
                .ToolTipImage = AppResources.Favorite_Notes_32
            End With
            With btnFavoriteDeleteHome
                .ImageLarge = AppResources.Favorite_Delete_32
                .ImageSmall = AppResources.Favorite_Delete_16
                .ToolTipImage = AppResources.Favorite_Delete_32
            End With
            With GetRibbonButton03()
                .ImageLarge = AppResources.App_Email_Favorite_32
                .ImageSmall = AppResources.App_Email_Favorite_16
                .ToolTipImage = AppResources.App_Email_Favorite_32
            End With

            With GetRibbonButton24()
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With

            With GetRibbonButton29()
                .ImageLarge = AppResources.App_Hide_32
                .ImageSmall = AppResources.App_Hide_16
                .ToolTipImage = AppResources.App_Hide_32
            End With
            With GetRibbonButtonOne()
                .ImageLarge = AppResources.Favorite_View_32
                .ImageSmall = AppResources.Favorite_View_16
                .ToolTipImage = AppResources.Favorite_View_32
            End With
            With GetRibbonGroupButton()
                .ImageLarge = AppResources.Favorite_Changes_32
                .ImageSmall = AppResources.Favorite_Changes_16
                .ToolTipImage = AppResources.Favorite_Changes_32
            End With
            With GetRibbonSixthAction()
                .ImageLarge = AppResources.Favorite_Sync_Browser_32
                .ImageSmall = AppResources.Favorite_Sync_Browser_16
                .ToolTipImage = AppResources.Favorite_Sync_Browser_32
            End With
            ' GetRibbonButton06 and GetRibbonButton05 get the same print preview images. Only
            ' GetRibbonButton05 receives a tooltip text (812) further down.
            With GetRibbonButton06()
                .ImageLarge = AppResources.App_Print_Preview_32
                .ImageSmall = AppResources.App_Print_Preview_16
                .ToolTipImage = AppResources.App_Print_Preview_32
            End With
            With GetRibbonButton05()
                .ImageLarge = AppResources.App_Print_Preview_32
                .ImageSmall = AppResources.App_Print_Preview_16
                .ToolTipImage = AppResources.App_Print_Preview_32
            End With
            With GetRibbonGroupButton9()
                .ImageLarge = AppResources.App_Folder_Export_32
                .ImageSmall = AppResources.App_Folder_Export_16
                .ToolTipImage = AppResources.App_Folder_Export_32
            End With
            With GetRibbonGroupButton8()
                .ImageLarge = AppResources.App_Print_Options_32
                .ImageSmall = AppResources.App_Print_Options_16
                .ToolTipImage = AppResources.App_Print_Options_32
            End With
            With GetRibbonButton25()
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With
            With GetRibbonButtonThree()
                .ImageLarge = AppResources.Favorite_Rename_32
                .ImageSmall = AppResources.Favorite_Rename_16
                .ToolTipImage = AppResources.Favorite_Rename_32
            End With
            With GetRibbonButtonFive()
                .ImageLarge = AppResources.Favorite_Schedule_32
                .ImageSmall = AppResources.Favorite_Schedule_16
                .ToolTipImage = AppResources.Favorite_Schedule_32
            End With
            With rbtnGoFavoriteAToZView
                .ImageLarge = AppResources.App_Folder_AToZ_32
                .ImageSmall = AppResources.App_Folder_AToZ_16
                .ToolTipImage = AppResources.App_Folder_AToZ_32
            End With
            With GetRibbonButton15()
                .ImageLarge = AppResources.App_Folder_Dir_32
                .ImageSmall = AppResources.App_Folder_Dir_16
                .ToolTipImage = AppResources.App_Folder_Dir_32
            End With
            With GetRibbonButton17()
                .ImageLarge = AppResources.App_Folder_WebSite_32
                .ImageSmall = AppResources.App_Folder_WebSite_16
                .ToolTipImage = AppResources.App_Folder_WebSite_32
            End With
            With GetRibbonFourthAction()
                .ImageLarge = AppResources.App_Folder_Tag_32
                .ImageSmall = AppResources.App_Folder_Tag_16
                .ToolTipImage = AppResources.App_Folder_Tag_32
            End With
            ' GetRibbonButton21 and 22 carry the same start and stop images as
            ' GetRibbonGroupButton13 and 14 further down. They also share tooltip texts 572 and
            ' 573. Keep the two pairs in step when changing either one.
            With GetRibbonButton21()
                .ImageLarge = AppResources.App_Update_Start_32
                .ImageSmall = AppResources.App_Update_Start_16
                .ToolTipImage = AppResources.App_Update_Start_32
            End With
            With GetRibbonButton22()
                .ImageLarge = AppResources.App_Update_Stop_32
                .ImageSmall = AppResources.App_Update_Stop_16
                .ToolTipImage = AppResources.App_Update_Stop_32
            End With
            With GetRibbonButtonFour()
                .ImageLarge = AppResources.Favorite_Update_32
                .ImageSmall = AppResources.Favorite_Update_16
                .ToolTipImage = AppResources.Favorite_Update_32
            End With
            With GetRibbonButton28()
                .ImageLarge = AppResources.App_Network_Online_32
                .ImageSmall = AppResources.App_Network_Online_16
                .ToolTipImage = AppResources.App_Network_Online_32
            End With
            With GetRibbonGroupButton10()
                .ImageLarge = AppResources.App_Help_32
                .ImageSmall = AppResources.App_Help_16
                .ToolTipImage = AppResources.App_Help_32
            End With
            With GetRibbonGroupButton08()
                .ImageLarge = AppResources.App_Update_32
                .ImageSmall = AppResources.App_Update_16
                .ToolTipImage = AppResources.App_Update_32
            End With
            With GetRibbonGroupButton07()
                .ImageLarge = AppResources.App_Buy_32
                .ImageSmall = AppResources.App_Buy_16
                .ToolTipImage = AppResources.App_Buy_32
            End With
            With GetRibbonGroupButton11()
                .ImageLarge = AppResources.App_Register_32
                .ImageSmall = AppResources.App_Register_16
                .ToolTipImage = AppResources.App_Register_32
            End With
            With GetRibbonGroupButton12()
                .ImageLarge = AppResources.App_Register_Code_32
                .ImageSmall = AppResources.App_Register_Code_16
                .ToolTipImage = AppResources.App_Register_Code_32
            End With
            With rbtnGoReportBug
                .ImageLarge = AppResources.App_Bug_32
                .ImageSmall = AppResources.App_Bug_16
                .ToolTipImage = AppResources.App_Bug_32
            End With
            With GetRibbonGroupButton05()
                .ImageLarge = AppResources.App_Email_SendFeedback_32
                .ImageSmall = AppResources.App_Email_SendFeedback_16
                .ToolTipImage = AppResources.App_Email_SendFeedback_32
            End With
            With GetRibbonGroupButton09()
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            With GetRibbonGroupButton62()
                .ImageLarge = AppResources.App_Upgrade_32
                .ImageSmall = AppResources.App_Upgrade_16
                .ToolTipImage = AppResources.App_Upgrade_32
            End With

            ' GetToolStripButtonFifth uses App_Multi_Select, a resource without a size suffix.
            Me.GetToolStripButtonFifth().Image = AppResources.App_Multi_Select


            Me.GetAppMenuButton02().Image = AppResources.App_Close_16
            Me.GetAppMenuButton01().Image = AppResources.App_Options_Defaults_16
            Me.AppMenuButton().Image = AppResources.App_Hide_16

            With GetIeOptionsButton()
                .ImageLarge = AppResources.App_IE_32
                .ImageSmall = AppResources.App_IE_16
                .ToolTipImage = AppResources.App_IE_32
            End With
            With GetFirefoxOptionsButton()
                .ImageLarge = AppResources.App_Firefox_32
                .ImageSmall = AppResources.App_Firefox_16
                .ToolTipImage = AppResources.App_Firefox_32
            End With
            With GetChromeOptionsButton()
                .ImageLarge = AppResources.App_Chrome_32
                .ImageSmall = AppResources.App_Chrome_16
                .ToolTipImage = AppResources.App_Chrome_32
            End With
            With GetRibbonGroupButton13()
                .ImageLarge = AppResources.App_Update_Start_32
                .ImageSmall = AppResources.App_Update_Start_16
                .ToolTipImage = AppResources.App_Update_Start_32
            End With
            With GetRibbonGroupButton14()
                .ImageLarge = AppResources.App_Update_Stop_32
                .ImageSmall = AppResources.App_Update_Stop_16
                .ToolTipImage = AppResources.App_Update_Stop_32
            End With
            With GetRibbonGroupButton16()
                .ImageLarge = AppResources.App_Usb_32
                .ImageSmall = AppResources.App_Usb_16
                .ToolTipImage = AppResources.App_Usb_32
            End With
            With GetRibbonGroupButton15()
                .ImageLarge = AppResources.App_Log_32
                .ImageSmall = AppResources.App_Log_16
                .ToolTipImage = AppResources.App_Log_32
            End With
            ' The browser options group gets a 32 px image, while the other group images in this
            ' method use 16 px variants.
            Me.GetBrowserOptionsGroup().Image = AppResources.App_Filter_32
            Me.TertiaryContextMenuItem().Image = AppResources.App_Log_32
            With GetRibbonGroupButton42()
                .ImageLarge = AppResources.Favorite_Reindex_32
                .ImageSmall = AppResources.Favorite_Reindex_16
                .ToolTipImage = AppResources.Favorite_Reindex_32
            End With

            Me.btnPreviewDocNormalSpec.Image = AppResources.App_Doc_Dif_Normal_16
            Me.ClearButtonGroup().Image = AppResources.App_Doc_Fit_Height_16
            Me.btnPreviewDocFitWidthSpec.Image = AppResources.App_Doc_Fit_Width_16

            ' The remaining quick access buttons follow the same rule: a 16 px Image and a 32 px
            ' ToolTipImage, each set on its own line.
            Me.GetRibbonQATButton2().Image = AppResources.Favorite_Changes_16
            Me.GetRibbonQATButton2().ToolTipImage = AppResources.Favorite_Changes_32

            Me.GetQatButton02().Image = AppResources.Favorite_Delete_16
            Me.GetQatButton02().ToolTipImage = AppResources.Favorite_Delete_32

            Me.GetQatButton01().Image = AppResources.Favorite_View_16
            Me.GetQatButton01().ToolTipImage = AppResources.Favorite_View_32

            Me.GetRibbonQatButton().Image = AppResources.App_Hide_16
            Me.GetRibbonQatButton().ToolTipImage = AppResources.App_Hide_32

            ' The background image is set on StateNormal only. In any other state the grid uses
            ' that state's own background settings, so this search-folder picture is not shown
            ' there unless those states are set as well.
            Me.DataGrid().StateNormal.Background.Image = AppResources.App_Search_Folder_128
            Me.GetPictureBoxFive().Image = AppResources.App_Page_NoImage_128
            Me.GetQatButton03().Image = AppResources.Favorite_Rename_16
            Me.GetQatButton03().ToolTipImage = AppResources.Favorite_Rename_32

            Me.btnFavoritesQATUpdateBar.Image = AppResources.Favorite_Update_16
            Me.btnFavoritesQATUpdateBar.ToolTipImage = AppResources.Favorite_Update_32

            With GetRibbonGroupButton4()
                .ImageLarge = AppResources.App_Options_Defaults_32
                .ImageSmall = AppResources.App_Options_Defaults_16
                .ToolTipImage = AppResources.App_Options_Defaults_32
            End With
            With GetRibbonGroupButton03()
                .ImageLarge = AppResources.Favorites_Dead_32
                .ImageSmall = AppResources.Favorites_Dead_16
                .ToolTipImage = AppResources.Favorites_Dead_32
            End With
            With GetRibbonGroupButton02()
                .ImageLarge = AppResources.Favorites_Duplicates_32
                .ImageSmall = AppResources.Favorites_Duplicates_16
                .ToolTipImage = AppResources.Favorites_Duplicates_32
            End With
            With GetRibbonGroupButton01()
                .ImageLarge = AppResources.Favorites_Manage_32
                .ImageSmall = AppResources.Favorites_Manage_16
                .ToolTipImage = AppResources.Favorites_Manage_32
            End With
            With GetRibbonGroupButton04()
                .ImageLarge = AppResources.Favorites_Search_32
                .ImageSmall = AppResources.Favorites_Search_16
                .ToolTipImage = AppResources.Favorites_Search_32
            End With
            With GetRibbonGroupButton18()
                .ImageLarge = AppResources.App_Thumbnail_Half_32
                .ImageSmall = AppResources.App_Thumbnail_Half_16
                .ToolTipImage = AppResources.App_Thumbnail_Half_32
            End With
            With GetRibbonGroupButton17()
                .ImageLarge = AppResources.SocialSync32
                .ImageSmall = AppResources.SocialSync16
                .ToolTipImage = AppResources.SocialSync32
            End With
            With GetRibbonGroupButton19()
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            With GetRibbonGroupButton20()
                .ImageLarge = AppResources.Favorite_WebSite_32
                .ImageSmall = AppResources.Favorite_WebSite_16
                .ToolTipImage = AppResources.Favorite_WebSite_32
            End With
            ' These tool strip buttons use the 24 px variants. The exception is
            ' GetToolStripButtonFourth, which gets the 16 px tag image.
            Me.GetToolStripButtonSecondary().Image = AppResources.App_Folder_AToZ_24
            Me.kvFavoriteQATDirBrowser.Image = AppResources.App_Folder_Dir_24
            Me.GetToolStripButtonTertiary().Image = AppResources.App_Folder_WebSite_24
            Me.GetToolStripButtonFourth().Image = AppResources.App_Folder_Tag_16

            With btnFavoriteLayoutDetails
                .ImageLarge = AppResources.App_Column_List_32
                .ImageSmall = AppResources.App_Column_List_16
                .ToolTipImage = AppResources.App_Column_List_32
            End With
            With GetRibbonButton34()
                .ImageLarge = AppResources.App_Bottom_Panel_32
                .ImageSmall = AppResources.App_Bottom_Panel_16
                .ToolTipImage = AppResources.App_Bottom_Panel_32
            End With
            With GetRibbonActionButton()
                .ImageLarge = AppResources.App_Windows_32
                .ImageSmall = AppResources.App_Windows_16
                .ToolTipImage = AppResources.App_Windows_32
            End With
            With btnFavoriteLayoutViewBar
                .ImageLarge = AppResources.App_Left_Panel_32
                .ImageSmall = AppResources.App_Left_Panel_16
                .ToolTipImage = AppResources.App_Left_Panel_32
            End With
            With btnFavoriteLayoutTilesHalfPage
                .ImageLarge = AppResources.App_Thumbnail_Half_32
                .ImageSmall = AppResources.App_Thumbnail_Half_16
                .ToolTipImage = AppResources.App_Thumbnail_Half_32
            End With
            With GetRibbonButton42()
                .ImageLarge = AppResources.App_Thumbnail_Thrid_32
                .ImageSmall = AppResources.App_Thumbnail_Thrid_16
                .ToolTipImage = AppResources.App_Thumbnail_Thrid_32
            End With
            With GetRibbonButton43()
                .ImageLarge = AppResources.App_Thumbnail_Quater_32
                .ImageSmall = AppResources.App_Thumbnail_Quater_16
                .ToolTipImage = AppResources.App_Thumbnail_Quater_32
            End With
            With btnFavoriteLayoutHideListFilters
                .ImageLarge = AppResources.App_Resize_Up_32
                .ImageSmall = AppResources.App_Resize_Up_16
                .ToolTipImage = AppResources.App_Resize_Up_32
            End With

            ' Each document icon is given to two tool strip buttons. For example,
            ' GetToolStripButtonTwo and GetToolStripButton3 both get fit height, and
            ' GetToolStripButtonSix and GetToolStripButton7 both get print. An icon change here
            ' has to be made on both members of each pair.
            Me.GetToolStripButtonEleven().Image = AppResources.App_Browser_Next_16
            Me.GetToolStripButtonTen().Image = AppResources.App_Browser_Previous_16
            Me.GetToolStripButtonTwo().Image = AppResources.App_Doc_Fit_Height_16
            Me.GetToolStripButton3().Image = AppResources.App_Doc_Fit_Height_16
            Me.GetToolStripButtonThree().Image = AppResources.App_Doc_Fit_Width_16
            Me.GetToolStripButton4().Image = AppResources.App_Doc_Fit_Width_16
            Me.GetToolStripButtonOne().Image = AppResources.App_Doc_Dif_Normal_16
            Me.GetToolStripButton22().Image = AppResources.App_Doc_Dif_Normal_16
            Me.GetToolStripButton1().Image = AppResources.App_Search_16
            Me.GetToolStripButtonEight().Image = AppResources.Web_Forward_16
            Me.btnBrowserBack.Image = AppResources.Web_Back_16
            Me.GetToolStripButtonSix().Image = AppResources.App_Print_16
            Me.GetToolStripButton7().Image = AppResources.App_Print_16
            Me.GetToolStripButtonSeven().Image = AppResources.App_Print_Preview_16
            Me.GetToolStripButton8().Image = AppResources.App_Print_Preview_16
            Me.GetToolStripButtonFour().Image = AppResources.App_Zoom_In_16
            Me.GetToolStripButton5().Image = AppResources.App_Zoom_In_16
            Me.GetToolStripButtonFive().Image = AppResources.App_Zoom_Out_16
            Me.GetToolStripButton6().Image = AppResources.App_Zoom_Out_16
            ' Each search control gets the same 16 px icon and 24 px folder search image. Their
            ' tooltip texts are set at the very end of the method, after all images.
            With Me.GetSuperToolTip()
                .SetSuperToolTipIcon(Me.SeptenaryCheckBox(), AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.SeptenaryCheckBox(), AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.btnGoWebSiteFavoritesSearch, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.btnGoWebSiteFavoritesSearch, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.QuinaryCheckBox(), AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.QuinaryCheckBox(), AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.btnGoWebSiteTagSearch, AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.btnGoWebSiteTagSearch, AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.SenaryCheckBox(), AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.SenaryCheckBox(), AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.SecondaryCheckBox(), AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.SecondaryCheckBox(), AppResources.App_Folder_Search_24)
                .SetSuperToolTipIcon(Me.TertiaryCheckBox(), AppResources.App_Search_16)
                .SetSuperToolTipImage(Me.TertiaryCheckBox(), AppResources.App_Folder_Search_24)

                ' These three controls get the 16 px help icon. Only SupportLink also receives an
                ' image, the 32 px schedule picture.
                .SetSuperToolTipIcon(Me.btnFavoriteChangeWebSiteURL, AppResources.App_Help_16)
                .SetSuperToolTipIcon(Me.SupportLink(), AppResources.App_Help_16)
                .SetSuperToolTipIcon(Me.PageNavigator(), AppResources.App_Help_16)
                .SetSuperToolTipImage(Me.SupportLink(), AppResources.Favorite_Schedule_32)
            End With
            ' This button gets large and small offline images but no ToolTipImage. Its tooltip
            ' keeps whatever image it had before this call.
            With GetRibbonGroupButton3()
                .ImageLarge = AppResources.App_Network_Offline_32
                .ImageSmall = AppResources.App_Network_Offline_16
            End With
            ' The title bar button spec takes its image through ValuesPrimary rather than an Image
            ' property of its own.
            Me.btnOptionTitleBarInfoImage.ValuesPrimary.Image = AppResources.App_Info_16
            With GetRibbonGroupButtonTwo()
                .ImageLarge = AppResources.View_Detail_Grid_32
                .ToolTipImage = AppResources.View_Detail_Grid_32
                .ImageSmall = AppResources.View_Detail_Grid_16
            End With
            With GetRibbonGroupButtonOne()
                .ImageLarge = AppResources.View_Thumbnail_32
                .ToolTipImage = AppResources.View_Thumbnail_32
                .ImageSmall = AppResources.View_Thumbnail_16
            End With
            With rbtnFavoriteViewHome
                .ImageSmall = AppResources.App_View_Carousel_16
                .ToolTipImage = AppResources.App_View_Carousel_32
                .ImageLarge = AppResources.App_View_Carousel_32
            End With
            ' GetRibbonGroupButton72 gets only the small and tooltip carousel images.
            ' rbtnFavoriteViewHome above also receives ImageLarge.
            Me.GetRibbonGroupButton72().ImageSmall = AppResources.App_View_Carousel_16
            Me.GetRibbonGroupButton72().ToolTipImage = AppResources.App_View_Carousel_32
            Me.GetRibbonGroupButtonTwo().ToolTipImage = AppResources.View_Detail_Grid_32
            Me.GetRibbonGroupButtonOne().ToolTipImage = AppResources.View_Thumbnail_32
            ' GetRibbonGroupButton6 and GetRibbonGroupButton52 repeat the detail grid and
            ' thumbnail images of GetRibbonGroupButtonTwo and GetRibbonGroupButtonOne. A change to
            ' those icons belongs in both places.
            With GetRibbonGroupButton6()
                .ToolTipImage = AppResources.View_Detail_Grid_32
                .ImageLarge = AppResources.View_Detail_Grid_32
                .ImageSmall = AppResources.View_Detail_Grid_16
            End With
            With GetRibbonGroupButton52()
                .ToolTipImage = AppResources.View_Thumbnail_32
                .ImageLarge = AppResources.View_Thumbnail_32
                .ImageSmall = AppResources.View_Thumbnail_16
            End With
            ' All five picture boxes show the same gray Favorite_Manage_Gray image.
            Me.LogoPictureBox().Image = AppResources.Favorite_Manage_Gray
            Me.IconPictureBox().Image = AppResources.Favorite_Manage_Gray
            Me.GetPictureBoxTwo().Image = AppResources.Favorite_Manage_Gray
            Me.GetPictureBoxThree().Image = AppResources.Favorite_Manage_Gray
            Me.GetPictureBoxFour().Image = AppResources.Favorite_Manage_Gray

            Me.qhLabel.Values.Image = AppResources.Favorite_Page_16
            Me.GetHeader().Values.Image = AppResources.Favorite_Note_16
            Me.FileMenuItem().Image = AppResources.Favorite_Note_16
            ' Context menu entries in this block take 32 px images. The tool strip menu items
            ' further down take 16 px ones.
            Me.GetContextMenuItem02().Image = AppResources.App_Print_32
            Me.GetContextMenuItem01().Image = AppResources.Favorite_SaveOn_32
            Me.GetContextMenuItem03().Image = AppResources.App_Options_Pictures_32

            Me.GetContextMenuItem04().Image = AppResources.App_Doc_MHT_32
            Me.GetContextMenuItem05().Image = AppResources.App_Doc_Normal_32
            Me.GetContextMenuItem().Image = AppResources.App_Print_32
            Me.GetContextMenuItem2().Image = AppResources.App_Print_Preview_32
            ' btnFavoritesPageErrorLog gets only a tooltip image, at 16 px, unlike the 32 px
            ' tooltip images given to the ribbon buttons.
            Me.btnFavoritesPageErrorLog.ToolTipImage = AppResources.App_Save_Log_16
            Me.GetContextMenuItemTwo().Image = AppResources.App_Option_Form_32
            Me.GetContextMenuItemThree().Image = AppResources.Favorites_Backup_32
            Me.GetContextMenuItemFour().Image = AppResources.Favorites_Restore_32
            Me.GetContextMenuItem22().Image = AppResources.Favorite_Reindex_32
            Me.GetImportMenuItem().Image = AppResources.Bookmarks_Import_32
            Me.btnOptionsPageBroweserFavlistExport.Image = AppResources.Bookmarks_Export_32

            ' The radio buttons and radio button group get only 32 px tooltip images here. The 16
            ' px display view image goes to the ribbon group next to them.
            Me.GetRibbonRadioButton39().ToolTipImage = AppResources.Display_View_32
            Me.RadioButtonGroup().ToolTipImage = AppResources.Display_View_32
            Me.GetRibbonRadioButton38().ToolTipImage = AppResources.Display_View_32
            Me.GetRibbonGroup36().Image = AppResources.Display_View_16

            Me.btnPrintSmall.Image = AppResources.App_Print_16
            Me.GetRibbonGroup072().Image = AppResources.Edit_Paste
            Me.GetRibbonGroup18().Image = AppResources.Favorites_ViewBy_16
            Me.GetRibbonGroup35().Image = AppResources.Favorites_ViewBy_16
            Me.GetRibbonGroup44().Image = AppResources.App_Theme_16
            With Me.GetRibbonGroupGallery()
                .ToolTipImage = AppResources.App_Theme_32
                .ImageLarge = AppResources.App_Theme_32
            End With
            ' The application button shows the 32 px folder image. Its tooltip image was set
            ' separately near the top of this method, from the AppButton resource. The two
            ' properties do not affect each other.
            Me.GetRibbon().RibbonAppButton.AppButtonImage = AppResources.App_Folder_Dir_32
            Me.btnGoWebsiteRecentlyVisited.Image = AppResources.App_RecentList_32
            Me.GetContextMenuItem1().Image = AppResources.App_RecentList_Viewed_32
            Me.GetContextMenuItem4().Image = AppResources.App_RecentChanged_32
            Me.GetContextMenuItem5().Image = AppResources.App_RecentList_Used_32
            Me.GetContextMenuItem6().Image = AppResources.App_RecentList_Updated_32

            ' The detail labels take 16 px images through Values.Image, next to the label text.
            Me.GetLabelOne().Values.Image = AppResources.App_Web_Folder_16
            Me.kLinkUpdated.Values.Image = AppResources.Favorite_Last_Updated_16
            Me.SubtitleLabel().Values.Image = AppResources.Favorite_Last_Visited_16
            Me.CountLabel().Values.Image = AppResources.Favorite_SaveOn_16
            Me.kLinkWebLink.Values.Image = AppResources.Favorite_URL_16
            Me.AuthorLabel().Values.Image = AppResources.Favorite_WebSite_16
            Me.SizeLabel().Values.Image = AppResources.Favorite_Location_16
            Me.VersionLabel().Values.Image = AppResources.Favorite_TimesVisited_16

            ' HelpLink and SupportLink also take their images through Values.Image. SupportLink
            ' shows the 16 px schedule image here and the 32 px one in its tooltip.
            Me.HelpLink().Values.Image = AppResources.App_Info_16
            Me.SupportLink().Values.Image = AppResources.Favorite_Schedule_16

            Me.ToolsMenuItem().Image = AppResources.Edit_Copy_16
            Me.btnFavoritesPageInfoCut.Image = AppResources.Edit_Cut_16
            Me.AboutMenuItem().Image = AppResources.Edit_Paste

            Me.ViewMenuItem().Image = AppResources.Web_Stop_16
            Me.ExitMenuItem().Image = AppResources.Favorite_View_16
            Me.GetToolStripMenuItem().Image = AppResources.Favorite_Changes_16
            Me.btnFavoriteRenameHome.Image = AppResources.Favorite_Rename_16
            Me.btnFavoritesPageInfoScheduled.Image = AppResources.Favorite_Schedule_16
            Me.ListMenuItem().Image = AppResources.Favorite_Update_16
            Me.PrintMenuItem().Image = AppResources.Favorites_ViewBy_16
            Me.GetToolStripMenuItem2().Image = AppResources.Favorite_Properties_16
            ' The three browser page menu items use the App_Page_ resources. The view menu items
            ' further down use the plain App_IE, App_Chrome and App_Firefox icons.
            Me.GetMenuItemQuaternary().Image = AppResources.App_Page_Chrome_16
            Me.GetMenuItemTertiary().Image = AppResources.App_Page_Firefox_16
            Me.GetMenuItemSecondary().Image = AppResources.App_Page_IE_16
            Me.GetMenuItemFifth().Image = AppResources.App_Community_Up_16
            Me.GetToolStripButton52().Image = AppResources.App_Close_16
            Me.GetToolStripButton2().Image = AppResources.App_Doc_Dif_Add_16
            Me.GetToolStripButton().Image = AppResources.App_Doc_Dif_Removed_16
            Me.GetToolStripButton42().Image = AppResources.App_Doc_Dif_Normal_16
            Me.GetToolStripButton32().Image = AppResources.App_Doc_Dif_Replaced_16
            ' Status labels show the 16 px icons that match the dead link, duplicate, manage,
            ' network and sync ribbon buttons above.
            Me.GetStatusLabelOne().Image = AppResources.Favorites_Dead_16
            Me.btnFavoritesDuplicates.Image = AppResources.Favorites_Duplicates_16
            Me.GetStatusLabelThree().Image = AppResources.Favorites_Manage_16
            Me.GetStatusLabelFive().Image = AppResources.App_Network_Online_16
            Me.GetStatusLabelFour().Image = AppResources.SocialSync16
            Me.GetHeader().Values.Image = AppResources.Favorite_Note_16
            Me.btnFacebookViewPosts.Image = AppResources.SocialSync32
            Me.PrimaryContextMenuItem().Image = AppResources.App_Community_Refresh_32
            Me.SecondaryContextMenuItem().Image = AppResources.App_Account_Sync_32
            Me.GetViewIeMenuItem().Image = AppResources.App_IE_16
            Me.GetViewChromeMenuItem().Image = AppResources.App_Chrome_16
            Me.GetViewFirefoxMenuItem().Image = AppResources.App_Firefox_16
            Me.FilterFavoriteTable.Image = AppResources.App_Filter_16

            ' Each localized text goes through String.Format with Environment.NewLine as argument
            ' {0}, so every {0} in a translation becomes a line break in the tooltip body. A
            ' translation with a stray literal brace, or with a placeholder above {0} such as {1},
            ' makes String.Format throw FormatException. That exception ends this method, and
            ' every tooltip after the failing line stays as it was before the call.
            Me.OpenButtonGroup().ToolTipBody = String.Format(LocalizedResources.GetText1234(), Environment.NewLine)
            ' Several text numbers are shared between controls. 572 and 573 go to both start and
            ' stop pairs, and 574 to GetRibbonButtonFour and btnFavoritesQATUpdateBar. 195 and 564
            ' go to the two add and logon pairs, 885 and 1183 to two button spec pairs, and 1092
            ' to GetRibbonGroupButtonThree and SecondaryContextMenuItem. Editing one of these
            ' texts changes every control that uses it.
            Me.GetRibbonGroupButton1().ToolTipBody = String.Format(LocalizedResources.GetText035(), Environment.NewLine)
            Me.GetRibbonButton53().ToolTipBody = String.Format(LocalizedResources.GetText682(), Environment.NewLine)
            Me.GetRibbonButton51().ToolTipBody = String.Format(LocalizedResources.GetText523(), Environment.NewLine)
            Me.GetRibbonGroupButton7().ToolTipBody = String.Format(LocalizedResources.GetText1262(), Environment.NewLine)
            Me.GetRibbonButton54().ToolTipBody = String.Format(LocalizedResources.GetText1206(), Environment.NewLine)
            Me.GetRibbonGroupButton5().ToolTipBody = String.Format(LocalizedResources.GetText025(), Environment.NewLine)
            Me.PrimaryRibbonGroupButton().ToolTipBody = String.Format(LocalizedResources.GetText195(), Environment.NewLine)
            Me.SecondaryRibbonGroupButton().ToolTipBody = String.Format(LocalizedResources.GetText564(), Environment.NewLine)
            Me.GetRibbonButton03().ToolTipBody = String.Format(LocalizedResources.GetText322(), Environment.NewLine)
            Me.GetRibbonGroupButton9().ToolTipBody = String.Format(LocalizedResources.GetText403(), Environment.NewLine)
            Me.GetRibbonButton29().ToolTipBody = String.Format(LocalizedResources.GetText478(), Environment.NewLine)
            Me.GetRibbonGroupButton2().ToolTipBody = String.Format(LocalizedResources.GetText018(), Environment.NewLine)
            Me.GetRibbonGroupButton32().ToolTipBody = String.Format(LocalizedResources.GetText023(), Environment.NewLine)
            Me.GetRibbonButtonOne().ToolTipBody = String.Format(LocalizedResources.GetText284(), Environment.NewLine)
            Me.GetRibbonGroupButton().ToolTipBody = String.Format(LocalizedResources.GetText1270(), Environment.NewLine)
            Me.GetRibbonButton05().ToolTipBody = String.Format(LocalizedResources.GetText812(), Environment.NewLine)
            Me.GetRibbonGroupButton8().ToolTipBody = String.Format(LocalizedResources.GetText959(), Environment.NewLine)
            Me.GetRibbonButton25().ToolTipBody = String.Format(LocalizedResources.GetText280(), Environment.NewLine)
            Me.GetRibbonButtonThree().ToolTipBody = String.Format(LocalizedResources.GetText862(), Environment.NewLine)
            Me.GetRibbonButtonFive().ToolTipBody = String.Format(LocalizedResources.GetText992(), Environment.NewLine)
            Me.rbtnGoFavoriteAToZView.ToolTipBody = String.Format(LocalizedResources.GetText299(), Environment.NewLine)
            Me.GetRibbonButton15().ToolTipBody = String.Format(LocalizedResources.GetText302(), Environment.NewLine)
            Me.GetRibbonFourthAction().ToolTipBody = String.Format(LocalizedResources.GetText291(), Environment.NewLine)
            Me.GetRibbonButton17().ToolTipBody = String.Format(LocalizedResources.GetText293(), Environment.NewLine)
            Me.GetRibbonButton21().ToolTipBody = String.Format(LocalizedResources.GetText572(), Environment.NewLine)
            Me.GetRibbonButton22().ToolTipBody = String.Format(LocalizedResources.GetText573(), Environment.NewLine)
            Me.GetRibbonSixthAction().ToolTipBody = String.Format(LocalizedResources.GetText1085(), Environment.NewLine)
            Me.GetRibbonButtonFour().ToolTipBody = String.Format(LocalizedResources.GetText574(), Environment.NewLine)
            Me.GetRibbonButton28().ToolTipBody = String.Format(LocalizedResources.GetText1157(), Environment.NewLine)
            Me.GetRibbonGroupButton10().ToolTipBody = String.Format(LocalizedResources.GetText275(), Environment.NewLine)
            Me.GetRibbonGroupButton08().ToolTipBody = String.Format(LocalizedResources.GetText1141(), Environment.NewLine)
            Me.GetRibbonGroupButton07().ToolTipBody = String.Format(LocalizedResources.GetText1328(), Environment.NewLine)
            Me.GetRibbonGroupButton11().ToolTipBody = String.Format(LocalizedResources.GetText283(), Environment.NewLine)
            Me.GetRibbonGroupButton12().ToolTipBody = String.Format(LocalizedResources.GetText683(), Environment.NewLine)
            Me.rbtnGoReportBug.ToolTipBody = String.Format(LocalizedResources.GetText868(), Environment.NewLine)
            Me.GetRibbonGroupButton05().ToolTipBody = String.Format(LocalizedResources.GetText320(), Environment.NewLine)
            Me.GetRibbonGroupButton62().ToolTipBody = String.Format(LocalizedResources.GetText1211(), Environment.NewLine)
            Me.GetButtonSpec().ToolTipBody = String.Format(LocalizedResources.GetText430(), Environment.NewLine)
            Me.btnFavoritesPageErrorLog.ToolTipBody = String.Format(LocalizedResources.GetText885(), Environment.NewLine)
            Me.GetButtonSpecTwo().ToolTipBody = String.Format(LocalizedResources.GetText1183(), Environment.NewLine)
            Me.GetRibbonGroupButton13().ToolTipBody = String.Format(LocalizedResources.GetText572(), Environment.NewLine)
            Me.GetRibbonGroupButton14().ToolTipBody = String.Format(LocalizedResources.GetText573(), Environment.NewLine)
            Me.GetRibbonGroupButton16().ToolTipBody = String.Format(LocalizedResources.GetText1095(), Environment.NewLine)
            Me.GetRibbonGroupButton42().ToolTipBody = String.Format(LocalizedResources.GetText832(), Environment.NewLine)
            ' This text is assigned as it stands, without the String.Format step its neighbours
            ' use. A {0} in this translation is therefore shown literally instead of being turned
            ' into a line break.
            Me.btnPreviewDocNormalSpec.ToolTipBody = LocalizedResources.GetText282()
            Me.ClearButtonGroup().ToolTipBody = String.Format(LocalizedResources.GetText902(), Environment.NewLine)
            Me.btnPreviewDocFitWidthSpec.ToolTipBody = String.Format(LocalizedResources.GetText903(), Environment.NewLine)
            Me.GetRibbonQATButton2().ToolTipBody = String.Format(LocalizedResources.GetText1269(), Environment.NewLine)
            Me.GetQatButton02().ToolTipBody = String.Format(LocalizedResources.GetText229(), Environment.NewLine)
            Me.GetRibbonQatButton().ToolTipBody = String.Format(LocalizedResources.GetText475(), Environment.NewLine)
            Me.GetQatButton1().ToolTipBody = String.Format(LocalizedResources.GetText020(), Environment.NewLine)
            Me.GetQatButton2().ToolTipBody = String.Format(LocalizedResources.GetText021(), Environment.NewLine)
            Me.GetQatButton01().ToolTipBody = String.Format(LocalizedResources.GetText285(), Environment.NewLine)
            Me.GetQatButton03().ToolTipBody = String.Format(LocalizedResources.GetText863(), Environment.NewLine)
            Me.btnFavoritesQATUpdateBar.ToolTipBody = String.Format(LocalizedResources.GetText574(), Environment.NewLine)
            Me.rbtnFacebookPostToFacebook.ToolTipBody = String.Format(LocalizedResources.GetText951(), Environment.NewLine)
            Me.rbtnFacebookDeletePosts.ToolTipBody = String.Format(LocalizedResources.GetText857(), Environment.NewLine)
            Me.GetRibbonGroupButtonThree().ToolTipBody = String.Format(LocalizedResources.GetText1092(), Environment.NewLine)
            Me.GetRibbonFirstAction().ToolTipBody = String.Format(LocalizedResources.GetText195(), Environment.NewLine)
            Me.GetRibbonSecondAction().ToolTipBody = String.Format(LocalizedResources.GetText564(), Environment.NewLine)
            Me.PrimaryHeaderButtonGroup().ToolTipBody = String.Format(LocalizedResources.GetText1237(), Environment.NewLine)
            Me.SecondaryHeaderButtonGroup().ToolTipBody = String.Format(LocalizedResources.GetText554(), Environment.NewLine)
            Me.GetRibbonGroupButton03().ToolTipBody = String.Format(LocalizedResources.GetText256(), Environment.NewLine)
            Me.GetRibbonGroupButton02().ToolTipBody = String.Format(LocalizedResources.GetText257(), Environment.NewLine)
            Me.GetRibbonGroupButton01().ToolTipBody = String.Format(LocalizedResources.GetText571(), Environment.NewLine)
            Me.GetRibbonGroupButton4().ToolTipBody = String.Format(LocalizedResources.GetText281(), Environment.NewLine)
            Me.GetRibbonGroupButton04().ToolTipBody = String.Format(LocalizedResources.GetText277(), Environment.NewLine)
            ' The close and minimize button specs reuse texts 885 and 1183. The same texts are
            ' already given to btnFavoritesPageErrorLog and GetButtonSpecTwo, so both pairs show
            ' identical tooltips.
            Me.GetCloseButtonSpec().ToolTipBody = String.Format(LocalizedResources.GetText885(), Environment.NewLine)
            Me.GetMinimizeButtonSpec().ToolTipBody = String.Format(LocalizedResources.GetText1183(), Environment.NewLine)
            Me.btnFavoriteLayoutDetails.ToolTipBody = String.Format(LocalizedResources.GetText952(), Environment.NewLine)
            Me.GetRibbonButton34().ToolTipBody = String.Format(LocalizedResources.GetText1155(), Environment.NewLine)
            Me.btnFavoriteLayoutTilesHalfPage.ToolTipBody = String.Format(LocalizedResources.GetText133(), Environment.NewLine)
            Me.GetRibbonButton43().ToolTipBody = String.Format(LocalizedResources.GetText134(), Environment.NewLine)
            Me.GetRibbonButton42().ToolTipBody = String.Format(LocalizedResources.GetText135(), Environment.NewLine)
            Me.btnFavoriteLayoutViewBar.ToolTipBody = String.Format(LocalizedResources.GetText1156(), Environment.NewLine)
            Me.GetRibbon().RibbonAppButton.AppButtonToolTipBody = String.Format(LocalizedResources.GetText153(), Environment.NewLine)
            Me.GetRibbonGroupGallery().ToolTipBody = String.Format(LocalizedResources.GetText936(), Environment.NewLine)
            ' ExtraText is the secondary text of a Krypton label or menu item. A {0} in these
            ' translations adds line breaks to that secondary text, not to the main caption.
            Me.GetLabelTwo().Values.ExtraText = String.Format(LocalizedResources.GetText1158(), Environment.NewLine)
            Me.GetMenuItem3().ToolTipText = String.Format(LocalizedResources.GetText1229(), Environment.NewLine)
            Me.GetContextMenuItem().ExtraText = String.Format(LocalizedResources.GetText810(), Environment.NewLine)
            Me.GetContextMenuItem2().ExtraText = String.Format(LocalizedResources.GetText268(), Environment.NewLine)
            Me.GetContextMenuItem04().ExtraText = String.Format(LocalizedResources.GetText892(), Environment.NewLine)
            Me.GetContextMenuItemThree().ExtraText = String.Format(LocalizedResources.GetText081(), Environment.NewLine)
            Me.GetContextMenuItem22().ExtraText = String.Format(LocalizedResources.GetText833(), Environment.NewLine)
            Me.SecondaryContextMenuItem().ExtraText = String.Format(LocalizedResources.GetText1092(), Environment.NewLine)
            ' The radio button group and GetRibbonRadioButton39 get tooltip texts 1140 and 286.
            ' GetRibbonRadioButton38 receives a tooltip image above but no text in this method.
            Me.RadioButtonGroup().ToolTipBody = String.Format(LocalizedResources.GetText1140(), Environment.NewLine)
            Me.GetRibbonRadioButton39().ToolTipBody = String.Format(LocalizedResources.GetText286(), Environment.NewLine)

            ' All six controls receive text 1235, and each call formats its own copy. Changing the
            ' resource text once changes all six tooltips. These are the controls that received
            ' the search icon and folder-search image near the top of the tooltip block.
            Me.GetSuperToolTip().SetToolTip(Me.SeptenaryCheckBox(), String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me.GetSuperToolTip().SetToolTip(Me.QuinaryCheckBox(), String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me.GetSuperToolTip().SetToolTip(Me.btnGoWebSiteTagSearch, String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me.GetSuperToolTip().SetToolTip(Me.SenaryCheckBox(), String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me.GetSuperToolTip().SetToolTip(Me.SecondaryCheckBox(), String.Format(LocalizedResources.GetText1235(), Environment.NewLine))
            Me.GetSuperToolTip().SetToolTip(Me.TertiaryCheckBox(), String.Format(LocalizedResources.GetText1235(), Environment.NewLine))

        End Sub
    End Class
End Namespace
