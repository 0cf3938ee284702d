' Fills the options dialog in two passes: ApplyTextAndImages sets every icon, caption, tooltip and
' fixed list item on the form, and PopulateOptions then reads each stored setting from
' SettingsAccessor.GetSettings() into the matching control. Both fill ComboBox and grid lists by
' appending, and PopulateOptions overwrites some label texts and the LanguageCombo selection set
' by ApplyTextAndImages, so captions must be applied before the settings are loaded. Two handlers
' for the _copyFiles events pass status and completion back to the form through Control.Invoke.
' Stored schedules are parsed into ScheduleItem fields that drive both a raw text box and a
' readable label.
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data

Namespace Dialogs
Partial Public Class frmOptions
    Inherits KryptonForm

    ''' <summary>
    ''' NoInlining keeps ApplyTextAndImages from being inlined into a caller, so it always stays a
    ''' separate method on the call stack.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub ApplyTextAndImages()
        ' Each PictureBox gets its 32-pixel icon from the project resources; only images are
        ' assigned here, not sizes or layout.
        PictureBox3.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Theme_32
        PictureBox1.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Defaults_32
        PictureBox2.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_32
        PictureBox19.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Thumbnail_Half_32
        PictureBox30.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Search_32
        PictureBox10.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Pictures_32
        PictureBox22.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorite_Schedule_32
        PictureBox53.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorites_Backup_32
        PictureBox46.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Favorites_Restore_32
        InfoPicture.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Options_Advance_32
        ' The decoded prefix and the localized text are joined into a single format string, and
        ' the application title from My.Application.Info fills its {0} placeholder.
        Me.Text = String.Format(ResourceStrings.DecodeString(118729927) & LocalizedResources.GetText690(), My.Application.Info.Title)
        OptionsNavigator.Text = LocalizedResources.GetText695()
        Page1.Text = LocalizedResources.GetText997()
        ' For the Krypton check boxes, both Text and Values.Text receive the same string, so
        ' either property reads back the localized caption.
        UpdateCheckBox.Text = LocalizedResources.GetText255()
        UpdateCheckBox.Values.Text = LocalizedResources.GetText255()
        CheckBox1.Text = LocalizedResources.GetText265()
        CheckBox1.Values.Text = LocalizedResources.GetText265()
        Button4.Values.Text = LocalizedResources.GetText608()
        Label1.Values.Text = LocalizedResources.GetText423()
        CheckBox2.Text = LocalizedResources.GetText267()
        CheckBox2.Values.Text = LocalizedResources.GetText267()
        ' Localized templates passed through String.Format use {0} as a line break, so
        ' Environment.NewLine splits the tooltip onto two lines.
        SuperToolTip1.SetToolTip(NumericUpDown1, String.Format(LocalizedResources.GetText663(), Environment.NewLine))
        Label2.Values.Text = LocalizedResources.GetText828()
        SuperToolTip1.SetToolTip(NumericUpDown2, String.Format(LocalizedResources.GetText252(), Environment.NewLine))
        Label3.Values.Text = LocalizedResources.GetText263()
        CheckBox3.Text = LocalizedResources.GetText289()
        CheckBox3.Values.Text = LocalizedResources.GetText289()
        Label5.Values.Text = LocalizedResources.GetText131()
        CheckBox4.Text = LocalizedResources.GetText1063()
        CheckBox4.Values.Text = LocalizedResources.GetText1063()
        Label6.Values.Text = LocalizedResources.GetText048()
        Label7.Values.Text = LocalizedResources.GetText1143()
        Label82.Values.Text = LocalizedResources.GetText1125()
        Label10.Values.Text = LocalizedResources.GetText219()
        Label11.Values.Text = LocalizedResources.GetText107()
        Button3.Values.Text = LocalizedResources.GetText051()
        Label12.Values.Text = LocalizedResources.GetText1160()
        Label13.Values.Text = LocalizedResources.GetText924()
        ' Navigator pages get a tab caption through Text and, on some pages, a separate heading
        ' for their tooltip through ToolTipTitle.
        Page2.Text = LocalizedResources.GetText1200()
        Page2.ToolTipTitle = LocalizedResources.GetText1003()
        CheckBox5.Text = LocalizedResources.GetText561()
        CheckBox5.Values.Text = LocalizedResources.GetText561()
        ' Label14, Label37 and TimeLabel use the same line-break template here; PopulateOptions
        ' later sets their Text from a schedule's DisplayText.
        Label14.Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        Label15.Values.Text = LocalizedResources.GetText582()
        CheckBox6.Text = LocalizedResources.GetText150()
        CheckBox6.Values.Text = LocalizedResources.GetText150()
        Label162.Values.Text = String.Format(LocalizedResources.GetText988(), Environment.NewLine)
        Label19.Values.Text = LocalizedResources.GetText904()
        CheckBox11.Text = LocalizedResources.GetText567()
        CheckBox11.Values.Text = LocalizedResources.GetText567()
        Label122.Values.Text = String.Format(LocalizedResources.GetText786(), Environment.NewLine)
        Label132.Values.Text = LocalizedResources.GetText562()
        Label16.Values.Text = LocalizedResources.GetText596()
        Label17.Values.Text = LocalizedResources.GetText646()
        Label18.Values.Text = LocalizedResources.GetText645()
        Page3.Text = LocalizedResources.GetText906()
        RestoreLabel.Values.Text = String.Format(LocalizedResources.GetText907(), Environment.NewLine)
        NoteLabel.Values.Text = LocalizedResources.GetText152()
        ScheduleButton.Values.Text = LocalizedResources.GetText151()
        Label20.Values.Text = LocalizedResources.GetText915()
        ScheduleLabel.Values.Text = LocalizedResources.GetText586()
        CheckBox22.Text = LocalizedResources.GetText921()
        CheckBox22.Values.Text = LocalizedResources.GetText921()
        CheckBox23.Text = LocalizedResources.GetText1239()
        CheckBox23.Values.Text = LocalizedResources.GetText1239()
        Label24.Values.Text = LocalizedResources.GetText137()
        CheckBox26.Text = LocalizedResources.GetText1225()
        CheckBox26.Values.Text = LocalizedResources.GetText1225()
        Label27.Values.Text = String.Format(LocalizedResources.GetText908(), Environment.NewLine)
        Label28.Values.Text = LocalizedResources.GetText136()
        CheckBox29.Text = LocalizedResources.GetText916()
        CheckBox29.Values.Text = LocalizedResources.GetText916()
        CheckBox31.Text = LocalizedResources.GetText917()
        CheckBox31.Values.Text = LocalizedResources.GetText917()
        CheckBox32.Text = LocalizedResources.GetText576()
        CheckBox32.Values.Text = LocalizedResources.GetText576()
        CheckBox33.Text = LocalizedResources.GetText581()
        CheckBox33.Values.Text = LocalizedResources.GetText581()
        Page4.Text = LocalizedResources.GetText076()
        Page4.ToolTipTitle = LocalizedResources.GetText975()
        Label34.Values.Text = LocalizedResources.GetText079()
        Button35.Values.Text = LocalizedResources.GetText979()
        SuperToolTip1.SetToolTip(Button36, LocalizedResources.GetText949())
        Label37.Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        Label39.Values.Text = LocalizedResources.GetText987()
        Label41.Values.Text = LocalizedResources.GetText937()
        Button42.Values.Text = LocalizedResources.GetText877()
        Label43.Values.Text = LocalizedResources.GetText880()
        Label45.Values.Text = String.Format(LocalizedResources.GetText876(), Environment.NewLine)
        CheckBox47.Text = LocalizedResources.GetText082()
        CheckBox47.Values.Text = LocalizedResources.GetText082()
        CheckBox48.Text = LocalizedResources.GetText080()
        CheckBox48.Values.Text = LocalizedResources.GetText080()
        Label49.Values.Text = LocalizedResources.GetText324()
        CheckBox50.Text = LocalizedResources.GetText323()
        CheckBox50.Values.Text = LocalizedResources.GetText323()
        Label52.Values.Text = String.Format(LocalizedResources.GetText077(), Environment.NewLine)
        Page6.Text = LocalizedResources.GetText971()
        Page6.ToolTipTitle = LocalizedResources.GetText984()
        MaxCopiesLabel.Values.Text = LocalizedResources.GetText589()
        IntervalLabel.Values.Text = LocalizedResources.GetText590()
        FolderLabel.Values.Text = String.Format(LocalizedResources.GetText407(), Environment.NewLine)
        ScheduleCheckBox.Text = LocalizedResources.GetText070()
        ScheduleCheckBox.Values.Text = LocalizedResources.GetText070()
        PrefixLabel.Values.Text = LocalizedResources.GetText1109()
        TimeLabel.Values.Text = String.Format(LocalizedResources.GetText512(), Environment.NewLine)
        DateLabel.Values.Text = String.Format(LocalizedResources.GetText989(), Environment.NewLine)
        SizeLabel.Values.Text = LocalizedResources.GetText904()
        Page5.ToolTipTitle = LocalizedResources.GetText973()
        ' AutoStartCheckBox receives the same formatted text as both its super-tooltip body and
        ' its plain tooltip, plus a separate title.
        SuperToolTip1.SetSuperToolTipText(AutoStartCheckBox, String.Format(LocalizedResources.GetText999(), Environment.NewLine))
        SuperToolTip1.SetSuperToolTipTitle(AutoStartCheckBox, LocalizedResources.GetText499())
        AutoStartCheckBox.Text = LocalizedResources.GetText500()
        SuperToolTip1.SetToolTip(AutoStartCheckBox, String.Format(LocalizedResources.GetText999(), Environment.NewLine))
        AutoStartCheckBox.Values.Text = LocalizedResources.GetText500()
        ' For CheckBox54, the super-tooltip body and the plain tooltip come from different
        ' localized strings, unlike the other check boxes set up this way.
        SuperToolTip1.SetSuperToolTipText(CheckBox54, String.Format(LocalizedResources.GetText1069(), Environment.NewLine))
        SuperToolTip1.SetSuperToolTipTitle(CheckBox54, LocalizedResources.GetText325())
        CheckBox54.Text = LocalizedResources.GetText124()
        SuperToolTip1.SetToolTip(CheckBox54, LocalizedResources.GetText1000())
        CheckBox54.Values.Text = LocalizedResources.GetText124()
        Label55.Values.Text = String.Format(LocalizedResources.GetText1297(), Environment.NewLine)
        ' Sets the header of the grid column that PopulateOptions later fills with one lowercased
        ' site per row.
        TextColumn57.HeaderText = LocalizedResources.GetText1295()
        Label59.Values.Text = String.Format(LocalizedResources.GetText587(), Environment.NewLine)
        Label61.Values.Text = LocalizedResources.GetText697()
        SuperToolTip1.SetSuperToolTipText(CheckBox62, String.Format(LocalizedResources.GetText1243(), Environment.NewLine))
        SuperToolTip1.SetSuperToolTipTitle(CheckBox62, LocalizedResources.GetText1242())
        CheckBox62.Text = String.Format(LocalizedResources.GetText1232(), Environment.NewLine)
        SuperToolTip1.SetToolTip(CheckBox62, String.Format(LocalizedResources.GetText1243(), Environment.NewLine))
        CheckBox62.Values.Text = String.Format(LocalizedResources.GetText1232(), Environment.NewLine)
        DescriptionLabel.Values.Text = LocalizedResources.GetText736()
        SuperToolTip1.SetSuperToolTipText(EnableBackupCheckBox, String.Format(LocalizedResources.GetText1000(), Environment.NewLine))
        SuperToolTip1.SetSuperToolTipTitle(EnableBackupCheckBox, LocalizedResources.GetText996())
        EnableBackupCheckBox.Text = String.Format(LocalizedResources.GetText1231(), Environment.NewLine)
        SuperToolTip1.SetToolTip(EnableBackupCheckBox, String.Format(LocalizedResources.GetText1000(), Environment.NewLine))
        EnableBackupCheckBox.Values.Text = String.Format(LocalizedResources.GetText1231(), Environment.NewLine)
        PathLabel.Values.Text = String.Format(LocalizedResources.GetText039(), Environment.NewLine)
        GeneralPage.Text = LocalizedResources.GetText535()
        GeneralPage.ToolTipTitle = LocalizedResources.GetText980()
        ' The order of these six items has to match the indices chosen in the language Select Case
        ' at the end of PopulateOptions.
        LanguageCombo.Items.AddRange(New Object() {LocalizedResources.GetText071(), LocalizedResources.GetText328(), LocalizedResources.GetText461(), LocalizedResources.GetText452(), LocalizedResources.GetText1055(), LocalizedResources.GetText882()})
        ' Shows the first language entry as the default text; it is kept only when the stored
        ' language matches none of the Select Case values.
        LanguageCombo.Text = LocalizedResources.GetText071()
        VersionLabel.Values.Text = LocalizedResources.GetText535()
        Button1.Values.Text = LocalizedResources.GetText679()
        Button2.Values.Text = LocalizedResources.GetText123()
    End Sub

#Region "Load Options"

    ''' <summary>
    ''' Handles _copyFiles.UpdateStatus. Invoke runs ShowErrorMessage with the message on the thread
    ''' that owns the form and blocks the caller until it returns, so the event can be raised from a
    ''' thread that is not the UI thread.
    ''' </summary>
    Private Sub PostMessageToUi(ByVal message As String) Handles _copyFiles.UpdateStatus
        Dim d As New StatusCallback(AddressOf Me.ShowErrorMessage)
        Me.Invoke(d, New Object() {message})
    End Sub

    ''' <summary>
    ''' Handles _copyFiles.Finished in the same way, using Invoke with a RefreshHandler that takes
    ''' no arguments to run ShowSuccessMessage on the form's thread.
    ''' </summary>
    Private Sub PostUiUpdate() Handles _copyFiles.Finished
        Me.Invoke(New RefreshHandler(AddressOf ShowSuccessMessage))
    End Sub

    ''' <summary>
    ''' Copies each stored setting into its control. The combo lists are appended with Items.Add
    ''' rather than replaced, so calling this twice on one form duplicates their entries; only
    ''' DataGridView56 is cleared first.
    ''' </summary>
    Private Sub PopulateOptions()
        Dim filePath, site As String
        With ComboBox2
            .Items.Add(LocalizedResources.GetText673())
            .Items.Add(LocalizedResources.GetText674())
            .Items.Add(LocalizedResources.GetText672())
            .Items.Add(LocalizedResources.GetText669())
            .Items.Add(LocalizedResources.GetText670())
            .Items.Add(LocalizedResources.GetText668())
            .Items.Add(LocalizedResources.GetText1275())
            .Items.Add(LocalizedResources.GetText1276())
            .Items.Add(LocalizedResources.GetText1277())
            .Items.Add(LocalizedResources.GetText667())
            .Items.Add(LocalizedResources.GetText814())
        End With
        ' Eleven themes are listed, so a stored Option_Theme of 11 or more fails the Count test
        ' and falls back to index 0. For example, 4 selects the fifth entry.
        If ComboBox2.Items.Count > SettingsAccessor.GetSettings().Option_Theme Then
            ComboBox2.SelectedIndex = SettingsAccessor.GetSettings().Option_Theme
        Else
            ComboBox2.SelectedIndex = 0
        End If
        With ComboBox1
            .Items.Add(LocalizedResources.GetText468())
            .Items.Add(LocalizedResources.GetText1142())
            .Items.Add(LocalizedResources.GetText825())
        End With
        ' Only stored values 0, 1 and 2 are matched; any other value leaves ComboBox1's selection
        ' as it was.
        Select Case SettingsAccessor.GetSettings().Option_Thumbnail_View
            Case 0
                ComboBox1.SelectedIndex = 0
            Case 1
                ComboBox1.SelectedIndex = 1
            Case 2
                ComboBox1.SelectedIndex = 2
        End Select
        With ComboBox3
            .Items.Add(LocalizedResources.GetText120())
            .Items.Add(LocalizedResources.GetText121())
            .Items.Add(LocalizedResources.GetText116())
            .Items.Add(LocalizedResources.GetText117())
        End With
        ' The stored folder view goes straight into SelectedIndex with no range check, so it must
        ' be a valid index into the four items just added.
        ComboBox3.SelectedIndex = SettingsAccessor.GetSettings().Option_Folder_View
        ' Assigning a NumericUpDown Value outside its Minimum and Maximum throws
        ' ArgumentOutOfRangeException, so every numeric setting loaded here must already be within
        ' its control's range.
        NumericUpDown3.Value = SettingsAccessor.GetSettings().Option_ToolTip_Delay
        ' Each schedule is parsed from its stored string into a new ScheduleItem kept in a field.
        ' GetData fills the editable text box and DisplayText fills the readable label next to it.
        _defaultSchedule = New ScheduleItem
        _defaultSchedule.SetData(SettingsAccessor.GetSettings().Update_Default_Schedule_Check)
        TextBox7.Text = _defaultSchedule.GetData()
        Label14.Text = _defaultSchedule.DisplayText()
        ' The services schedule follows the same SetData, GetData, DisplayText pattern, writing to
        ' PathTextBox and TimeLabel.
        _servicesSchedule = New ScheduleItem
        _servicesSchedule.SetData(SettingsAccessor.GetSettings().Update_Default_Services_Check)
        PathTextBox.Text = _servicesSchedule.GetData()
        TimeLabel.Text = _servicesSchedule.DisplayText()
        CheckBox11.Checked = SettingsAccessor.GetSettings().Option_Log_Schedule
        CheckBox5.Checked = SettingsAccessor.GetSettings().Option_Log_Detail
        ' ComboBox4 has no items added in this method, so the stored purge value must be valid for
        ' whatever items it already holds.
        ComboBox4.SelectedIndex = SettingsAccessor.GetSettings().Option_Log_Purge
        CheckBox4.Checked = SettingsAccessor.GetSettings().Option_Start_On_Windows_Startup
        UpdateCheckBox.Checked = SettingsAccessor.GetSettings().Option_Display_Move_Dialog
        ' Option_Default_Search_Settings is a bit mask with one bit per check box, from 1 up to
        ' 64. For example, a stored 5 (1 + 4) checks CheckBox32 and CheckBox23 and clears the
        ' other five.
        CheckBox32.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 1) <> 0
        CheckBox33.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 2) <> 0
        CheckBox23.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 4) <> 0
        CheckBox26.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 8) <> 0
        CheckBox29.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 16) <> 0
        CheckBox31.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 32) <> 0
        CheckBox22.Checked = (SettingsAccessor.GetSettings().Option_Default_Search_Settings And 64) <> 0
        RetentionNumeric.Value = SettingsAccessor.GetSettings().Search_History_Max
        NumericUpDown5.Value = SettingsAccessor.GetSettings().Option_Notification_Time
        NumericUpDown20.Value = SettingsAccessor.GetSettings().Option_Web_Site_MaxHeight
        NumericUpDown21.Value = SettingsAccessor.GetSettings().Option_Web_Site_MaxWidth
        NumericUpDown2.Value = SettingsAccessor.GetSettings().Option_Display_ChangePercentage
        NumericUpDown1.Value = SettingsAccessor.GetSettings().Option_RecentList_Items
        NumericUpDown4.Value = SettingsAccessor.GetSettings().Option_Max_Concurrent_WebCaptures
        CheckBox3.Checked = SettingsAccessor.GetSettings().Option_Display_Move_Dialog
        CheckBox6.Checked = SettingsAccessor.GetSettings().Option_ClearIECache
        NumericUpDown58.Value = SettingsAccessor.GetSettings().Option_Max_WindowsToOpen
        CheckBox50.Checked = SettingsAccessor.GetSettings().Backup_Enabled
        CheckBox48.Checked = SettingsAccessor.GetSettings().Backup_PreviewImages
        CheckBox47.Checked = SettingsAccessor.GetSettings().Backup_WebArchives
        CheckBox2.Checked = SettingsAccessor.GetSettings().Option_Menu_View_Preview
        ' TextBox38 shows the raw stored backup schedule string, while _backupSchedule parses that
        ' same string only to give Label37 its readable text.
        TextBox38.Text = SettingsAccessor.GetSettings().Backup_Schedule
        _backupSchedule = New ScheduleItem
        _backupSchedule.SetData(SettingsAccessor.GetSettings().Backup_Schedule)
        Label37.Text = _backupSchedule.DisplayText()
        TextBox40.Text = SettingsAccessor.GetSettings().BackUp_Location
        ' The decoded format string takes the backup location as {0} to build a file path.
        ' Button42 is enabled only when File.Exists finds that file, and File.Exists returns False
        ' for an empty or invalid path or when access is denied.
        filePath = String.Format(ResourceStrings.DecodeString(118729908), TextBox40.Text)
        Button42.Enabled = IO.File.Exists(filePath)
        ' A missing or empty base file location falls back to the current user's roaming
        ' ApplicationData folder, so TextBox1 is never left blank.
        If String.IsNullOrEmpty(SettingsAccessor.GetSettings().Option_Base_File_Location) Then
            TextBox1.Text = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Else
            TextBox1.Text = SettingsAccessor.GetSettings().Option_Base_File_Location
        End If
        ' Three stored capture flags are loaded into three check boxes; EnableBackupCheckBox takes
        ' Option_Advanced_WebCapture_CDO, as the code maps it.
        EnableBackupCheckBox.Checked = SettingsAccessor.GetSettings().Option_Advanced_WebCapture_CDO
        CheckBox62.Checked = SettingsAccessor.GetSettings().Option_Advanced_CaptureBy_MHT
        CheckBox54.Checked = SettingsAccessor.GetSettings().Option_Advanced_Capture_MHT
        ' Rows are cleared before refilling so the grid shows only the stored list. Each site is
        ' lowercased as it is added, and a Nothing list would throw on For Each.
        DataGridView56.Rows.Clear()
        For Each site In SettingsAccessor.GetSettings().Option_Advanced_WebsiteList
            DataGridView56.Rows.Add(site.ToLower())
        Next
        ' The CDO and by-MHT check boxes, their label and the site grid are enabled only when
        ' CheckBox54 was loaded as checked. This sets their state once, at load time only.
        EnableBackupCheckBox.Enabled = CheckBox54.Checked
        CheckBox62.Enabled = CheckBox54.Checked
        Label55.Enabled = CheckBox54.Checked
        DataGridView56.Enabled = CheckBox54.Checked
        ' CheckBox1 is checked only when Option_Update_Notification is exactly 0. A stored 1 or 2
        ' leaves it unchecked.
        CheckBox1.Checked = SettingsAccessor.GetSettings().Option_Update_Notification = 0
        ScheduleCheckBox.Checked = SettingsAccessor.GetSettings().Option_Auto_Tags
        ' IntervalNumeric and MaxCopiesNumeric hold the tag word limits here despite their names;
        ' ScheduleCheckBox holds the auto-tags flag.
        IntervalNumeric.Value = SettingsAccessor.GetSettings().Option_Tags_Max_Words
        MaxCopiesNumeric.Value = SettingsAccessor.GetSettings().Option_Tags_Use_First_Words
        AutoStartCheckBox.Checked = SettingsAccessor.GetSettings().Option_USB_Include_MHTFiles
        ' The stored language is lowercased and compared with six decoded values, each mapped to a
        ' LanguageCombo index in the same order as the items added in ApplyTextAndImages. No match
        ' keeps the default text, and ToLower requires that Option_Language is not Nothing.
        Select Case SettingsAccessor.GetSettings().Option_Language.ToLower()
            Case ResourceStrings.DecodeString(118729928)
                LanguageCombo.SelectedIndex = 0
            Case ResourceStrings.DecodeString(118729981)
                LanguageCombo.SelectedIndex = 1
            Case ResourceStrings.DecodeString(118729956)
                LanguageCombo.SelectedIndex = 2
            Case ResourceStrings.DecodeString(118729967)
                LanguageCombo.SelectedIndex = 3
            Case ResourceStrings.DecodeString(118729750)
                LanguageCombo.SelectedIndex = 4
            Case ResourceStrings.DecodeString(118729753)
                LanguageCombo.SelectedIndex = 5
        End Select
    End Sub

#End Region

End Class
End Namespace
