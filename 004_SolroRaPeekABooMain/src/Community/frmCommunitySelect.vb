Namespace Community
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommunitySelect
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to a WithEvents field automatically detaches Handles-clause
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents pnlHost As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents sttMain As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents tabMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents tabLibrary As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents khgLibrarySearch As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents khgLibrarySelection As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tabTopSites As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabPersonal As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents khgPersonalSelect As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnSelectAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnSelectNone As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnViewFolder As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnViewAtoZ As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnViewWebSite As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnStopUpdate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblHeading As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbrMain As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnUpdate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents colTopWSLinks As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colTopWSCountry As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colTopWSCategories As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colTopWSSelect As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents tscLibrarySelected As System.Windows.Forms.ToolStripContainer
    Friend WithEvents colLibrarySearchRegion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibraryDisplay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibrarySearchCriteria As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents colLibrarySearchName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tscLibrarySearch As System.Windows.Forms.ToolStripContainer
    Friend WithEvents mncLibraryAllRegions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvLibrarySearch As SolroRa.Controls.OutlookStyleControls.OutlookGrid
    Friend WithEvents tsLibrarySearch As System.Windows.Forms.ToolStrip
    Friend WithEvents txtLibrarySearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbLibrarySearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLibraryRegion As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbLibraryCriteriaAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents lcrSearchBusy As SolroRa.Controls.LoadingCircleToolStripMenuItem
    Friend WithEvents dgvLibrarySelected As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents tsLibrarySelected As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbLibraryRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents khgTopWebsitesSelection As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents lblInstructions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dgvTopWebSite As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents trvBookmarks As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents imgTreeview As System.Windows.Forms.ImageList

    Private _countries As System.Data.DataSet
    Friend _searchMode As Defaults.CommunitySelection
    Friend _accountId As String
    Friend _selectedCategory As String
    Friend SelectionMode As Defaults.CommunitySelectMode
    ''' <summary>
    ''' This stays DateTime.MinValue until something assigns it, so a comparison against it before
    ''' the first update sees the earliest possible date.
    ''' </summary>
    Private _lastUpdate As DateTime
    Private _communityProxy As WSCommunityProxy
    ''' <summary>
    ''' This list is created with the form, so it is never Nothing after construction; the other
    ''' object fields start as Nothing.
    ''' </summary>
    Private _selectedLinks As New List(Of String)

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent assigns it. Code that
    ''' touches a control must run after this call.
    ''' </summary>
    Public Sub New()

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call. On the finalizer path
        ' (disposing False) they may already be finalized. _components stays Nothing when the form
        ' holds no container-owned components, so the check is required.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call must run after the component list is released and on both paths. It tears
        ' down the window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
