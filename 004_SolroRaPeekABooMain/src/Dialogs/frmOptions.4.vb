Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data

Namespace Dialogs
Partial Public Class frmOptions
    Inherits KryptonForm

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub ApplyTextAndImages()
        GetPictureBox3().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Theme_32
        GetPictureBox1().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Defaults_32
        GetPictureBox2().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_32
        GetThumbnailPicture().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Thumbnail_Half_32
        GetSearchPicture().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Search_32
        GetPictureBox10().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Pictures_32
        GetPictureBox22().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Schedule_32
        GetPictureBox53().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorites_Backup_32
        GetRestorePicture().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorites_Restore_32
        GetInfoPicture().Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Advance_32
        ' The decoded prefix is joined to the localized format before formatting, so {0} in either
        ' part receives the application title.
        Me.Text = String.Format(ResourceStrings.DecodeString(118729927) & LocalizedResources.GetText690(), My.Application.Info.Title)
        GetOptionsNavigator().Text = LocalizedResources.GetText695()
        GetPage1().Text = LocalizedResources.GetText997()
        GetUpdateCheckBox().Text = LocalizedResources.GetText255()
        GetUpdateCheckBox().Values.Text = LocalizedResources.GetText255()
        GetUpdateNotificationCheckBox().Text = LocalizedResources.GetText265()
        GetUpdateNotificationCheckBox().Values.Text = LocalizedResources.GetText265()
        GetButton4().Values.Text = LocalizedResources.GetText608()
        GetLabel1().Values.Text = LocalizedResources.GetText423()
        GetCheckBox2().Text = LocalizedResources.GetText267()
        GetCheckBox2().Values.Text = LocalizedResources.GetText267()
        ' Texts formatted with Environment.NewLine use {0} as a line break, so one resource string
        ' can span several lines.
        GetSuperToolTip1().SetToolTip(GetNumericUpDown1(), String.Format(LocalizedResources.GetText663(), Environment.NewLine))
        GetLabel2().Values.Text = LocalizedResources.GetText828()
        GetSuperToolTip1().SetToolTip(GetNumericUpDown2(), String.Format(LocalizedResources.GetText252(), Environment.NewLine))
        GetLabel3().Values.Text = LocalizedResources.GetText263()
        GetCheckBox3().Text = LocalizedResources.GetText289()
        GetCheckBox3().Values.Text = LocalizedResources.GetText289()
        GetLabel5().Values.Text = LocalizedResources.GetText131()
        GetCheckBox4().Text = LocalizedResources.GetText1063()
        GetCheckBox4().Values.Text = LocalizedResources.GetText1063()
        GetLabel6().Values.Text = LocalizedResources.GetText048()
        GetLabel7().Values.Text = LocalizedResources.GetText1143()
        GetLabel82().Values.Text = LocalizedResources.GetText1125()
        GetLabel10().Values.Text = LocalizedResources.GetText219()
        GetLabel11().Values.Text = LocalizedResources.GetText107()
        GetButton3().Values.Text = LocalizedResources.GetText051()
        GetLabel12().Values.Text = LocalizedResources.GetText1160()
        GetLabel13().Values.Text = LocalizedResources.GetText924()
        GetPage2().Text = LocalizedResources.GetText1200()
        GetPage2().ToolTipTitle = LocalizedResources.GetText1003()
        GetCheckBox5().Text = LocalizedResources.GetText561()
        GetCheckBox5().Values.Text = LocalizedResources.GetText561()
        GetLabel14().Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        GetLabel15().Values.Text = LocalizedResources.GetText582()
        GetClearCacheCheckBox().Text = LocalizedResources.GetText150()
        GetClearCacheCheckBox().Values.Text = LocalizedResources.GetText150()
        GetLabel162().Values.Text = String.Format(LocalizedResources.GetText988(), Environment.NewLine)
        GetCaptionLabel1().Values.Text = LocalizedResources.GetText904()
        GetCheckBox11().Text = LocalizedResources.GetText567()
        GetCheckBox11().Values.Text = LocalizedResources.GetText567()
        GetLabel122().Values.Text = String.Format(LocalizedResources.GetText786(), Environment.NewLine)
        GetLabel132().Values.Text = LocalizedResources.GetText562()
        GetLabel16().Values.Text = LocalizedResources.GetText596()
        GetCaptionLabel2().Values.Text = LocalizedResources.GetText646()
        GetLabel18().Values.Text = LocalizedResources.GetText645()
        GetPage3().Text = LocalizedResources.GetText906()
        GetRestoreLabel().Values.Text = String.Format(LocalizedResources.GetText907(), Environment.NewLine)
        GetNoteLabel().Values.Text = LocalizedResources.GetText152()
        GetCaptionLabel3().Values.Text = LocalizedResources.GetText151()
        GetCaptionLabel4().Values.Text = LocalizedResources.GetText915()
        GetScheduleLabel().Values.Text = LocalizedResources.GetText586()
        GetCheckBox22().Text = LocalizedResources.GetText921()
        GetCheckBox22().Values.Text = LocalizedResources.GetText921()
        GetCheckBox23().Text = LocalizedResources.GetText1239()
        GetCheckBox23().Values.Text = LocalizedResources.GetText1239()
        GetLabel24().Values.Text = LocalizedResources.GetText137()
        GetCheckBox26().Text = LocalizedResources.GetText1225()
        GetCheckBox26().Values.Text = LocalizedResources.GetText1225()
        GetLabel27().Values.Text = String.Format(LocalizedResources.GetText908(), Environment.NewLine)
        GetLabel28().Values.Text = LocalizedResources.GetText136()
        GetCheckBox29().Text = LocalizedResources.GetText916()
        GetCheckBox29().Values.Text = LocalizedResources.GetText916()
        GetCheckBox31().Text = LocalizedResources.GetText917()
        GetCheckBox31().Values.Text = LocalizedResources.GetText917()
        GetCheckBox32().Text = LocalizedResources.GetText576()
        GetCheckBox32().Values.Text = LocalizedResources.GetText576()
        GetCheckBox33().Text = LocalizedResources.GetText581()
        GetCheckBox33().Values.Text = LocalizedResources.GetText581()
        GetPage4().Text = LocalizedResources.GetText076()
        GetPage4().ToolTipTitle = LocalizedResources.GetText975()
        GetLabel34().Values.Text = LocalizedResources.GetText079()
        GetCaptionLabel5().Values.Text = LocalizedResources.GetText979()
        GetSuperToolTip1().SetToolTip(GetButton36(), LocalizedResources.GetText949())
        GetLabel37().Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        GetLabel39().Values.Text = LocalizedResources.GetText987()
        GetLabel41().Values.Text = LocalizedResources.GetText937()
        GetButton42().Values.Text = LocalizedResources.GetText877()
        GetCaptionLabel6().Values.Text = LocalizedResources.GetText880()
        GetLabel45().Values.Text = String.Format(LocalizedResources.GetText876(), Environment.NewLine)
        GetCheckBox47().Text = LocalizedResources.GetText082()
        GetCheckBox47().Values.Text = LocalizedResources.GetText082()
        GetCheckBox48().Text = LocalizedResources.GetText080()
        GetCheckBox48().Values.Text = LocalizedResources.GetText080()
        GetLabel49().Values.Text = LocalizedResources.GetText324()
        GetBackupEnabledCheckBox().Text = LocalizedResources.GetText323()
        GetBackupEnabledCheckBox().Values.Text = LocalizedResources.GetText323()
        GetLabel52().Values.Text = String.Format(LocalizedResources.GetText077(), Environment.NewLine)
        GetPage6().Text = LocalizedResources.GetText971()
        GetPage6().ToolTipTitle = LocalizedResources.GetText984()
        GetMaxCopiesLabel().Values.Text = LocalizedResources.GetText589()
        GetIntervalLabel().Values.Text = LocalizedResources.GetText590()
        GetFolderLabel().Values.Text = String.Format(LocalizedResources.GetText407(), Environment.NewLine)
        GetAutoTagsCheckBox().Text = LocalizedResources.GetText070()
        GetAutoTagsCheckBox().Values.Text = LocalizedResources.GetText070()
        GetCaptionLabel7().Values.Text = LocalizedResources.GetText1109()
        GetTimeLabel().Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        GetDateLabel().Values.Text = String.Format(LocalizedResources.GetText989(), Environment.NewLine)
        GetSizeLabel().Values.Text = LocalizedResources.GetText904()
        GetPage5().ToolTipTitle = LocalizedResources.GetText973()
        ' The same text is registered both as a super tooltip and as a plain tooltip for this
        ' checkbox. The later tooltip blocks repeat that pairing.
        GetSuperToolTip1().SetSuperToolTipText(GetAutoStartCheckBox(), String.Format(LocalizedResources.GetText999(), Environment.NewLine))
        GetSuperToolTip1().SetSuperToolTipTitle(GetAutoStartCheckBox(), LocalizedResources.GetText499())
        GetAutoStartCheckBox().Text = LocalizedResources.GetText500()
        GetSuperToolTip1().SetToolTip(GetAutoStartCheckBox(), String.Format(LocalizedResources.GetText999(), Environment.NewLine))
        GetAutoStartCheckBox().Values.Text = LocalizedResources.GetText500()
        GetSuperToolTip1().SetSuperToolTipText(GetCheckBox54(), String.Format(LocalizedResources.GetText1069(), Environment.NewLine))
        GetSuperToolTip1().SetSuperToolTipTitle(GetCheckBox54(), LocalizedResources.GetText325())
        GetCheckBox54().Text = LocalizedResources.GetText124()
        GetSuperToolTip1().SetToolTip(GetCheckBox54(), LocalizedResources.GetText1000())
        GetCheckBox54().Values.Text = LocalizedResources.GetText124()
        GetLabel55().Values.Text = String.Format(LocalizedResources.GetText1297(), Environment.NewLine)
        GetTextColumn57().HeaderText = LocalizedResources.GetText1295()
        GetLabel59().Values.Text = String.Format(LocalizedResources.GetText587(), Environment.NewLine)
        GetLabel61().Values.Text = LocalizedResources.GetText697()
        GetSuperToolTip1().SetSuperToolTipText(GetCaptureByMhtCheckBox(), String.Format(LocalizedResources.GetText1243(), Environment.NewLine))
        GetSuperToolTip1().SetSuperToolTipTitle(GetCaptureByMhtCheckBox(), LocalizedResources.GetText1242())
        GetCaptureByMhtCheckBox().Text = String.Format(LocalizedResources.GetText1232(), Environment.NewLine)
        GetSuperToolTip1().SetToolTip(GetCaptureByMhtCheckBox(), String.Format(LocalizedResources.GetText1243(), Environment.NewLine))
        GetCaptureByMhtCheckBox().Values.Text = String.Format(LocalizedResources.GetText1232(), Environment.NewLine)
        GetDescriptionLabel().Values.Text = LocalizedResources.GetText736()
        GetSuperToolTip1().SetSuperToolTipText(GetEnableBackupCheckBox(), String.Format(LocalizedResources.GetText1000(), Environment.NewLine))
        GetSuperToolTip1().SetSuperToolTipTitle(GetEnableBackupCheckBox(), LocalizedResources.GetText996())
        GetEnableBackupCheckBox().Text = String.Format(LocalizedResources.GetText1231(), Environment.NewLine)
        GetSuperToolTip1().SetToolTip(GetEnableBackupCheckBox(), String.Format(LocalizedResources.GetText1000(), Environment.NewLine))
        GetEnableBackupCheckBox().Values.Text = String.Format(LocalizedResources.GetText1231(), Environment.NewLine)
        GetPathLabel().Values.Text = String.Format(LocalizedResources.GetText039(), Environment.NewLine)
        GetGeneralPage().Text = LocalizedResources.GetText535()
        GetGeneralPage().ToolTipTitle = LocalizedResources.GetText980()
        ' The index of each language here is the index PopulateOptions selects for a stored
        ' language code.
        GetLanguageCombo().Items.AddRange(New Object() {LocalizedResources.GetText071(), LocalizedResources.GetText328(), LocalizedResources.GetText461(), LocalizedResources.GetText452(), LocalizedResources.GetText1055(), LocalizedResources.GetText882()})
        ' Shows the first language until PopulateOptions selects the stored one.
        GetLanguageCombo().Text = LocalizedResources.GetText071()
        GetVersionLabel().Values.Text = LocalizedResources.GetText535()
        GetCaptionLabel8().Values.Text = LocalizedResources.GetText679()
        GetButton2().Values.Text = LocalizedResources.GetText123()
    End Sub

