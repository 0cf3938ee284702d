Imports System.ComponentModel
Imports SolroRa.PeekABoo.Data

Namespace Dialogs
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSetSchedule
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As IContainer

    Friend WithEvents kgpInterval As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblIntervalOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kgpDaily As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblDailyOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kgpMonthly As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblMonthlyOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kgpWeekly As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblWeeklyOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kgpOneTime As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblOneTimeOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnUseDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents sttMain As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents txtMonthyDayNo As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents txtWeeklyWeeks As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents txtDailyMinutes As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents txtDailyDays As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents txtDailyHours As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents btnCurrentTime As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOneTimeCurrent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDailyCurrent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnWeeklyCurrent As ComponentFactory.Krypton.Toolkit.KryptonButton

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
