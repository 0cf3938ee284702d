Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data

Namespace Dialogs
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSetSchedule
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As IContainer

    ''' <summary>
    ''' Both flags start False; nothing in this file sets them.
    ''' </summary>
    Private _isInitialized As Boolean
    ''' <summary>
    ''' Unlike the form's own DialogResult property, assigning this field does not close the dialog.
    ''' </summary>
    Private _dialogResult As DialogResult

    Private _scheduleItem As ScheduleItem
    Private _isDirty As Boolean
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may touch the controls
    ''' directly.
    ''' </summary>
    Private _timer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent returns, so any setup that reads or
    ''' writes controls must come after this call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The schedule the dialog shows and, after OK, gives back. "Use default" gives back Nothing.
    ''' Only OK writes to it, so Cancel leaves it as it was.
    ''' </summary>
    Public Property Schedule() As ScheduleItem
        Get
            Return _scheduleItem
        End Get
        Set(ByVal value As ScheduleItem)
            _scheduleItem = value
        End Set
    End Property

    ''' <summary>
    ''' False hides the minute and hour intervals, which only the page checks use.
    ''' </summary>
    Friend Property ShowWebFields() As Boolean = True

    Friend Sub PerformLoad(ByVal showWebFields As Boolean)
        Me.ShowWebFields = showWebFields
        LoadSchedule()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadSchedule()
    End Sub

    Private Function WeekDayBoxes() As KryptonCheckBox()
        Return {chkWeeklySunday, chkWeeklyMonday, chkWeeklyTuesday, chkWeeklyWednesday, chkWeeklyThursday, chkWeeklyFriday, chkWeeklySaturday}
    End Function

    Private Function MonthBoxes() As KryptonCheckBox()
        Return {chkMonthlyJan, chkMonthlyFeb, chkMonthlyMar, chkMonthlyApr, chkMonthlyMay, chkMonthlyJun, chkMonthlyJul, chkMonthlyAug, chkMonthlySep, chkMonthlyOct, chkMonthlyNov, chkMonthlyDec}
    End Function

    ''' <summary>
    ''' Each box's Tag is its day (0 Sunday) or month (0 January); the schedule keeps the upper case
    ''' English name ("MONDAY", "JAN").
    ''' </summary>
    Private Shared Function BoxKey(ByVal box As Control, ByVal isMonth As Boolean) As String
        Dim n As Integer = CInt(box.Tag)
        Return If(isMonth, Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetAbbreviatedMonthName(n + 1), CType(n, DayOfWeek).ToString()).ToUpper()
    End Function

    Private Sub LoadSchedule()
        If _scheduleItem Is Nothing Then _scheduleItem = New ScheduleItem()
        Dim s As ScheduleItem = _scheduleItem
        For Each c As Control In New Control() {optDailyMinute, nudDailyEveryNminutes, lblDailyMinutes, optDailyHour, nudDailyEveryNdays, lblHoursH}
            c.Visible = ShowWebFields
        Next
        For Each dtp As KryptonDateTimePicker In New KryptonDateTimePicker() {dtpDailyStartDate, dtpDailyStartTime, dtpWeeklyStartDate, dtpWeeklyStartTime, dtpMonthlyStartDate, dtpMonthlyStartTime, dtpOneTimeStartDate, dtpOneTimeStartTime}
            dtp.Value = s.ScheduleDateStart
        Next
        ' The daily numbers are matched by the row they sit on: minutes, hours (nudDailyEveryNdays)
        ' and days (nudDailyEveryNhours).
        optDailyMinute.Checked = s.ScheduleDailyOption = SCHEDULE_DAILY.EVERYMINUTE
        optDailyHour.Checked = s.ScheduleDailyOption = SCHEDULE_DAILY.EVERYHOUR
        optDailyDay.Checked = s.ScheduleDailyOption = SCHEDULE_DAILY.EVERYDAY
        optDailyWeek.Checked = s.ScheduleDailyOption = SCHEDULE_DAILY.EVERYWEEKDAY
        optDailyDays.Checked = s.ScheduleDailyOption = SCHEDULE_DAILY.EVERYDAYS
        nudDailyEveryNminutes.Value = s.ScheduleDailyMinutes
        nudDailyEveryNdays.Value = s.ScheduleDailyHours
        nudDailyEveryNhours.Value = s.ScheduleDailyDays
        For Each box As KryptonCheckBox In WeekDayBoxes()
            box.Checked = s.ScheduleWeeklyDays.Contains(BoxKey(box, False))
        Next
        nudWeeklyEveryNWeeks.Value = s.ScheduleWeeklyWeeks
        optMonthlyDay.Checked = s.ScheduleMonthlyOption = 0
        optMonthlyThe.Checked = s.ScheduleMonthlyOption = 1
        If s.ScheduleMonthlyDayNo > 0 Then nudMonthlyEveryNdays.Value = s.ScheduleMonthlyDayNo
        If IsNumeric(s.ScheduleMonthlyPosition) Then cmbMonthly.SelectedIndex = CInt(s.ScheduleMonthlyPosition)
        ' The day list starts on Monday, so Monday (1) is item 0 and Sunday (0) item 6.
        If Not String.IsNullOrEmpty(s.ScheduleMonthlyDay) Then cmbMonthlyDay.SelectedIndex = (CInt([Enum].Parse(GetType(DayOfWeek), s.ScheduleMonthlyDay, True)) + 6) Mod 7
        For Each box As KryptonCheckBox In MonthBoxes()
            box.Checked = s.ScheduleMonthlyMonths.Contains(BoxKey(box, True))
        Next
        optIntervalScheduleDaily.Checked = s.ScheduleOption = SCHEDULE_OPTIONS.DAILY
        optIntervalScheduleWeekly.Checked = s.ScheduleOption = SCHEDULE_OPTIONS.WEEKLY
        optIntervalScheduleMonthly.Checked = s.ScheduleOption = SCHEDULE_OPTIONS.MONTHLY
        optIntervalScheduleOneTime.Checked = s.ScheduleOption = SCHEDULE_OPTIONS.ONETIME
        ShowIntervalGroup()
    End Sub

    ''' <summary>
    ''' The chosen interval's group is moved into view and the others off the form.
    ''' </summary>
    Private Sub ShowIntervalGroup() Handles optIntervalScheduleDaily.CheckedChanged, optIntervalScheduleWeekly.CheckedChanged, optIntervalScheduleMonthly.CheckedChanged, optIntervalScheduleOneTime.CheckedChanged
        grpDaily.Left = If(optIntervalScheduleDaily.Checked, 145, -1000)
        grpWeekly.Left = If(optIntervalScheduleWeekly.Checked, 145, -1000)
        grpMonthly.Left = If(optIntervalScheduleMonthly.Checked, 145, -1000)
        grpOneTime.Left = If(optIntervalScheduleOneTime.Checked, 145, -1000)
    End Sub

    Private Sub SaveSchedule()
        Dim s As ScheduleItem = _scheduleItem
        Dim startDate, startTime As KryptonDateTimePicker
        If optIntervalScheduleWeekly.Checked Then
            s.ScheduleOption = SCHEDULE_OPTIONS.WEEKLY
            startDate = dtpWeeklyStartDate : startTime = dtpWeeklyStartTime
            s.ScheduleWeeklyDays = New Collection
            For Each box As KryptonCheckBox In WeekDayBoxes()
                If box.Checked Then s.ScheduleWeeklyDays.Add(BoxKey(box, False), BoxKey(box, False))
            Next
            s.ScheduleWeeklyWeeks = CInt(nudWeeklyEveryNWeeks.Value)
        ElseIf optIntervalScheduleMonthly.Checked Then
            s.ScheduleOption = SCHEDULE_OPTIONS.MONTHLY
            startDate = dtpMonthlyStartDate : startTime = dtpMonthlyStartTime
            s.ScheduleMonthlyOption = If(optMonthlyThe.Checked, 1, 0)
            s.ScheduleMonthlyDayNo = CInt(nudMonthlyEveryNdays.Value)
            s.ScheduleMonthlyPosition = cmbMonthly.SelectedIndex.ToString()
            If cmbMonthlyDay.SelectedIndex >= 0 Then s.ScheduleMonthlyDay = CType((cmbMonthlyDay.SelectedIndex + 1) Mod 7, DayOfWeek).ToString().ToLower()
            s.ScheduleMonthlyMonths = New Collection
            For Each box As KryptonCheckBox In MonthBoxes()
                If box.Checked Then s.ScheduleMonthlyMonths.Add(BoxKey(box, True), BoxKey(box, True))
            Next
        ElseIf optIntervalScheduleOneTime.Checked Then
            s.ScheduleOption = SCHEDULE_OPTIONS.ONETIME
            startDate = dtpOneTimeStartDate : startTime = dtpOneTimeStartTime
        Else
            s.ScheduleOption = SCHEDULE_OPTIONS.DAILY
            startDate = dtpDailyStartDate : startTime = dtpDailyStartTime
            s.ScheduleDailyOption = If(optDailyMinute.Checked, SCHEDULE_DAILY.EVERYMINUTE, If(optDailyHour.Checked, SCHEDULE_DAILY.EVERYHOUR, If(optDailyDay.Checked, SCHEDULE_DAILY.EVERYDAY, If(optDailyWeek.Checked, SCHEDULE_DAILY.EVERYWEEKDAY, SCHEDULE_DAILY.EVERYDAYS))))
            s.ScheduleDailyMinutes = CInt(nudDailyEveryNminutes.Value)
            s.ScheduleDailyHours = CInt(nudDailyEveryNdays.Value)
            s.ScheduleDailyDays = CInt(nudDailyEveryNhours.Value)
        End If
        s.ScheduleDateStart = startDate.Value.Date.Add(startTime.Value.TimeOfDay)
    End Sub

    ''' <summary>
    ''' btnCancel is the dialog's accept button (on the left, labelled OK); btnOK carries the Cancel
    ''' result and closes without saving.
    ''' </summary>
    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        SaveSchedule()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The item keeps to the default schedule: the dialog gives back Nothing.
    ''' </summary>
    Private Sub OnUseDefaultClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        _scheduleItem = Nothing
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Sets the start date and time of the button's group to now.
    ''' </summary>
    Private Sub OnCurrentTimeClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDiDeleteAll.Click, btnWeDeleteAll.Click, btnMoDeleteAllDay.Click, btnOneTimeDeleteAll.Click
        For Each dtp As KryptonDateTimePicker In DirectCast(sender, Control).Parent.Controls.OfType(Of KryptonDateTimePicker)()
            dtp.Value = Now
        Next
    End Sub

    ''' <summary>
    ''' Dispose(True) comes from an explicit Dispose or Close, and Dispose(False) from the
    ''' finalizer. Managed components are released only in the first case, because during
    ''' finalization they may already have been collected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' _components may still be Nothing if no designer component was placed in the container,
        ' so the check avoids a null reference.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call must always run, even when _components is Nothing, so that the form
        ' releases its window handle and its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