#Region "Load Options"

    ''' <summary>
    ''' Invoke runs ShowErrorMessage on the thread that owns the form and blocks the caller until it
    ''' returns. It throws if the form's handle has not been created.
    ''' </summary>
    Private Sub PostMessageToUi(ByVal _file As String)
        Dim d As New StatusCallback(AddressOf Me.ShowErrorMessage)
        Me.Invoke(d, New Object() {_file})
    End Sub

    ''' <summary>
    ''' Same marshalling as above, for the success message, with no argument.
    ''' </summary>
    Private Sub PostUiUpdate()
        Me.Invoke(New RefreshHandler(AddressOf ShowSuccessMessage))
    End Sub

    ''' <summary>
    ''' Fills the option combos and then loads every control from the current settings. Combo item
    ''' order is significant because several settings are stored as indexes into these lists.
    ''' </summary>
    Private Sub PopulateOptions()
        Dim filePath, site As String
        With GetThemeCombo()
            .Items.Add(LocalizedResources.GetText673())
            .Items.Add(LocalizedResources.GetText674())
            .Items.Add(LocalizedResources.GetText672())
            .Items.Add(LocalizedResources.GetText669())
            .Items.Add(LocalizedResources.GetText670())
            .Items.Add(LocalizedResources.GetText668())
            ' The position of each theme in this list is the value kept in Option_Theme, so
            ' inserting or reordering entries shifts saved themes.
            .Items.Add(LocalizedResources.GetText1275())
            .Items.Add(LocalizedResources.GetText1276())
            .Items.Add(LocalizedResources.GetText1277())
            .Items.Add(LocalizedResources.GetText667())
            .Items.Add(LocalizedResources.GetText814())
        End With
        ' A stored theme index at or past the number of entries added above (eleven) falls back to
        ' the first theme instead of being used as an index.
        If GetThemeCombo().Items.Count > SettingsAccessor.GetSettings().Option_Theme Then
            GetThemeCombo().SelectedIndex = SettingsAccessor.GetSettings().Option_Theme
        Else
            GetThemeCombo().SelectedIndex = 0
        End If
        With GetThumbnailViewCombo()
            .Items.Add(LocalizedResources.GetText468())
            .Items.Add(LocalizedResources.GetText1142())
            .Items.Add(LocalizedResources.GetText825())
        End With
        ' Only the values 0 to 2 are mapped. Any other stored value leaves the freshly filled
        ' combo without a new selection.
        Select Case SettingsAccessor.GetSettings().Option_Thumbnail_View
            Case 0
                GetThumbnailViewCombo().SelectedIndex = 0
            Case 1
                GetThumbnailViewCombo().SelectedIndex = 1
            Case 2
                GetThumbnailViewCombo().SelectedIndex = 2
        End Select
        With GetComboBox3()
            .Items.Add(LocalizedResources.GetText120())
            .Items.Add(LocalizedResources.GetText121())
            .Items.Add(LocalizedResources.GetText116())
            .Items.Add(LocalizedResources.GetText117())
        End With
        ' The stored folder view is used directly as an index, so it must lie between 0 and 3 to
        ' match the four items just added. An index outside the item range makes SelectedIndex
        ' throw.
        GetComboBox3().SelectedIndex = SettingsAccessor.GetSettings().Option_Folder_View
        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside the control's
        ' Minimum and Maximum. The same holds for every stored number assigned to a numeric
        ' control below.
        GetNumericUpDown3().Value = SettingsAccessor.GetSettings().Option_ToolTip_Delay
        ' Each schedule setting is loaded into its own ScheduleItem. The text box receives GetData
        ' and the label receives DisplayText from the same item.
        _defaultSchedule = New ScheduleItem
        _defaultSchedule.SetData(SettingsAccessor.GetSettings().Update_Default_Schedule_Check)
        GetTextBox7().Text = _defaultSchedule.GetData()
        GetLabel14().Text = _defaultSchedule.DisplayText()
        _servicesSchedule = New ScheduleItem
        _servicesSchedule.SetData(SettingsAccessor.GetSettings().Update_Default_Services_Check)
        GetPathTextBox().Text = _servicesSchedule.GetData()
        GetTimeLabel().Text = _servicesSchedule.DisplayText()
        GetCheckBox11().Checked = SettingsAccessor.GetSettings().Option_Log_Schedule
        GetCheckBox5().Checked = SettingsAccessor.GetSettings().Option_Log_Detail
        ' The purge setting is also used directly as an index and must be within the range of this
        ' combo's items.
        GetComboBox4().SelectedIndex = SettingsAccessor.GetSettings().Option_Log_Purge
        GetCheckBox4().Checked = SettingsAccessor.GetSettings().Option_Start_On_Windows_Startup
        ' Option_Display_Move_Dialog also sets CheckBox3 further down, so both controls start from
        ' the same value.
        GetUpdateCheckBox().Checked = SettingsAccessor.GetSettings().Option_Display_Move_Dialog
        ' Option_Default_Search_Settings is a bit set with one bit per search checkbox: 1, 2, 4,
        ' 8, 16, 32 and 64. For example, a stored 5 (1 + 4) checks CheckBox32 and CheckBox23 and
        ' clears the rest.
        GetCheckBox32().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 1) <> 0
        GetCheckBox33().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 2) <> 0
        GetCheckBox23().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 4) <> 0
        GetCheckBox26().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 8) <> 0
        GetCheckBox29().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 16) <> 0
        GetCheckBox31().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 32) <> 0
        GetCheckBox22().Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 64) <> 0
        GetRetentionNumeric().Value = SettingsAccessor.GetSettings().Search_History_Max
        GetNumericUpDown5().Value = SettingsAccessor.GetSettings().Option_Notification_Time
        GetNumericUpDown20().Value = SettingsAccessor.GetSettings().Option_Web_Site_MaxHeight
        GetNumericUpDown21().Value = SettingsAccessor.GetSettings().Option_Web_Site_MaxWidth
        GetNumericUpDown2().Value = SettingsAccessor.GetSettings().Option_Display_ChangePercentage
        GetNumericUpDown1().Value = SettingsAccessor.GetSettings().Option_RecentList_Items
        GetNumericUpDown4().Value = SettingsAccessor.GetSettings().Option_Max_Concurrent_WebCaptures
        GetCheckBox3().Checked = SettingsAccessor.GetSettings().Option_Display_Move_Dialog
        GetClearCacheCheckBox().Checked = SettingsAccessor.GetSettings().Option_ClearIECache
        GetNumericUpDown58().Value = SettingsAccessor.GetSettings().Option_Max_WindowsToOpen
        GetBackupEnabledCheckBox().Checked = SettingsAccessor.GetSettings().Backup_Enabled
        GetCheckBox48().Checked = SettingsAccessor.GetSettings().Backup_PreviewImages
        GetCheckBox47().Checked = SettingsAccessor.GetSettings().Backup_WebArchives
        GetCheckBox2().Checked = SettingsAccessor.GetSettings().Option_Menu_View_Preview
        ' The backup text box takes the raw setting string directly, while the label below takes
        ' the text from the parsed ScheduleItem.
        GetTextBox38().Text = SettingsAccessor.GetSettings().Backup_Schedule
        _backupSchedule = New ScheduleItem
        _backupSchedule.SetData(SettingsAccessor.GetSettings().Backup_Schedule)
        GetLabel37().Text = _backupSchedule.DisplayText()
        GetTextBox40().Text = SettingsAccessor.GetSettings().BackUp_Location
        ' The upload button is enabled only when the file built from the backup location exists.
        ' An empty location still yields a path, and the check runs against that path.
        filePath = String.Format(ResourceStrings.DecodeString(118729908), GetTextBox40().Text)
        GetButton42().Enabled = IO.File.Exists(filePath)
        ' A null or empty base location falls back to the user's roaming application data folder.
        If String.IsNullOrEmpty(SettingsAccessor.GetSettings().Option_Base_File_Location) Then
            GetTextBox1().Text = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Else
            GetTextBox1().Text = SettingsAccessor.GetSettings().Option_Base_File_Location
        End If
        GetEnableBackupCheckBox().Checked = SettingsAccessor.GetSettings().Option_Advanced_WebCapture_CDO
        GetCaptureByMhtCheckBox().Checked = SettingsAccessor.GetSettings().Option_Advanced_CaptureBy_MHT
        GetCheckBox54().Checked = SettingsAccessor.GetSettings().Option_Advanced_Capture_MHT
        ' Existing rows are removed first, so loading again does not duplicate sites. Each site is
        ' shown in lower case.
        GetWebsiteGrid().Rows.Clear()
        For Each site In SettingsAccessor.GetSettings().Option_Advanced_WebsiteList
            GetWebsiteGrid().Rows.Add(site.ToLower())
        Next
        ' The capture options depend on CheckBox54. This block has to come after CheckBox54 is
        ' loaded from the settings, or it would use the control's previous state.
        GetEnableBackupCheckBox().Enabled = GetCheckBox54().Checked
        GetCaptureByMhtCheckBox().Enabled = GetCheckBox54().Checked
        GetLabel55().Enabled = GetCheckBox54().Checked
        GetWebsiteGrid().Enabled = GetCheckBox54().Checked
        ' The checkbox is checked only when the stored value is 0. Any other value leaves it
        ' clear.
        GetUpdateNotificationCheckBox().Checked = SettingsAccessor.GetSettings().Option_Update_Notification = 0
        GetAutoTagsCheckBox().Checked = SettingsAccessor.GetSettings().Option_Auto_Tags
        GetIntervalNumeric().Value = SettingsAccessor.GetSettings().Option_Tags_Max_Words
        GetMaxCopiesNumeric().Value = SettingsAccessor.GetSettings().Option_Tags_Use_First_Words
        GetAutoStartCheckBox().Checked = SettingsAccessor.GetSettings().Option_USB_Include_MHTFiles
        ' The stored language is lower-cased, so matching is case-insensitive. Indexes 0 to 5
        ' follow the order of the six items added to the language combo in ApplyTextAndImages,
        ' which must therefore run first. An unmatched value leaves the first item's text set
        ' there.
        Select Case SettingsAccessor.GetSettings().Option_Language.ToLower()
            Case ResourceStrings.DecodeString(118729928)
                GetLanguageCombo().SelectedIndex = 0
            Case ResourceStrings.DecodeString(118729981)
                GetLanguageCombo().SelectedIndex = 1
            Case ResourceStrings.DecodeString(118729956)
                GetLanguageCombo().SelectedIndex = 2
            Case ResourceStrings.DecodeString(118729967)
                GetLanguageCombo().SelectedIndex = 3
            Case ResourceStrings.DecodeString(118729750)
                GetLanguageCombo().SelectedIndex = 4
            Case ResourceStrings.DecodeString(118729753)
                GetLanguageCombo().SelectedIndex = 5
        End Select
    End Sub

#End Region

End Class
End Namespace
