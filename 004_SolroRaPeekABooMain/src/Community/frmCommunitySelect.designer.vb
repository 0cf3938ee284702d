Namespace Community
Partial Class frmCommunitySelect
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommunitySelect))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim TreeViewStyleClass8 As SolroRa.EntrySet.Lists.TreeViewStyle = New SolroRa.EntrySet.Lists.TreeViewStyle()
        Dim NodeStyleClass8 As SolroRa.EntrySet.Lists.NodeStyle = New SolroRa.EntrySet.Lists.NodeStyle()
        Dim CheckBoxStyleClass3 As SolroRa.EntrySet.Lists.CheckBoxStyle = New SolroRa.EntrySet.Lists.CheckBoxStyle()
        Dim ExpandBoxStyleClass2 As SolroRa.EntrySet.Lists.ExpandBoxStyle = New SolroRa.EntrySet.Lists.ExpandBoxStyle()
        Dim NodeTooltipStyleClass2 As SolroRa.EntrySet.Lists.NodeTooltipStyle = New SolroRa.EntrySet.Lists.NodeTooltipStyle()
        Me.HostPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FooterPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PageNavigator = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.DefaultPage = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PrimaryHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ResultGrid = New SolroRa.Controls.OutlookStyleControls.OutlookGrid()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.FilterTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.RunButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintButton = New System.Windows.Forms.ToolStripButton()
        Me.BusyMenuItem = New SolroRa.Controls.LoadingCircleToolStripMenuItem()
        Me.SecondaryHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.DetailGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KeyColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.CommentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SecondaryToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ListPage = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.InfoHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.InfoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SummaryGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.SelectColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.GroupColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.StateColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TypeColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailPage = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.FilterHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ActionHeader = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ExportHeader = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ImportHeader = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.SelectHeader = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ClearHeader = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.CategoryTree = New SolroRa.EntrySet.Lists.TreeView()
        Me.IconList = New System.Windows.Forms.ImageList(Me._components)
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SearchBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LoadProgress = New System.Windows.Forms.ProgressBar()
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip = New SolroRa.ControlsV.SuperToolTip()
        Me.ToolbarContainer = New System.Windows.Forms.ToolStripContainer()
        Me.StatusToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.ShowAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.HostPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HostPanel.SuspendLayout()
        CType(Me.FooterPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        CType(Me.PageNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageNavigator.SuspendLayout()
        CType(Me.DefaultPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DefaultPage.SuspendLayout()
        CType(Me.PrimaryHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimaryHeader.Panel.SuspendLayout()
        Me.PrimaryHeader.SuspendLayout()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.SecondaryHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryHeader.Panel.SuspendLayout()
        Me.SecondaryHeader.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryToolStrip.SuspendLayout()
        CType(Me.ListPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListPage.SuspendLayout()
        CType(Me.InfoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InfoHeader.Panel.SuspendLayout()
        Me.InfoHeader.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailPage.SuspendLayout()
        CType(Me.FilterHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterHeader.Panel.SuspendLayout()
        Me.FilterHeader.SuspendLayout()
        CType(Me.CategoryTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolbarContainer.SuspendLayout()
        Me.StatusToolStripContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'HostPanel
        '
        Me.HostPanel.Controls.Add(Me.FooterPanel)
        Me.HostPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HostPanel.Location = New System.Drawing.Point(0, 0)
        Me.HostPanel.Name = "kpTop"
        Me.HostPanel.Size = New System.Drawing.Size(775, 473)
        Me.HostPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.PageNavigator)
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.SearchBox)
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Controls.Add(Me.LoadProgress)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Controls.Add(Me.RefreshButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FooterPanel.Name = "kpDialog"
        Me.FooterPanel.Size = New System.Drawing.Size(775, 473)
        Me.FooterPanel.TabIndex = 0
        '
        'PageNavigator
        '
        Me.PageNavigator.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.PageNavigator.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.OneNote
        Me.PageNavigator.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.Dock
        Me.PageNavigator.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.PageNavigator.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.PageNavigator.Location = New System.Drawing.Point(3, 3)
        Me.PageNavigator.Name = "kbNavigator"
        Me.PageNavigator.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.DefaultPage, Me.ListPage, Me.DetailPage})
        Me.PageNavigator.SelectedIndex = 2
        Me.PageNavigator.Size = New System.Drawing.Size(769, 434)
        Me.PageNavigator.TabIndex = 0
        Me.PageNavigator.Text = "KryptonNavigator1"
        '
        'DefaultPage
        '
        Me.DefaultPage.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.DefaultPage.Controls.Add(Me.PrimaryHeader)
        Me.DefaultPage.Controls.Add(Me.SecondaryHeader)
        Me.DefaultPage.Flags = 65535
        Me.DefaultPage.LastVisibleSet = True
        Me.DefaultPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.DefaultPage.Name = "kpCommunity"
        Me.DefaultPage.Size = New System.Drawing.Size(767, 407)
        Me.DefaultPage.Text = "Communities"
        Me.DefaultPage.ToolTipTitle = "Page ToolTip"
        Me.DefaultPage.UniqueName = "82B460D079EF455FFDFE035AFD79DA60"
        '
        'PrimaryHeader
        '
        Me.PrimaryHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PrimaryHeader.Location = New System.Drawing.Point(4, 5)
        Me.PrimaryHeader.Name = "kgCommunity"
        '
        'PrimaryHeader.Panel
        '
        Me.PrimaryHeader.Panel.Controls.Add(Me.ResultGrid)
        Me.PrimaryHeader.Panel.Controls.Add(Me.MainToolStrip)
        Me.PrimaryHeader.Size = New System.Drawing.Size(449, 397)
        Me.PrimaryHeader.TabIndex = 0
        Me.PrimaryHeader.ValuesPrimary.Heading = LocalizedResources.GetText920()
        Me.PrimaryHeader.ValuesPrimary.Image = CType(resources.GetObject("kgCommunity.ValuesPrimary.Image"), System.Drawing.Image)
        Me.PrimaryHeader.ValuesSecondary.Heading = LocalizedResources.GetText036()
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToOrderColumns = True
        Me.ResultGrid.CollapseIcon = Nothing
        Me.ResultGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultGrid.ExpandIcon = Nothing
        Me.ResultGrid.Location = New System.Drawing.Point(0, 25)
        Me.ResultGrid.Name = "ogCommunity"
        Me.ResultGrid.ReadOnly = True
        Me.ResultGrid.RowHeadersVisible = False
        Me.ResultGrid.RowHeadersWidth = 20
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.Size = New System.Drawing.Size(447, 319)
        Me.ResultGrid.StateCommon.Background.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.ResultGrid.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.ResultGrid.TabIndex = 1
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilterTextBox, Me.RunButton, Me.ExportSplitButton, Me.PrintButton, Me.BusyMenuItem})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "tsMenu"
        Me.MainToolStrip.Size = New System.Drawing.Size(447, 25)
        Me.MainToolStrip.TabIndex = 0
        '
        'FilterTextBox
        '
        Me.FilterTextBox.Name = "tsTextFilter"
        Me.FilterTextBox.Size = New System.Drawing.Size(170, 25)
        '
        'RunButton
        '
        Me.RunButton.Image = CType(resources.GetObject("tsbClearFilter.Image"), System.Drawing.Image)
        Me.RunButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RunButton.Name = "tsbClearFilter"
        Me.RunButton.Size = New System.Drawing.Size(61, 22)
        Me.RunButton.Text = LocalizedResources.GetText906()
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenuItem})
        Me.ExportSplitButton.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.ExportSplitButton.Name = "tsbNew"
        Me.ExportSplitButton.Size = New System.Drawing.Size(76, 22)
        Me.ExportSplitButton.Text = LocalizedResources.GetText836()
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Checked = True
        Me.ExportMenuItem.CheckOnClick = True
        Me.ExportMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExportMenuItem.Name = "tsFolder"
        Me.ExportMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ExportMenuItem.Text = LocalizedResources.GetText043()
        '
        'PrintButton
        '
        Me.PrintButton.Enabled = False
        Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintButton.Name = "tsbRefresh"
        Me.PrintButton.Size = New System.Drawing.Size(72, 22)
        Me.PrintButton.Text = LocalizedResources.GetText009()
        Me.PrintButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'BusyMenuItem
        '
        Me.BusyMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BusyMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BusyMenuItem.LoadingCircleControl.AccessibleName = "lcCommunity"
        Me.BusyMenuItem.LoadingCircleControl.BackColor = System.Drawing.Color.Transparent
        Me.BusyMenuItem.LoadingCircleControl.Color = System.Drawing.Color.MidnightBlue
        Me.BusyMenuItem.LoadingCircleControl.InnerCircleRadius = 5
        Me.BusyMenuItem.LoadingCircleControl.Location = New System.Drawing.Point(0, 0)
        Me.BusyMenuItem.LoadingCircleControl.Name = "lcCommunity"
        Me.BusyMenuItem.LoadingCircleControl.NumberSpoke = 12
        Me.BusyMenuItem.LoadingCircleControl.OuterCircleRadius = 11
        Me.BusyMenuItem.LoadingCircleControl.RotationSpeed = 100
        Me.BusyMenuItem.LoadingCircleControl.Size = New System.Drawing.Size(26, 22)
        Me.BusyMenuItem.LoadingCircleControl.SpokeThickness = 2
        Me.BusyMenuItem.LoadingCircleControl.StylePreset = SolroRa.Controls.LoadingCircle.StylePresets.MacOSX
        Me.BusyMenuItem.LoadingCircleControl.TabIndex = 0
        Me.BusyMenuItem.LoadingCircleControl.Text = "lcCommunity"
        Me.BusyMenuItem.LoadingCircleControl.Visible = False
        Me.BusyMenuItem.Name = "lcCommunity"
        Me.BusyMenuItem.Size = New System.Drawing.Size(26, 22)
        Me.BusyMenuItem.Text = "lcCommunity"
        Me.BusyMenuItem.Visible = False
        '
        'SecondaryHeader
        '
        Me.SecondaryHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryHeader.Location = New System.Drawing.Point(457, 5)
        Me.SecondaryHeader.Name = "kgCommunities"
        '
        'SecondaryHeader.Panel
        '
        Me.SecondaryHeader.Panel.Controls.Add(Me.DetailGrid)
        Me.SecondaryHeader.Panel.Controls.Add(Me.SecondaryToolStrip)
        Me.SecondaryHeader.Size = New System.Drawing.Size(306, 397)
        Me.SecondaryHeader.TabIndex = 1
        Me.SecondaryHeader.ValuesPrimary.Heading = LocalizedResources.GetText1344()
        Me.SecondaryHeader.ValuesPrimary.Image = CType(resources.GetObject("kgCommunities.ValuesPrimary.Image"), System.Drawing.Image)
        Me.SecondaryHeader.ValuesSecondary.Heading = LocalizedResources.GetText1168()
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ValueColumn, Me.KeyColumn, Me.CommentColumn, Me.NameColumn})
        Me.DetailGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailGrid.GridStyles.StyleDataCells = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.DetailGrid.HideOuterBorders = True
        Me.DetailGrid.Location = New System.Drawing.Point(0, 25)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "kgGrid"
        Me.DetailGrid.RowHeadersVisible = False
        Me.DetailGrid.RowHeadersWidth = 20
        Me.DetailGrid.Size = New System.Drawing.Size(304, 319)
        Me.DetailGrid.StateCommon.Background.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.DetailGrid.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.DetailGrid.TabIndex = 1
        '
        'ValueColumn
        '
        Me.ValueColumn.HeaderText = GetType(LocalizedResources).Name
        Me.ValueColumn.Name = "dcFolders"
        '
        'KeyColumn
        '
        Me.KeyColumn.HeaderText = LocalizedResources.GetText913()
        Me.KeyColumn.Name = "dcFoldersBold"
        Me.KeyColumn.ReadOnly = True
        Me.KeyColumn.Width = 120
        '
        'CommentColumn
        '
        Me.CommentColumn.HeaderText = LocalizedResources.GetText242()
        Me.CommentColumn.Name = "dcHidden"
        Me.CommentColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CommentColumn.Width = 65
        '
        'NameColumn
        '
        Me.NameColumn.HeaderText = LocalizedResources.GetText836()
        Me.NameColumn.Name = "dcBold"
        Me.NameColumn.Visible = False
        '
        'SecondaryToolStrip
        '
        Me.SecondaryToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SecondaryToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseButton})
        Me.SecondaryToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.SecondaryToolStrip.Name = "tsFoldersOld"
        Me.SecondaryToolStrip.Size = New System.Drawing.Size(304, 25)
        Me.SecondaryToolStrip.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Enabled = False
        Me.CloseButton.Image = CType(resources.GetObject("tsbRefOld.Image"), System.Drawing.Image)
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = "tsbRefOld"
        Me.CloseButton.Size = New System.Drawing.Size(144, 22)
        Me.CloseButton.Text = LocalizedResources.GetText856()
        '
        'ListPage
        '
        Me.ListPage.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.ListPage.Controls.Add(Me.InfoHeader)
        Me.ListPage.Flags = 65535
        Me.ListPage.LastVisibleSet = True
        Me.ListPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.ListPage.Name = "kpDialogSearch"
        Me.ListPage.Size = New System.Drawing.Size(767, 407)
        Me.ListPage.Text = "Search Options"
        Me.ListPage.ToolTipTitle = LocalizedResources.GetText1164()
        Me.ListPage.UniqueName = "C9DF38AB6025D72876B29D7013F41FB4"
        '
        'InfoHeader
        '
        Me.InfoHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InfoHeader.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.InfoHeader.Location = New System.Drawing.Point(3, 5)
        Me.InfoHeader.Name = "kgSearch"
        '
        'InfoHeader.Panel
        '
        Me.InfoHeader.Panel.Controls.Add(Me.InfoLabel)
        Me.InfoHeader.Panel.Controls.Add(Me.SummaryGrid)
        Me.InfoHeader.Size = New System.Drawing.Size(760, 397)
        Me.InfoHeader.TabIndex = 0
        Me.InfoHeader.ValuesPrimary.Heading = LocalizedResources.GetText504()
        Me.InfoHeader.ValuesPrimary.Image = CType(resources.GetObject("kgSearch.ValuesPrimary.Image"), System.Drawing.Image)
        Me.InfoHeader.ValuesSecondary.Heading = String.Empty
        '
        'InfoLabel
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.InfoLabel.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel.Name = "lblSearch"
        Me.InfoLabel.Size = New System.Drawing.Size(758, 45)
        Me.InfoLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Values.Text = resources.GetString("lblSearch.Values.Text")
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToOrderColumns = True
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectColumn, Me.GroupColumn, Me.StateColumn, Me.TypeColumn})
        Me.SummaryGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SummaryGrid.GridStyles.StyleDataCells = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.SummaryGrid.HideOuterBorders = True
        Me.SummaryGrid.Location = New System.Drawing.Point(0, 49)
        Me.SummaryGrid.Name = "kgSearchGrid"
        Me.SummaryGrid.RowHeadersVisible = False
        Me.SummaryGrid.RowHeadersWidth = 20
        Me.SummaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SummaryGrid.Size = New System.Drawing.Size(758, 313)
        Me.SummaryGrid.StateCommon.Background.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.SummaryGrid.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.SummaryGrid.StateNormal.Background.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.SummaryGrid.TabIndex = 1
        '
        'SelectColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = False
        Me.SelectColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.SelectColumn.FalseValue = Nothing
        Me.SelectColumn.HeaderText = LocalizedResources.GetText928()
        Me.SelectColumn.IndeterminateValue = Nothing
        Me.SelectColumn.Name = "dcSelect"
        Me.SelectColumn.ToolTipText = LocalizedResources.GetText1147()
        Me.SelectColumn.TrueValue = Nothing
        Me.SelectColumn.Width = 50
        '
        'GroupColumn
        '
        Me.GroupColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.GroupColumn.HeaderText = LocalizedResources.GetText1163()
        Me.GroupColumn.Name = "dcSearchFolders"
        Me.GroupColumn.ToolTipText = LocalizedResources.GetText962()
        Me.GroupColumn.Width = 360
        '
        'StateColumn
        '
        Me.StateColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.StateColumn.HeaderText = LocalizedResources.GetText119()
        Me.StateColumn.Name = "dcIcon"
        Me.StateColumn.ToolTipText = LocalizedResources.GetText954()
        Me.StateColumn.Width = 200
        '
        'TypeColumn
        '
        Me.TypeColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TypeColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.TypeColumn.FillWeight = 1.0!
        Me.TypeColumn.HeaderText = LocalizedResources.GetText660()
        Me.TypeColumn.Name = "dcValue"
        Me.TypeColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TypeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TypeColumn.ToolTipText = LocalizedResources.GetText958()
        Me.TypeColumn.Width = 120
        '
        'DetailPage
        '
        Me.DetailPage.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.DetailPage.Controls.Add(Me.FilterHeader)
        Me.DetailPage.Flags = 65535
        Me.DetailPage.LastVisibleSet = True
        Me.DetailPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.DetailPage.Name = "kpDialogTools"
        Me.DetailPage.Size = New System.Drawing.Size(767, 406)
        Me.DetailPage.Text = "Servers"
        Me.DetailPage.ToolTipTitle = "Page ToolTip"
        Me.DetailPage.UniqueName = "3FA91A807F3C463AFB67E43F91B9055B"
        '
        'FilterHeader
        '
        Me.FilterHeader.AllowButtonSpecToolTips = True
        Me.FilterHeader.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterHeader.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ActionHeader, Me.ExportHeader, Me.ImportHeader, Me.SelectHeader, Me.ClearHeader})
        Me.FilterHeader.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.FilterHeader.Location = New System.Drawing.Point(3, 3)
        Me.FilterHeader.Name = "kgServer"
        '
        'FilterHeader.Panel
        '
        Me.FilterHeader.Panel.Controls.Add(Me.CategoryTree)
        Me.FilterHeader.Size = New System.Drawing.Size(760, 400)
        Me.FilterHeader.TabIndex = 0
        Me.FilterHeader.ValuesPrimary.Heading = LocalizedResources.GetText1097()
        Me.FilterHeader.ValuesPrimary.Image = CType(resources.GetObject("kgServer.ValuesPrimary.Image"), System.Drawing.Image)
        Me.FilterHeader.ValuesSecondary.Heading = LocalizedResources.GetText941()
        '
        'ActionHeader
        '
        Me.ActionHeader.Image = CType(resources.GetObject("kshOtp.Image"), System.Drawing.Image)
        Me.ActionHeader.ToolTipBody = "Move this server one level to the left within the tree."
        Me.ActionHeader.ToolTipImage = CType(resources.GetObject("kshOtp.ToolTipImage"), System.Drawing.Image)
        Me.ActionHeader.ToolTipTitle = LocalizedResources.GetText931()
        Me.ActionHeader.UniqueName = "3C58DC22450C4A9939EAB17916DF0BCA"
        '
        'ExportHeader
        '
        Me.ExportHeader.Image = CType(resources.GetObject("ksoSend.Image"), System.Drawing.Image)
        Me.ExportHeader.ToolTipImage = CType(resources.GetObject("ksoSend.ToolTipImage"), System.Drawing.Image)
        Me.ExportHeader.ToolTipTitle = LocalizedResources.GetText1185()
        Me.ExportHeader.UniqueName = "78C90A3A05C046578A1E8705525474CD"
        '
        'ImportHeader
        '
        Me.ImportHeader.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.ImportHeader.Image = CType(resources.GetObject("ksuUp.Image"), System.Drawing.Image)
        Me.ImportHeader.ToolTipBody = "Move the currently selected item up one position within the tree."
        Me.ImportHeader.ToolTipImage = CType(resources.GetObject("ksuUp.ToolTipImage"), System.Drawing.Image)
        Me.ImportHeader.ToolTipTitle = LocalizedResources.GetText246()
        Me.ImportHeader.UniqueName = "275029FF658446B0049F8E4FCE6AA43C"
        '
        'SelectHeader
        '
        Me.SelectHeader.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.SelectHeader.Image = CType(resources.GetObject("ksdDown.Image"), System.Drawing.Image)
        Me.SelectHeader.ToolTipBody = "Move the currently selected item down one position within the tree."
        Me.SelectHeader.ToolTipImage = CType(resources.GetObject("ksdDown.ToolTipImage"), System.Drawing.Image)
        Me.SelectHeader.ToolTipTitle = LocalizedResources.GetText245()
        Me.SelectHeader.UniqueName = "C38A65957359442482624763B8C321AC"
        '
        'ClearHeader
        '
        Me.ClearHeader.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ClearHeader.Image = CType(resources.GetObject("kssSave.Image"), System.Drawing.Image)
        Me.ClearHeader.ToolTipBody = "Save any changes you have made before switching to a different function."
        Me.ClearHeader.ToolTipImage = CType(resources.GetObject("kssSave.ToolTipImage"), System.Drawing.Image)
        Me.ClearHeader.ToolTipTitle = LocalizedResources.GetText247()
        Me.ClearHeader.UniqueName = "1DB145FD4B7E4AAE417AC54F3B6118BE"
        '
        'CategoryTree
        '
        Me.CategoryTree.AllowAdding = False
        Me.CategoryTree.AllowArranging = False
        Me.CategoryTree.AllowDeleting = False
        Me.CategoryTree.AutoDragDrop = False
        Me.CategoryTree.CancelMove = False
        Me.CategoryTree.CheckBoxes = True
        Me.CategoryTree.ContextMenuStrings = Nothing
        Me.CategoryTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CategoryTree.Flags = True
        Me.CategoryTree.FocusRectangle = False
        Me.CategoryTree.HideSelection = True
        Me.CategoryTree.ImageList = Me.IconList
        Me.CategoryTree.Location = New System.Drawing.Point(0, 0)
        Me.CategoryTree.Name = "kstree"
        Me.CategoryTree.SelectionMode = SolroRa.EntrySet.Lists.SelectionMode.MultiFormSelect
        Me.CategoryTree.Size = New System.Drawing.Size(758, 344)
        TreeViewStyleClass8.BackColor = System.Drawing.Color.White
        TreeViewStyleClass8.BorderColor = System.Drawing.Color.White
        TreeViewStyleClass8.FadeColor = System.Drawing.Color.Khaki
        TreeViewStyleClass8.FlagsBackColor = System.Drawing.Color.Transparent
        TreeViewStyleClass8.FlagsFadeColor = System.Drawing.Color.White
        TreeViewStyleClass8.FlashColor = System.Drawing.Color.Red
        TreeViewStyleClass8.LineColor = System.Drawing.Color.Gray
        TreeViewStyleClass8.NodeSpaceHorizontal = 12
        TreeViewStyleClass8.NodeSpaceVertical = 2
        CheckBoxStyleClass3.BackColor = System.Drawing.Color.White
        CheckBoxStyleClass3.BorderColor = System.Drawing.Color.Navy
        CheckBoxStyleClass3.CheckColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(11, Byte), Integer), CType(CType(137, Byte), Integer))
        CheckBoxStyleClass3.HoverBackColor = System.Drawing.Color.DarkOrange
        CheckBoxStyleClass3.HoverBorderColor = System.Drawing.Color.Navy
        CheckBoxStyleClass3.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(20, Byte), Integer))
        NodeStyleClass8.CheckBoxStyle = CheckBoxStyleClass3
        ExpandBoxStyleClass2.BackColor = System.Drawing.Color.SkyBlue
        ExpandBoxStyleClass2.BorderColor = System.Drawing.Color.Black
        ExpandBoxStyleClass2.ForeColor = System.Drawing.Color.Black
        NodeStyleClass8.ExpandBoxStyle = ExpandBoxStyleClass2
        NodeStyleClass8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        NodeStyleClass8.ForeColor = System.Drawing.Color.Black
        NodeStyleClass8.HoverBackColor = System.Drawing.Color.Moccasin
        NodeStyleClass8.HoverForeColor = System.Drawing.Color.Black
        NodeStyleClass8.SelectedBackColor = System.Drawing.Color.CornflowerBlue
        NodeStyleClass8.SelectedBorderColor = System.Drawing.Color.RoyalBlue
        NodeStyleClass8.SelectedForeColor = System.Drawing.Color.Black
        NodeTooltipStyleClass2.BackColor = System.Drawing.Color.WhiteSmoke
        NodeTooltipStyleClass2.BorderColor = System.Drawing.Color.RosyBrown
        NodeTooltipStyleClass2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        NodeTooltipStyleClass2.ForeColor = System.Drawing.Color.Black
        NodeStyleClass8.TooltipStyle = NodeTooltipStyleClass2
        NodeStyleClass8.UnderlineColor = System.Drawing.Color.Red
        TreeViewStyleClass8.NodeStyle = NodeStyleClass8
        TreeViewStyleClass8.ShowSubitemsIndicator = True
        Me.CategoryTree.Style = TreeViewStyleClass8
        Me.CategoryTree.TabIndex = 0
        '
        'IconList
        '
        Me.IconList.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.IconList.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.AutoSize = True
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(630, 441)
        Me.OkButton.Name = "btnCancel"
        Me.OkButton.Size = New System.Drawing.Size(65, 24)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Values.Text = LocalizedResources.GetText1065()
        Me.OkButton.Visible = False
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchBox.Location = New System.Drawing.Point(390, 443)
        Me.SearchBox.MaxLength = 150
        Me.SearchBox.Name = "tbHide"
        Me.SearchBox.Size = New System.Drawing.Size(223, 20)
        Me.ToolTip.SetSuperToolTipText(Me.SearchBox, "Hide the passwords entered for Outlook and/or search")
        Me.ToolTip.SetSuperToolTipTitle(Me.SearchBox, LocalizedResources.GetText746())
        Me.SearchBox.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.SearchBox, "Hide the passwords entered for Outlook and/or search")
        Me.SearchBox.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Location = New System.Drawing.Point(232, 445)
        Me.StatusLabel.Name = "lblHide"
        Me.StatusLabel.Size = New System.Drawing.Size(166, 20)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Values.Text = LocalizedResources.GetText087()
        Me.StatusLabel.Visible = False
        '
        'LoadProgress
        '
        Me.LoadProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoadProgress.Location = New System.Drawing.Point(406, 443)
        Me.LoadProgress.Name = "pbProgress"
        Me.LoadProgress.Size = New System.Drawing.Size(207, 20)
        Me.LoadProgress.Step = 1
        Me.LoadProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.LoadProgress.TabIndex = 2
        Me.LoadProgress.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(701, 441)
        Me.CancelButton.Name = "btnOk"
        Me.CancelButton.Size = New System.Drawing.Size(62, 24)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Values.Text = LocalizedResources.GetText123()
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.AutoSize = True
        Me.RefreshButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Location = New System.Drawing.Point(630, 441)
        Me.RefreshButton.Name = "btnClear"
        Me.RefreshButton.Size = New System.Drawing.Size(65, 24)
        Me.RefreshButton.TabIndex = 5
        Me.RefreshButton.Values.Text = LocalizedResources.GetText1189()
        '
        'ToolTip
        '
        Me.ToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Standard
        '
        'ToolbarContainer.ContentPanel
        '
        Me.ToolbarContainer.ContentPanel.Size = New System.Drawing.Size(304, 327)
        Me.ToolbarContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolbarContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolbarContainer.Name = "tsContainer"
        Me.ToolbarContainer.Size = New System.Drawing.Size(304, 352)
        Me.ToolbarContainer.TabIndex = 0
        '
        'ToolbarContainer.TopToolStripPanel
        '
        Me.ToolbarContainer.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(0, 0, 25, 25)
        '
        'StatusToolStripContainer.ContentPanel
        '
        Me.StatusToolStripContainer.ContentPanel.Size = New System.Drawing.Size(447, 327)
        Me.StatusToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.StatusToolStripContainer.Name = "tsForm"
        Me.StatusToolStripContainer.Size = New System.Drawing.Size(447, 352)
        Me.StatusToolStripContainer.TabIndex = 0
        '
        'StatusToolStripContainer.TopToolStripPanel
        '
        Me.StatusToolStripContainer.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(0, 0, 25, 25)
        '
        'ShowAllMenuItem
        '
        Me.ShowAllMenuItem.Checked = True
        Me.ShowAllMenuItem.CheckOnClick = True
        Me.ShowAllMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAllMenuItem.Name = "tsFlattenFolder"
        Me.ShowAllMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ShowAllMenuItem.Text = LocalizedResources.GetText043()
        '
        'frmCommunitySelect
        '
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(775, 473)
        Me.Controls.Add(Me.HostPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommunitySelect"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Community Select"
        CType(Me.HostPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HostPanel.ResumeLayout(False)
        CType(Me.FooterPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        CType(Me.PageNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageNavigator.ResumeLayout(False)
        CType(Me.DefaultPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DefaultPage.ResumeLayout(False)
        Me.PrimaryHeader.Panel.ResumeLayout(False)
        Me.PrimaryHeader.Panel.PerformLayout()
        CType(Me.PrimaryHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryHeader.ResumeLayout(False)
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.SecondaryHeader.Panel.ResumeLayout(False)
        Me.SecondaryHeader.Panel.PerformLayout()
        CType(Me.SecondaryHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryHeader.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryToolStrip.ResumeLayout(False)
        Me.SecondaryToolStrip.PerformLayout()
        CType(Me.ListPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListPage.ResumeLayout(False)
        Me.InfoHeader.Panel.ResumeLayout(False)
        Me.InfoHeader.Panel.PerformLayout()
        CType(Me.InfoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InfoHeader.ResumeLayout(False)
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailPage.ResumeLayout(False)
        Me.FilterHeader.Panel.ResumeLayout(False)
        CType(Me.FilterHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterHeader.ResumeLayout(False)
        CType(Me.CategoryTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolbarContainer.ResumeLayout(False)
        Me.ToolbarContainer.PerformLayout()
        Me.StatusToolStripContainer.ResumeLayout(False)
        Me.StatusToolStripContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
