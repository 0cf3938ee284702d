' Declares the controls of a Krypton-styled schedule dialog as public WithEvents fields, along
' with a finalizer that disposes the form. The controls are eleven radio buttons, nineteen check
' boxes, two combo boxes and fourteen labels. Because each field is WithEvents, Handles clauses
' can bind to it by name. Because each field is Public, code outside the form can read or set
' these controls directly.
Namespace Dialogs
Partial Class frmSetSchedule
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Passing False to Dispose tells a standard dispose pattern that the call comes from the
    ''' finalizer, so only unmanaged resources should be released there. Managed objects may already
    ''' be finalized at that point. The empty Catch keeps any exception inside the finalizer, since
    ''' an unhandled exception on the finalizer thread terminates the process.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Assigning a different control to a WithEvents field detaches Handles-bound handlers from the
    ''' old instance and attaches them to the new one. Replacing a control through this field
    ''' therefore keeps its event wiring. Setting the field to Nothing removes that wiring.
    ''' </summary>
    Public WithEvents optIntervalScheduleDaily As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optIntervalScheduleWeekly As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optIntervalScheduleMonthly As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optIntervalScheduleOneTime As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    ''' <summary>
    ''' These seven check boxes are independent, so any combination of them, including none, can be
    ''' checked at once. Nothing declared here requires at least one to be selected.
    ''' </summary>
    Public WithEvents chkWeeklySunday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklySaturday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklyFriday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklyThursday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklyWednesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklyTuesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkWeeklyMonday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents lblWeek As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblWeeklyStartDate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblWeeklyStartEvery As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' These twelve check boxes are likewise independent fields with no grouping of their own. Any
    ''' mix of them can be checked, including all or none.
    ''' </summary>
    Public WithEvents chkMonthlyDec As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyNov As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyOct As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlySep As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyAug As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyJul As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyJun As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyMay As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyApr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyMar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyFeb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkMonthlyJan As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' Both combo boxes are Krypton wrappers. Their item lists and selection rules are not set by
    ''' these declarations.
    ''' </summary>
    Public WithEvents cmbMonthlyDay As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Public WithEvents cmbMonthly As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Public WithEvents optMonthlyThe As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optMonthlyDay As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents lblMonthlyMonth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblMonthlyStartTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents optDailyMinute As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optDailyHour As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optDailyDays As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optDailyWeek As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents optDailyDay As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Public WithEvents lblDailyMinutes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblDays As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblDailyStartDate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblDailyStartTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblOneTimeStartDate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblOneTimeStartTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblWeeklyStartTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents lblMonthlyStartDate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' This label is the last control field. A new control should be added as another Public
    ''' WithEvents field like the ones above so Handles clauses can bind to it.
    ''' </summary>
    Public WithEvents lblHoursH As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
