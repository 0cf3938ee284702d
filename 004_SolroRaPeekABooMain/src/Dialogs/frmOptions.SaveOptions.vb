' Copies every option control on the dialog into the settings object from
' SettingsAccessor.GetSettings(), trims the search history, saves, then applies the chosen culture
' and may offer a restart. The other members support that save. A timer fades the form in and out
' and closes it with a stored result. The schedule button edits _servicesSchedule, which
' SaveOptions later serializes. Shared enter and leave handlers highlight whichever input control
' has focus. _pendingChange is exposed through a getter and setter pair.
#Region "Imports"

Imports System.IO
Imports System.Globalization
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data

#End Region

Namespace Dialogs

    Partial Public Class frmOptions
        Inherits KryptonForm

#Region " Private Member Variables "

#End Region

#Region " Private Methods "

        Private Sub SaveOptions()

            ' This runs before Backup_Enabled and BackUp_Location are stored further down. So
            ' turning on CheckBox50 with an empty TextBox40 saves a location built from the
            ' Personal folder path instead of an empty string.
            If CheckBox50.Checked And String.IsNullOrEmpty(TextBox40.Text) Then
                TextBox40.Text = String.Format(ResourceStrings.DecodeString(118729728), Environment.GetFolderPath(Environment.SpecialFolder.Personal))
            End If

            ' Combo boxes are stored by SelectedIndex, not by text, so reordering their items
            ' changes what an already saved number means. Nothing is persisted until the Save()
            ' call near the end.
            SettingsAccessor.GetSettings().Option_Theme = ComboBox2.SelectedIndex
            SettingsAccessor.GetSettings().Option_Thumbnail_View = ComboBox1.SelectedIndex
            SettingsAccessor.GetSettings().Option_Folder_View = ComboBox3.SelectedIndex
            SettingsAccessor.GetSettings().Option_ToolTip_Delay = NumericUpDown3.Value

            ' Both schedules are stored as the string from GetData(). _servicesSchedule is the
            ' object that OnSetScheduleClick replaces when the user edits it.
            SettingsAccessor.GetSettings().Update_Default_Schedule_Check = _defaultSchedule.GetData()
            SettingsAccessor.GetSettings().Update_Default_Services_Check = _servicesSchedule.GetData()
            SettingsAccessor.GetSettings().Option_Log_Schedule = CheckBox11.Checked
            SettingsAccessor.GetSettings().Option_Log_Detail = CheckBox5.Checked
            SettingsAccessor.GetSettings().Option_Log_Purge = ComboBox4.SelectedIndex
            SettingsAccessor.GetSettings().Option_Start_On_Windows_Startup = CheckBox4.Checked
            SettingsAccessor.GetSettings().Option_Display_Move_Dialog = UpdateCheckBox.Checked

            ' Advanced Dialog

            SettingsAccessor.GetSettings().Option_Default_Search_Settings = 0
            ' Builds a bit mask from seven check boxes, each worth a distinct power of two,
            ' starting from the 0 written just above. For example, CheckBox32, CheckBox23 and
            ' CheckBox22 checked gives 1 + 4 + 64 = 69.
            If CheckBox32.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings = 1
            End If
            If CheckBox33.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 2
            End If
            If CheckBox23.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 4
            End If
            If CheckBox26.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 8
            End If
            If CheckBox29.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 16
            End If
            If CheckBox31.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 32
            End If
            If CheckBox22.Checked Then
                SettingsAccessor.GetSettings().Option_Default_Search_Settings += 64
            End If

            SettingsAccessor.GetSettings().Search_History_Max = RetentionNumeric.Value

            ' do additional list clean-up if required
            If (SettingsAccessor.GetSettings().Search_String_List IsNot Nothing) Then
                ' Removes entries from the end until the count is no larger than the maximum, so
                ' the earliest entries are kept. With a maximum of 10 and 14 entries, the last
                ' four go. A maximum of 0 empties the list.
                Do While SettingsAccessor.GetSettings().Search_History_Max < SettingsAccessor.GetSettings().Search_String_List.Count
                    SettingsAccessor.GetSettings().Search_String_List.RemoveAt(SettingsAccessor.GetSettings().Search_String_List.Count - 1)
                Loop
            End If

            SettingsAccessor.GetSettings().Option_Notification_Time = NumericUpDown5.Value

            SettingsAccessor.GetSettings().Option_Web_Site_MaxHeight = NumericUpDown20.Value
            SettingsAccessor.GetSettings().Option_Web_Site_MaxWidth = NumericUpDown21.Value

            SettingsAccessor.GetSettings().Option_Display_Move_Dialog = CheckBox3.Checked

            SettingsAccessor.GetSettings().Option_ClearIECache = CheckBox6.Checked

            SettingsAccessor.GetSettings().Option_Display_ChangePercentage = NumericUpDown2.Value

            ' list pruning settings
            SettingsAccessor.GetSettings().Option_RecentList_Items = NumericUpDown1.Value
            SettingsAccessor.GetSettings().Option_Max_WindowsToOpen = NumericUpDown58.Value
            SettingsAccessor.GetSettings().Option_Max_Concurrent_WebCaptures = NumericUpDown4.Value

            SettingsAccessor.GetSettings().Backup_Enabled = CheckBox50.Checked
            SettingsAccessor.GetSettings().Backup_PreviewImages = CheckBox48.Checked
            SettingsAccessor.GetSettings().Backup_WebArchives = CheckBox47.Checked

            SettingsAccessor.GetSettings().Option_Menu_View_Preview = CheckBox2.Checked

            SettingsAccessor.GetSettings().Backup_Schedule = TextBox38.Text
            SettingsAccessor.GetSettings().BackUp_Location = TextBox40.Text

            ' A folder that does not exist is never stored. The ApplicationData folder is saved in
            ' its place, so a mistyped path silently reverts.
            If Not Directory.Exists(TextBox1.Text) Then
                SettingsAccessor.GetSettings().Option_Base_File_Location = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Else
                SettingsAccessor.GetSettings().Option_Base_File_Location = TextBox1.Text
            End If

            SettingsAccessor.GetSettings().Option_Advanced_WebCapture_CDO = EnableBackupCheckBox.Checked

            SettingsAccessor.GetSettings().Option_Advanced_CaptureBy_MHT = CheckBox62.Checked
            SettingsAccessor.GetSettings().Option_Advanced_Capture_MHT = CheckBox54.Checked
            ' The list is cleared and rebuilt from the grid on every save, so entries deleted from
            ' the grid disappear. Rows whose text cell is Nothing are skipped, and every stored
            ' entry is lower-cased.
            SettingsAccessor.GetSettings().Option_Advanced_WebsiteList.Clear()
            For Each row As DataGridViewRow In DataGridView56.Rows
                If row.Cells(TextColumn57.Name).Value IsNot Nothing Then
                    SettingsAccessor.GetSettings().Option_Advanced_WebsiteList.Add(row.Cells(TextColumn57.Name).Value.ToString.ToLower)
                End If
            Next


            ' The mapping is inverted: a checked CheckBox1 stores 0 and an unchecked one stores 1.
            SettingsAccessor.GetSettings().Option_Update_Notification = If(CheckBox1.Checked, 0, 1)

            SettingsAccessor.GetSettings().Option_Auto_Tags = ScheduleCheckBox.Checked
            SettingsAccessor.GetSettings().Option_Tags_Max_Words = IntervalNumeric.Value
            SettingsAccessor.GetSettings().Option_Tags_Use_First_Words = MaxCopiesNumeric.Value

            SettingsAccessor.GetSettings().Option_USB_Include_MHTFiles = AutoStartCheckBox.Checked

            ' The previous value is captured before the Select Case overwrites it, so the restart
            ' prompt below only appears when the language really changed. An index outside 0 to 5,
            ' such as -1 with nothing selected, leaves Option_Language untouched.
            Dim old_language As String = SettingsAccessor.GetSettings().Option_Language
            Select Case LanguageCombo.SelectedIndex
                Case 0
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729928)
                Case 1
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729981)
                Case 2
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729956)
                Case 3
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729967)
                Case 4
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729750)
                Case 5
                    SettingsAccessor.GetSettings().Option_Language = ResourceStrings.DecodeString(118729753)
            End Select

            ' Saving happens before the culture switch and the restart prompt. This way every
            ' chosen value is already persisted if the application exits below.
            SettingsAccessor.GetSettings().Save()

            ' if the language got changed - we have to restart the application before switching languages
            Dim strLanguage As String = SettingsAccessor.GetSettings().Option_Language.ToLower
            ' When the stored language equals the string used for index 0, the method ends here,
            ' with no culture change and no prompt.
            If strLanguage = ResourceStrings.DecodeString(118729928) Then Return

            ' Change the CultureInfo.
            LocalizedResources.SetCulture(New CultureInfo(SettingsAccessor.GetSettings().Option_Language.ToLower))

            ' An unchanged language keeps the culture just set but asks nothing. Otherwise Yes
            ' launches a new instance of the same executable and exits this one. No keeps running
            ' with the new culture already applied to LocalizedResources.
            If old_language = SettingsAccessor.GetSettings().Option_Language Then Return
            Dim dlgResults As DialogResult = KryptonMessageBox.Show(LocalizedResources.GetText449(), LocalizedResources.GetText536(), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgResults = System.Windows.Forms.DialogResult.Yes Then
                Process.Start(Application.ExecutablePath)
                Application.Exit()
                Return
            End If

        End Sub

        ''' <summary>
        ''' Each tick moves Opacity by 0.04. Fading in from 0 reaches 1.0 on the 25th tick, since 24
        ''' ticks give only 0.96, below the 0.99 threshold. Fading out relies on Form.Opacity
        ''' clamping at 0, so the exact comparison with 0.0 is reached once the value would go
        ''' negative.
        ''' </summary>
        Private Sub OnFadeTimerTick(sender As Object, e As System.EventArgs)

            ' A tick that arrives while the form is being disposed does nothing, so the opacity of
            ' a form being torn down is never set.
            If Me.Disposing Then
                Return
            End If

            If _fadingIn Then
                Me.Opacity = Me.Opacity + 0.04
                If (Me.Opacity >= 0.99) Then
                    _fadeTimer.Stop()
                    Me.Refresh()
                    ' Clearing the flag means the next time the timer is started it fades out.
                    _fadingIn = False
                End If
            Else
                Me.Opacity = Me.Opacity - 0.04

                If (Me.Opacity = 0.0) Then
                    _fadeTimer.Stop()
                    ' The stored _dialogResult is assigned before Close, so a caller of ShowDialog
                    ' receives that value rather than whatever closing would produce.
                    Me.DialogResult = _dialogResult
                    Me.Close()
                End If
            End If

        End Sub

        Private Sub OnSetScheduleClick(sender As System.Object, e As System.EventArgs) Handles BrowseButton.Click

            ' The dialog always receives a non-null schedule, created empty on first use.
            ' Cancelling leaves the _servicesSchedule reference as it was.
            Dim scheduleDialog As New frmSetSchedule
            scheduleDialog.ShowWebFields = False
            If _servicesSchedule Is Nothing Then
                _servicesSchedule = New ScheduleItem
            End If
            scheduleDialog.Schedule = _servicesSchedule
            If scheduleDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                _servicesSchedule = scheduleDialog.Schedule
                ' If the dialog hands back Nothing after OK, the schedule is rebuilt from the
                ' saved settings string. That way SaveOptions still has an object to serialize.
                If _servicesSchedule Is Nothing Then
                    PathTextBox.Text = SettingsAccessor.GetSettings().Update_Default_Services_Check
                    _servicesSchedule = New ScheduleItem
                    _servicesSchedule.SetData(SettingsAccessor.GetSettings().Update_Default_Services_Check)
                    TimeLabel.Text = _servicesSchedule.DisplayText()
                Else
                    ' PathTextBox shows the serialized schedule string and TimeLabel its readable
                    ' form, both taken from the same object.
                    PathTextBox.Text = _servicesSchedule.GetData()
                    TimeLabel.Text = _servicesSchedule.DisplayText()
                End If
            End If
        End Sub

        ''' <summary>
        ''' These controls are enabled only while CheckBox54 is checked. Their values are still
        ''' saved either way.
        ''' </summary>
        Private Sub UpdateAdvancedControls(sender As System.Object, e As System.EventArgs) Handles CheckBox54.CheckedChanged
            EnableBackupCheckBox.Enabled = CheckBox54.Checked
            CheckBox62.Enabled = CheckBox54.Checked
            Label55.Enabled = CheckBox54.Checked
            DataGridView56.Enabled = CheckBox54.Checked
        End Sub

        ''' <summary>
        ''' This empties the shared list at once, without waiting for SaveOptions. The later pruning
        ''' loop then has nothing to remove.
        ''' </summary>
        Private Sub ClearSearchHistory(sender As System.Object, e As System.EventArgs) Handles ScheduleButton.Click
            If SettingsAccessor.GetSettings().Search_String_List IsNot Nothing Then
                SettingsAccessor.GetSettings().Search_String_List.Clear()
            End If
        End Sub

        ''' <summary>
        ''' One handler serves all the listed controls. DirectCast throws if it is ever wired to a
        ''' control that is not a KryptonNumericUpDown. The focused control gets an orange border
        ''' and a light yellow background.
        ''' </summary>
        Private Sub HighlightNumericUpDownEnter(sender As Object, e As System.EventArgs) Handles NumericUpDown1.Enter, NumericUpDown2.Enter, NumericUpDown3.Enter, NumericUpDown4.Enter, NumericUpDown5.Enter, NumericUpDown20.Enter, NumericUpDown21.Enter, NumericUpDown58.Enter, RetentionNumeric.Enter, MaxCopiesNumeric.Enter, IntervalNumeric.Enter
            DirectCast(sender, KryptonNumericUpDown).StateCommon.Border.Color1 = Color.Orange
            DirectCast(sender, KryptonNumericUpDown).StateCommon.Back.Color1 = Color.LightYellow
        End Sub

        Private Sub ResetNumericUpDownLeave(sender As Object, e As System.EventArgs) Handles NumericUpDown1.Leave, NumericUpDown2.Leave, NumericUpDown3.Leave, NumericUpDown4.Leave, NumericUpDown5.Leave, NumericUpDown20.Leave, NumericUpDown21.Leave, NumericUpDown58.Leave, RetentionNumeric.Leave, MaxCopiesNumeric.Leave, IntervalNumeric.Leave
            ' Nothing here is Color.Empty, the default Color value, which removes the override set
            ' on Enter.
            DirectCast(sender, KryptonNumericUpDown).StateCommon.Border.Color1 = Nothing
            DirectCast(sender, KryptonNumericUpDown).StateCommon.Back.Color1 = Nothing

        End Sub


        ''' <summary>
        ''' This is the same focus highlight as for the numeric controls, applied through the
        ''' ComboBox sub-state that KryptonComboBox exposes.
        ''' </summary>
        Private Sub HighlightComboBoxEnter(sender As System.Object, e As System.EventArgs) Handles ComboBox1.Enter, ComboBox2.Enter, ComboBox3.Enter, ComboBox4.Enter, LanguageCombo.Enter
            DirectCast(sender, KryptonComboBox).StateCommon.ComboBox.Border.Color1 = Color.Orange
            DirectCast(sender, KryptonComboBox).StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End Sub

        Private Sub ResetComboBoxLeave(sender As System.Object, e As System.EventArgs) Handles ComboBox1.Leave, ComboBox2.Leave, ComboBox3.Leave, ComboBox4.Leave, LanguageCombo.Leave
            DirectCast(sender, KryptonComboBox).StateCommon.ComboBox.Border.Color1 = Nothing
            DirectCast(sender, KryptonComboBox).StateCommon.ComboBox.Back.Color1 = Nothing
        End Sub

        ''' <summary>
        ''' This is the same focus highlight for the text boxes, including the backup fields that
        ''' SaveOptions reads.
        ''' </summary>
        Private Sub HighlightTextBoxEnter(sender As Object, e As System.EventArgs) Handles TextBox1.Enter, TextBox7.Enter, TextBox38.Enter, TextBox40.Enter, PathTextBox.Enter
            DirectCast(sender, KryptonTextBox).StateCommon.Border.Color1 = Color.Orange
            DirectCast(sender, KryptonTextBox).StateCommon.Back.Color1 = Color.LightYellow
        End Sub

        Private Sub ResetTextBoxLeave(sender As Object, e As System.EventArgs) Handles TextBox1.Leave, TextBox7.Leave, TextBox38.Leave, TextBox40.Leave, PathTextBox.Leave
            DirectCast(sender, KryptonTextBox).StateCommon.Border.Color1 = Nothing
            DirectCast(sender, KryptonTextBox).StateCommon.Back.Color1 = Nothing
        End Sub

        ''' <summary>
        ''' _pendingChange is only read and written through these two members here. SaveOptions
        ''' neither reads nor clears it.
        ''' </summary>
        Friend Function GetPendingChange() As Boolean
            Return _pendingChange
        End Function

        Friend Sub SetPendingChange(value As Boolean)
            _pendingChange = value
        End Sub

#End Region

#Region " Delegates "

        Private Delegate Sub StatusCallback(value As String)
        Private Delegate Sub RefreshHandler()
        Friend Delegate Sub ControlEventHandler(sender As Object, e As System.EventArgs)

#End Region

    End Class

End Namespace
