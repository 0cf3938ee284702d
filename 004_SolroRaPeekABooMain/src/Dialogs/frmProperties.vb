' Defines the state of a Krypton-styled properties dialog for one bookmark: the controls on its
' pages, its change-tracking fields, and the constructors that build it. The keyed constructor
' builds the controls through InitializeComponent and then loads the matching bookmark row from
' BookmarkDB into _bookmarkRow, which the dialog's other members read. The ScheduleUpdated event
' carries a single Boolean to its subscribers. Dispose releases the designer component container
' before handing off to the Krypton base form.
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL

Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Variables"

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handlers can attach through Handles clauses.
    ''' Assigning a new object to one of these fields detaches those handlers from the old object
    ''' and attaches them to the new one. Friend scope lets other code in the same assembly reach
    ''' the controls directly.
    ''' </summary>
    Friend WithEvents pnlMainForm As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents sttMain As SolroRa.ControlsV.SuperToolTip
    ''' <summary>
    ''' The navigator and the KryptonPage fields that follow are separate members, and nothing in
    ''' these declarations places a page inside the navigator. Those names must match the ones the
    ''' designer code assigns, so renaming one means changing both places.
    ''' </summary>
    Friend WithEvents tabProperties As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents tabProperites As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pnlProperties As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents tabOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pnlOptions As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents tabDetails As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabSecurity As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbURL As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' The dates come in pairs of pickers: CreatedDate, LastNotify, LastVisited and LastUpdated
    ''' each have a dsr field and a tsr field. Any change to one of these values has to account for
    ''' both fields of its pair.
    ''' </summary>
    Friend WithEvents dsrLastUpdated As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents nudVisitCount As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents dsrCreatedDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents lblCreatedDate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLastNotify As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLastVisited As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLastUpdated As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNotes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNotes As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents txtName As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents kpyLine1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents lblURL As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Line2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents lblName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVisited As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tsrCreatedDate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents dsrLastNotify As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents tsrLastNotify As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents dsrLastVisited As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents tsrLastVisited As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents tsrLastUpdated As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    ''' <summary>
    ''' Two pairs of numeric up-down and label fields exist with similar names: nudPercentChanged
    ''' with lblPercentChange, and nupPercentageChanged with lblChangePercentage. Check which
    ''' instance the handlers and the data loading actually use before editing either one.
    ''' </summary>
    Friend WithEvents nudPercentChanged As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblPercentChange As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents lblScheduleH As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIntervalDisplay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnIntervalCheck As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtInterval As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblLocation As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLocation As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents nudStarRating As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblRating As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkUpdated As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkNoSync As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents chkErrorSecurity As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSoftError As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDeadLink As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Line1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents pnlContent As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents nupPercentageChanged As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblChangePercentage As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPageText As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents lblText As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Edge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents pnlSecurity As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents txtDomain As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtUserName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDomain As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUserName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents tabTags As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents txtTags As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents lblTags As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    ''' <summary>
    ''' The context menu fields are declared apart from the text boxes. Whether a given box shows
    ''' kcmEdit depends on how the designer wires them, not on these declarations.
    ''' </summary>
    Friend WithEvents kcmEdit As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents mncEditCopy As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents mncEditCut As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents mncEditPaste As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems

    'view state tracking
    Private _currentState As PropertiesState
    ''' <summary>
    ''' Starts as False, the Boolean default, until code in the dialog sets it.
    ''' </summary>
    Private _hasChanges As Boolean
    'DialogResult variables
    Private _dialogOutcome As DialogResult
    ''' <summary>
    ''' These timers are not declared WithEvents, so a Tick handler must be attached with AddHandler
    ''' rather than a Handles clause. Both stay Nothing until they are assigned.
    ''' </summary>
    Private _updateTimer As System.Windows.Forms.Timer
    Private _notifyTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Holds the row loaded by the keyed constructor. It stays Nothing when the parameterless
    ''' constructor is used, so any code that reads it must allow for that case.
    ''' </summary>
    Private _bookmarkRow As Bookmarks.peek_bookmarksRow
    ''' <summary>
    ''' Stays Nothing until it is assigned somewhere in the dialog.
    ''' </summary>
    Private _schedule As ScheduleItem

    ''' <summary>
    ''' Raised after OK saved a changed schedule.
    ''' </summary>
    Friend Event ScheduleUpdated(ByVal enable As Boolean)

#End Region

#Region " Public Constructors"

    ''' <summary>
    ''' Builds only the controls and loads no bookmark, so _bookmarkRow stays Nothing. The designer
    ''' needs this form to create the dialog.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Builds the controls first, then fetches the bookmark whose key was passed in. The row is
    ''' only stored at this point and is not yet copied into any control.
    ''' </summary>
    Public Sub New(ByVal key As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Stores whatever GetBookmarkByKey returns for the key, unchanged, including the result
        ' for a key that matches no bookmark.
        _bookmarkRow = BookmarkDB.GetBookmarkByKey(key)

    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' _components may be Nothing when the designer added no components that need it. When
        ' disposing is False the call comes from finalization, and managed objects are left alone.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Always runs, whatever the branch above did, so the base form can release its controls
        ' and window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class

End Namespace
