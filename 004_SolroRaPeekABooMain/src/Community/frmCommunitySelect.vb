' Declares the fields and lifetime code for a Krypton-styled form that combines navigator pages,
' header groups, toolstrips, a tree view and several data grids with state for an account, a
' category, a search mode, a selection mode and a list of selected links. The constructor builds
' the controls through InitializeComponent before any other member can use them. Handlers declared
' elsewhere in the partial class attach to the WithEvents fields through Handles clauses. Dispose
' releases the component container and then hands the rest of the cleanup to the base form.
Namespace Community
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommunitySelect
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the other part of this partial class bind to these
    ''' controls, and the bindings follow a field when it is reassigned. Friend scope means any code
    ''' in the same assembly can reach the controls directly.
    ''' </summary>
    Friend WithEvents HostPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents FooterPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PageNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents DefaultPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PrimaryHeader As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ResultGrid As SolroRa.Controls.OutlookStyleControls.OutlookGrid
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FilterTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents RunButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BusyMenuItem As SolroRa.Controls.LoadingCircleToolStripMenuItem
    Friend WithEvents SecondaryHeader As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents DetailGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeyColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents CommentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecondaryToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents InfoHeader As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SummaryGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents SelectColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents GroupColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents StateColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TypeColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents FilterHeader As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ActionHeader As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ExportHeader As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ImportHeader As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents SelectHeader As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ClearHeader As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents CategoryTree As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SearchBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents ToolbarContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents StatusToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ShowAllMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This private DataSet is not assigned anywhere in this code, so it stays Nothing until code
    ''' in the other part of the class sets it.
    ''' </summary>
    Private _countries As System.Data.DataSet
    ''' <summary>
    ''' These Friend fields have no initializers, so the strings start as Nothing and the enum
    ''' fields start at their zero member until a caller in the assembly sets them.
    ''' </summary>
    Friend _searchMode As Defaults.CommunitySelection
    Friend _accountId As String
    Friend _selectedCategory As String
    Friend SelectionMode As Defaults.CommunitySelectMode
    ''' <summary>
    ''' This DateTime defaults to DateTime.MinValue until something assigns it.
    ''' </summary>
    Private _lastUpdate As DateTime
    Private _communityProxy As WSCommunityProxy
    ''' <summary>
    ''' The list is created when the instance is constructed, so it is an empty list rather than
    ''' Nothing before anything adds links.
    ''' </summary>
    Private _selectedLinks As New List(Of String)

    ''' <summary>
    ''' InitializeComponent has to run first, because every control field above stays Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only for an explicit Dispose or Close, not during finalization. The
        ' Nothing check skips the call when the container was never assigned.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own controls and
        ' handle are released after the container's components.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
