' Event handlers for an options dialog. They let the user pick and check a backup folder, copy the
' data folder to a new place on a worker thread, restore a database file through the owning main
' form, and edit the backup and update schedules. OnFormLoad sets the dialog up from RunState and
' GetPendingChange, fills it through PopulateOptions, and starts a fade-in on _fadeTimer. OK and
' Cancel leave the form open, store _dialogResult and restart that timer with _fadingIn cleared.
' With a pending change, Load clicks Button5, and OnUpdateScheduleClick then clicks Button2, so
' the dialog goes straight to the update schedule and ends as cancelled.
Imports System.IO

Imports SolroRa
Imports SolroRa.ControlsV.VDialog
Imports SolroRa.ControlsV.VEnum
Imports SolroRa.EntrySet.ESCore
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Resources
Imports SolroRa.PeekABoo.Main.Forms

Namespace Dialogs
Partial Public Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend Event SettingsChanged As ControlEventHandler

    Private WithEvents SettingsStore As FolderCopier

    Private Sub OnBrowseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click

        ' A folder is preselected only when the box holds an existing directory; otherwise the
        ' browser keeps its previous selection.
        If (TextBox40.Text.Length > 0) Then
            If System.IO.Directory.Exists(TextBox40.Text) Then
                FolderBrowserDialog1.SelectedPath = Me.TextBox40.Text
            End If
        End If

        If (FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' Setting the text fires OnPathChanged, which sets Button42 from its own path; the
            ' check below runs afterwards and overrides that with a path that also takes the
            ' current time and date.
            TextBox40.Text = FolderBrowserDialog1.SelectedPath

            Dim checkPath As String = String.Format(ResourceStrings.DecodeString(118730594), TextBox40.Text, Now.ToShortTimeString, Now.ToShortDateString)
            Button42.Enabled = System.IO.File.Exists(checkPath)
        End If

    End Sub

    ''' <summary>
    ''' Copies the program's page folder under the data location into the chosen folder on
    ''' _workerThread; ShowSuccessMessage then shows the chosen folder as the location.
    ''' </summary>
    Private Sub OnMoveFilesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If (FolderBrowserDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' The form and its Apply, Cancel and Move buttons stay disabled until ShowErrorMessage
            ' or ShowSuccessMessage turns them back on.
            Me.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Cursor = Cursors.WaitCursor
            ' A disposed wait form cannot be shown again, so a new one is made.
            If _waitForm.IsDisposed Then _waitForm = New frmWait
            _waitForm.Show(Me)
            ' The product name is appended on both sides: with TextBox1 at D:\Data, chosen folder
            ' E:\Store and product name App, the copy goes from D:\Data\App to E:\Store\App.
            _copyFiles.SetSourcePath(String.Format("{0}\{1}", TextBox1.Text, My.Application.Info.ProductName))
            _copyFiles.SetDestinationPath(String.Format("{0}\{1}", FolderBrowserDialog2.SelectedPath, My.Application.Info.ProductName))
            ' The copy runs off the UI thread so the wait form stays responsive; nothing here
            ' waits for it.
            _workerThread = New System.Threading.Thread(AddressOf _copyFiles.Run)
            _workerThread.Start()
        End If
    End Sub

    Private Sub OnViewFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click

        Dim checkPath As String = String.Format(ResourceStrings.DecodeString(118729908), TextBox40.Text)

        ' Checked again because the file may have gone since Button42 was enabled.
        If System.IO.File.Exists(checkPath) Then
            Dim fileInfo As System.IO.FileInfo = New System.IO.FileInfo(checkPath)
            If VDialog.Show(String.Format(LocalizedResources.GetText061(), Environment.NewLine, fileInfo.LastWriteTime.ToShortDateString, fileInfo.LastWriteTime.ToShortTimeString), LocalizedResources.GetText878(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' DirectCast requires the owner to be a frmMain; any other owner type raises an
                ' exception here.
                Dim mainform As frmMain = DirectCast(Me.Owner, frmMain)

                ' The form is re-enabled only after FileRestoreDatabase returns.
                Me.Enabled = False

                mainform.FileRestoreDatabase(checkPath, PortSelectionPanel.PortSelection.NoThreads)
                Me.Enabled = True
            End If
        Else
            VDialog.Show(LocalizedResources.GetText1021(), LocalizedResources.GetText878(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub OnConfigureScheduleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim dlgeditSchedule As New frmSetSchedule

        If (_backupSchedule Is Nothing) Then
            _backupSchedule = New ScheduleItem()
        End If

        dlgeditSchedule.Schedule = _backupSchedule
        ' btnAdd is hidden and PerformLoad is called only for the backup schedule; the update
        ' schedule editor is shown as is.
        dlgeditSchedule.btnAdd.Visible = False
        dlgeditSchedule.PerformLoad(False)

        If (dlgeditSchedule.ShowDialog = Windows.Forms.DialogResult.OK) Then
            _backupSchedule = dlgeditSchedule.Schedule

            ' When the editor hands back no schedule, the stored Backup_Schedule setting is
            ' reloaded, so TextBox38 and Label37 show the saved value instead of going blank.
            If dlgeditSchedule.Schedule Is Nothing Then
                TextBox38.Text = My.Settings.Backup_Schedule
                _backupSchedule = New ScheduleItem
                _backupSchedule.SetData(My.Settings.Backup_Schedule)
                Label37.Text = _backupSchedule.DisplayText

            Else

                TextBox38.Text = _backupSchedule.GetData

                Label37.Text = _backupSchedule.DisplayText
            End If

        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here on both
        ' paths.
        dlgeditSchedule.Dispose()
    End Sub

    Private Sub OnUpdateScheduleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dlgeditSchedule As New frmSetSchedule

        If (_defaultSchedule Is Nothing) Then
            _defaultSchedule = New ScheduleItem
        End If

        dlgeditSchedule.Schedule = _defaultSchedule

        If (dlgeditSchedule.ShowDialog = Windows.Forms.DialogResult.OK) Then
            _defaultSchedule = dlgeditSchedule.Schedule

            ' As with the backup schedule, a Nothing result falls back to the stored
            ' Update_Default_Schedule_Check setting.
            If _defaultSchedule Is Nothing Then
                TextBox7.Text = My.Settings.Update_Default_Schedule_Check

                _defaultSchedule = New ScheduleItem
                _defaultSchedule.SetData(My.Settings.Update_Default_Schedule_Check)

                Label14.Text = _defaultSchedule.DisplayText

            Else
                TextBox7.Text = _defaultSchedule.GetData

                Label14.Text = _defaultSchedule.DisplayText

            End If

        End If
        dlgeditSchedule.Dispose()
        ' With a pending change, the form is moved off-screen and ended through Button2 once
        ' the schedule editor closes.
        If GetPendingChange() Then
            Me.Left = -10000
            ' Button2 runs OnCancelClick, so the dialog ends with a Cancel result.
            Me.Button2.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Button42 is left out; its state follows whether the backup file exists.
    ''' </summary>
    Private Sub OnOptionStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox50.CheckedChanged
        ' These fields are usable only while CheckBox50 is checked.
        CheckBox48.Enabled = CheckBox50.Checked
        CheckBox47.Enabled = CheckBox50.Checked
        TextBox40.Enabled = CheckBox50.Checked
        Button36.Enabled = CheckBox50.Checked
        Button35.Enabled = CheckBox50.Checked

    End Sub

    Private Sub OnSettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Button3 saves and notifies listeners without closing the dialog.
        Me.SaveOptions()

        RaiseEvent SettingsChanged(Me, New EventArgs())

    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' HERE user clicks cancel
        _dialogResult = Windows.Forms.DialogResult.Cancel
        ' The result goes into _dialogResult rather than DialogResult, and _fadeTimer is restarted
        ' with _fadingIn cleared for the fade-out.
        _fadingIn = False
        _fadeTimer.Start()
    End Sub

    Private Sub OnOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.SaveOptions()
        RaiseEvent SettingsChanged(Me, New EventArgs())
        _dialogResult = Windows.Forms.DialogResult.OK
        _fadingIn = False
        _fadeTimer.Start()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bEnabled As Boolean = True

        Me.ApplyTextAndImages()
        ' The form starts fully transparent; the timer started below raises it.
        Me.Opacity = 0.0F

        ' With DialogResult None, clicking Button2 does not close the form at once, leaving
        ' closing to the fade-out begun in OnCancelClick.
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.None

        ' In restricted mode every control on Page4 is disabled, and bEnabled turns the backup
        ' controls off below.
        If (RunState = Defaults.CommunitySelectMode.Restricted) Then
            For Each c As Control In Me.Page4.Controls
                c.Enabled = False
            Next
            bEnabled = False
        End If

        If GetPendingChange() Then
            Me.OptionsNavigator.SelectedPage = Page2
        Else
            Me.OptionsNavigator.SelectedPage = Page1
        End If

        PopulateOptions()

        ' These run after PopulateOptions, so they override enabled states set while options are
        ' filled in; outside restricted mode the backup fields are enabled even when CheckBox50 is
        ' unchecked.
        Me.Button36.Enabled = bEnabled
        Me.Button35.Enabled = bEnabled
        Me.Button42.Enabled = bEnabled
        Me.CheckBox48.Enabled = bEnabled
        Me.CheckBox47.Enabled = bEnabled
        Me.CheckBox50.Enabled = bEnabled
        Me.TextBox40.Enabled = bEnabled

        Me.Label34.Enabled = Not bEnabled
        Me.Label34.Visible = Not bEnabled

        Me._fadingIn = True

        ' A new timer is made on each load, ticking every 10 ms.
        Me._fadeTimer = New Timer

        _fadeTimer.Interval = 10

        AddHandler _fadeTimer.Tick, New EventHandler(AddressOf OnFadeTimerTick)
        _fadeTimer.Start()

        If GetPendingChange() Then
            ' Opens the update schedule editor straight away; OnUpdateScheduleClick then cancels
            ' the dialog.
            Me.Button5.PerformClick()
        End If

    End Sub

    Private Sub OnPathChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox40.TextChanged
        ' Runs on typing and on programmatic changes; Button42 is enabled only while the formatted
        ' file exists, and an empty box is still formatted and checked.
        Dim checkPath As String = String.Format(ResourceStrings.DecodeString(118729908), TextBox40.Text)
        Button42.Enabled = System.IO.File.Exists(checkPath)
    End Sub

    Friend Sub SetRunState(ByVal value As Defaults.CommunitySelectMode)
        ' Must be called before the form loads, since OnFormLoad reads RunState once.
        RunState = value
    End Sub

    Friend Sub AddSettingsChangedHandler(ByVal handler As ControlEventHandler)
        AddHandler SettingsChanged, handler
    End Sub

    Friend Property RunState() As Defaults.CommunitySelectMode
        Get
            Return _runState
        End Get
        Set(ByVal value As Defaults.CommunitySelectMode)
            _runState = value
        End Set
    End Property

    Private Sub ShowErrorMessage(ByVal value As String)
        ' Reverses the disabling done in OnMoveFilesClick; these touch controls, so they must run
        ' on the UI thread.
        _waitForm.StartFadeOut()
        Cursor = Cursors.Default
        Me.Enabled = True
        ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1281(), Environment.NewLine, value), LocalizedResources.GetText355(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Button2.Enabled = True
        Button4.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
    End Sub

    Private Sub ShowSuccessMessage()

        _waitForm.StartFadeOut()
        Cursor = Cursors.Default
        Me.Enabled = True
        ' TextBox1 takes the chosen folder, so a later move copies from the new place.
        TextBox1.Text = FolderBrowserDialog2.SelectedPath
        ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(Me, LocalizedResources.GetText1073(), LocalizedResources.GetText610(), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Button2.Enabled = True
        Button4.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
    End Sub

End Class
End Namespace
