Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Dim _optionsState As ControlEventHandler
    ''' <summary>
    ''' Declared WithEvents, so any Handles clause naming this field is attached when the field is
    ''' assigned and detached when it is replaced or set to Nothing. Assigning a new instance later
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents _copyFiles As FolderCopier

    ''' <summary>
    ''' Fields set here run before InitializeComponent, so no control on this form exists yet.
    ''' Anything built in this constructor must not read or change a control until after
    ''' InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Created before InitializeComponent, so it exists, with its Handles-based handlers
        ' attached, before any control in this form is built.
        _copyFiles = New FolderCopier

        ' The wait form is built together with this dialog and kept in _waitForm; it disposes
        ' itself when it fades out, so the next copy makes it again.
        _waitForm = New frmWait

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects may
        ' already be finalized, so they are left alone. _components stays Nothing unless the
        ' designer code registers a component, hence the check.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Always reached, so the form's window handle and child controls are released whether or
        ' not _components was ever created.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Class-level Dim declares a Private field. Windows Forms controls belong to the thread that
    ''' created them, so code running on this thread must marshal through Invoke or BeginInvoke
    ''' before touching any control on this form.
    ''' </summary>
    Dim _workerThread As System.Threading.Thread
    Dim _fadingIn As Boolean
    ''' <summary>
    ''' Held apart from the form's own DialogResult property, which closes a modal form as soon as
    ''' it is set to any value but None.
    ''' </summary>
    Dim _dialogResult As System.Windows.Forms.DialogResult
    Dim _backupSchedule As SolroRa.PeekABoo.Data.ScheduleItem
    Dim _defaultSchedule As SolroRa.PeekABoo.Data.ScheduleItem
    Dim _servicesSchedule As SolroRa.PeekABoo.Data.ScheduleItem

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. Its handler may
    ''' change form properties such as Opacity directly, but ticks stop while that thread is
    ''' blocked.
    ''' </summary>
    Dim _fadeTimer As System.Windows.Forms.Timer
    Dim _waitForm As frmWait
    Dim _runState As Defaults.CommunitySelectMode

    ''' <summary>
    ''' Starts False, like every Boolean field, until code in this class sets it.
    ''' </summary>
    Dim _pendingChange As Boolean

End Class
End Namespace
