Namespace Community
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommunityJoin
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommunityJoin))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.ErrorLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.MainProgressBar = New SolroRa.Controls.XpProgressBar
        Me.NewUserHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.UserErrorLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LoadingSpinner = New SolroRa.Controls.LoadingCircle
        Me.UserEmailRegLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UserEmailBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.UserEmailLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PasswordReqLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UserNameReqLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PleaseWaitLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UserCreateButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UserPasswordBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.UserNameBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.UserPasswordLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UserNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FavSelectedLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SelectionHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.PrintSelectedButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.SelectionGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.FavoriteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiteUrlColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UrlColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SelectHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.SelectAllButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.SelectNoneButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ViewFolderButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ViewAtoZButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ViewWebSiteButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.LinksGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.LinkCheckedColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.LinkNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LinkWebSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LinkVisitedCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LinkLastVisitedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LinkStarRatingColumn = New SolroRa.Controls.DataViewColumns.RatingColumn
        Me.BackButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.AgreeCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ProgressLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.JoinHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.PrintButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.PrintPreviewButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ConditionsTextBox = New SolroRa.ControlsV.RichTextBoxPrintCtrl
        Me.CancelBtn = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NextButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDoc = New System.Drawing.Printing.PrintDocument
        Me.PrintSetupDialog = New System.Windows.Forms.PrintDialog
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.NewUserHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NewUserHeaderGroup.Panel.SuspendLayout()
        Me.NewUserHeaderGroup.SuspendLayout()
        CType(Me.SelectionHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectionHeaderGroup.Panel.SuspendLayout()
        Me.SelectionHeaderGroup.SuspendLayout()
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectHeaderGroup.Panel.SuspendLayout()
        Me.SelectHeaderGroup.SuspendLayout()
        CType(Me.LinksGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JoinHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JoinHeaderGroup.Panel.SuspendLayout()
        Me.JoinHeaderGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ErrorLabel)
        Me.MainPanel.Controls.Add(Me.MainProgressBar)
        Me.MainPanel.Controls.Add(Me.NewUserHeaderGroup)
        Me.MainPanel.Controls.Add(Me.FavSelectedLabel)
        Me.MainPanel.Controls.Add(Me.SelectionHeaderGroup)
        Me.MainPanel.Controls.Add(Me.SelectHeaderGroup)
        Me.MainPanel.Controls.Add(Me.BackButton)
        Me.MainPanel.Controls.Add(Me.AgreeCheckBox)
        Me.MainPanel.Controls.Add(Me.ProgressLabel)
        Me.MainPanel.Controls.Add(Me.JoinHeaderGroup)
        Me.MainPanel.Controls.Add(Me.CancelBtn)
        Me.MainPanel.Controls.Add(Me.NextButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(652, 366)
        Me.MainPanel.TabIndex = 0
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ErrorLabel.Location = New System.Drawing.Point(13, 334)
        Me.ErrorLabel.Name = "lblError"
        Me.ErrorLabel.Size = New System.Drawing.Size(420, 20)
        Me.ErrorLabel.StateCommon.LongText.Color1 = System.Drawing.Color.Red
        Me.ErrorLabel.StateCommon.LongText.Color2 = System.Drawing.Color.Red
        Me.ErrorLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.ErrorLabel.TabIndex = 7
        Me.ErrorLabel.Values.Text = "Error"
        Me.ErrorLabel.Visible = False
        '
        'MainProgressBar
        '
        Me.MainProgressBar.ColorBackGround = System.Drawing.Color.White
        Me.MainProgressBar.ColorBarBorder = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.MainProgressBar.ColorBarCenter = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.MainProgressBar.ColorText = System.Drawing.Color.Black
        Me.MainProgressBar.GradientStyle = SolroRa.Controls.GradientMode.Y
        Me.MainProgressBar.Location = New System.Drawing.Point(79, 335)
        Me.MainProgressBar.Name = "pbrMain"
        Me.MainProgressBar.Position = 50
        Me.MainProgressBar.PositionMax = 100
        Me.MainProgressBar.PositionMin = 0
        Me.MainProgressBar.Size = New System.Drawing.Size(276, 19)
        Me.MainProgressBar.SteepDistance = CType(0, Byte)
        Me.MainProgressBar.SteepWidth = CType(1, Byte)
        Me.MainProgressBar.TabIndex = 8
        Me.MainProgressBar.TabStop = False
        Me.MainProgressBar.Text = "XpProgressBar1"
        Me.MainProgressBar.Visible = False
        '
        'NewUserHeaderGroup
        '
        Me.NewUserHeaderGroup.AllowButtonSpecToolTips = True
        Me.NewUserHeaderGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewUserHeaderGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupBackgroundDock
        Me.NewUserHeaderGroup.Location = New System.Drawing.Point(-1000, 12)
        Me.NewUserHeaderGroup.Name = "khgNewUser"
        '
        'NewUserHeaderGroup.Panel
        '
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserErrorLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.LoadingSpinner)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserEmailRegLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserEmailBox)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserEmailLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.PasswordReqLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserNameReqLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.PleaseWaitLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserCreateButton)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserPasswordBox)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserNameBox)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserPasswordLabel)
        Me.NewUserHeaderGroup.Panel.Controls.Add(Me.UserNameLabel)
        Me.NewUserHeaderGroup.Size = New System.Drawing.Size(628, 293)
        Me.NewUserHeaderGroup.TabIndex = 2
        Me.NewUserHeaderGroup.ValuesPrimary.Heading = "New User Information"
        Me.NewUserHeaderGroup.ValuesPrimary.Image = CType(resources.GetObject("khgNewUser.ValuesPrimary.Image"), System.Drawing.Image)
        Me.NewUserHeaderGroup.ValuesSecondary.Heading = "Complete New User Information"
        '
        'UserErrorLabel
        '
        Me.UserErrorLabel.Location = New System.Drawing.Point(130, 157)
        Me.UserErrorLabel.Name = "lblErrorUser"
        Me.UserErrorLabel.Size = New System.Drawing.Size(45, 20)
        Me.UserErrorLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.UserErrorLabel.StateCommon.ShortText.Color2 = System.Drawing.Color.Red
        Me.UserErrorLabel.TabIndex = 9
        Me.UserErrorLabel.Values.Text = "Error"
        Me.UserErrorLabel.Visible = False
        '
        'LoadingSpinner
        '
        Me.LoadingSpinner.BackColor = System.Drawing.Color.Transparent
        Me.LoadingSpinner.Color = System.Drawing.Color.RoyalBlue
        Me.LoadingSpinner.ForeColor = System.Drawing.Color.Transparent
        Me.LoadingSpinner.InnerCircleRadius = 5
        Me.LoadingSpinner.Location = New System.Drawing.Point(22, 194)
        Me.LoadingSpinner.Name = "ctlLoadingCircle"
        Me.LoadingSpinner.NumberSpoke = 12
        Me.LoadingSpinner.OuterCircleRadius = 11
        Me.LoadingSpinner.RotationSpeed = 100
        Me.LoadingSpinner.Size = New System.Drawing.Size(41, 27)
        Me.LoadingSpinner.SpokeThickness = 2
        Me.LoadingSpinner.StylePreset = SolroRa.Controls.LoadingCircle.StylePresets.MacOSX
        Me.LoadingSpinner.TabIndex = 12
        Me.LoadingSpinner.Visible = False
        '
        'UserEmailRegLabel
        '
        Me.UserEmailRegLabel.Location = New System.Drawing.Point(395, 32)
        Me.UserEmailRegLabel.Name = "lblUserEmailReg"
        Me.UserEmailRegLabel.Size = New System.Drawing.Size(196, 20)
        Me.UserEmailRegLabel.TabIndex = 2
        Me.UserEmailRegLabel.Values.Text = "User Email"
        '
        'UserEmailBox
        '
        Me.UserEmailBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.UserEmailBox.Location = New System.Drawing.Point(178, 32)
        Me.UserEmailBox.MaxLength = 100
        Me.UserEmailBox.Name = "txtUserEmail"
        Me.UserEmailBox.Size = New System.Drawing.Size(211, 20)
        Me.UserEmailBox.TabIndex = 1
        '
        'UserEmailLabel
        '
        Me.UserEmailLabel.Location = New System.Drawing.Point(71, 32)
        Me.UserEmailLabel.Name = "lblUserEmail"
        Me.UserEmailLabel.Size = New System.Drawing.Size(74, 20)
        Me.UserEmailLabel.TabIndex = 0
        Me.UserEmailLabel.Values.Text = "User E-Mail"
        '
        'PasswordReqLabel
        '
        Me.PasswordReqLabel.Location = New System.Drawing.Point(395, 102)
        Me.PasswordReqLabel.Name = "lblPasswordReq"
        Me.PasswordReqLabel.Size = New System.Drawing.Size(180, 36)
        Me.PasswordReqLabel.TabIndex = 8
        Me.PasswordReqLabel.Values.Text = "Password must be between 5 and 25 characters"
        '
        'UserNameReqLabel
        '
        Me.UserNameReqLabel.Location = New System.Drawing.Point(395, 60)
        Me.UserNameReqLabel.Name = "lblUserNameReq"
        Me.UserNameReqLabel.Size = New System.Drawing.Size(177, 36)
        Me.UserNameReqLabel.TabIndex = 5
        Me.UserNameReqLabel.Values.Text = "User name must be between 3 and 50 characters"
        '
        'PleaseWaitLabel
        '
        Me.PleaseWaitLabel.Location = New System.Drawing.Point(65, 197)
        Me.PleaseWaitLabel.Name = "lblPleaseWait"
        Me.PleaseWaitLabel.Size = New System.Drawing.Size(274, 20)
        Me.PleaseWaitLabel.TabIndex = 10
        Me.PleaseWaitLabel.Values.Text = "Waiting..."
        Me.PleaseWaitLabel.Visible = False
        '
        'UserCreateButton
        '
        Me.UserCreateButton.Location = New System.Drawing.Point(475, 191)
        Me.UserCreateButton.Name = "btnUserCreate"
        Me.UserCreateButton.Size = New System.Drawing.Size(132, 28)
        Me.UserCreateButton.TabIndex = 11
        Me.UserCreateButton.Values.Text = "Create User"
        '
        'UserPasswordBox
        '
        Me.UserPasswordBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.UserPasswordBox.Location = New System.Drawing.Point(178, 108)
        Me.UserPasswordBox.MaxLength = 25
        Me.UserPasswordBox.Name = "txtUserPassword"
        Me.UserPasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.UserPasswordBox.Size = New System.Drawing.Size(126, 20)
        Me.UserPasswordBox.TabIndex = 7
        Me.UserPasswordBox.UseSystemPasswordChar = True
        '
        'UserNameBox
        '
        Me.UserNameBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.UserNameBox.Location = New System.Drawing.Point(178, 69)
        Me.UserNameBox.MaxLength = 50
        Me.UserNameBox.Name = "txtUserName"
        Me.UserNameBox.Size = New System.Drawing.Size(211, 20)
        Me.UserNameBox.TabIndex = 4
        '
        'UserPasswordLabel
        '
        Me.UserPasswordLabel.Location = New System.Drawing.Point(71, 108)
        Me.UserPasswordLabel.Name = "lblUserPassword"
        Me.UserPasswordLabel.Size = New System.Drawing.Size(68, 20)
        Me.UserPasswordLabel.TabIndex = 6
        Me.UserPasswordLabel.Values.Text = "Password:"
        '
        'UserNameLabel
        '
        Me.UserNameLabel.Location = New System.Drawing.Point(71, 69)
        Me.UserNameLabel.Name = "lblUserName"
        Me.UserNameLabel.Size = New System.Drawing.Size(77, 20)
        Me.UserNameLabel.TabIndex = 3
        Me.UserNameLabel.Values.Text = "User Name:"
        '
        'FavSelectedLabel
        '
        Me.FavSelectedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FavSelectedLabel.Location = New System.Drawing.Point(12, 310)
        Me.FavSelectedLabel.Name = "lblFavSelected"
        Me.FavSelectedLabel.Size = New System.Drawing.Size(138, 20)
        Me.FavSelectedLabel.TabIndex = 5
        Me.FavSelectedLabel.Values.ExtraText = "0"
        Me.FavSelectedLabel.Values.Text = "Sites Selected"
        Me.FavSelectedLabel.Visible = False
        '
        'SelectionHeaderGroup
        '
        Me.SelectionHeaderGroup.AllowButtonSpecToolTips = True
        Me.SelectionHeaderGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectionHeaderGroup.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.PrintSelectedButton})
        Me.SelectionHeaderGroup.Location = New System.Drawing.Point(-1000, 12)
        Me.SelectionHeaderGroup.Name = "khgSelection"
        '
        'SelectionHeaderGroup.Panel
        '
        Me.SelectionHeaderGroup.Panel.Controls.Add(Me.SelectionGrid)
        Me.SelectionHeaderGroup.Size = New System.Drawing.Size(628, 293)
        Me.SelectionHeaderGroup.TabIndex = 1
        Me.SelectionHeaderGroup.ValuesPrimary.Heading = "Selected favorites to join"
        Me.SelectionHeaderGroup.ValuesPrimary.Image = CType(resources.GetObject("khgSelection.ValuesPrimary.Image"), System.Drawing.Image)
        Me.SelectionHeaderGroup.ValuesSecondary.Heading = "Site Selection"
        '
        'PrintSelectedButton
        '
        Me.PrintSelectedButton.Image = CType(resources.GetObject("btnPrintS.Image"), System.Drawing.Image)
        Me.PrintSelectedButton.ToolTipImage = CType(resources.GetObject("btnPrintS.ToolTipImage"), System.Drawing.Image)
        Me.PrintSelectedButton.ToolTipTitle = "Alphabetical"
        Me.PrintSelectedButton.UniqueName = "PrintS"
        '
        'SelectionGrid
        '
        Me.SelectionGrid.AllowUserToAddRows = False
        Me.SelectionGrid.AllowUserToResizeRows = False
        Me.SelectionGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FavoriteNameColumn, Me.SiteUrlColumn, Me.UrlColumn})
        Me.SelectionGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectionGrid.GridStyles.StyleDataCells = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.SelectionGrid.HideOuterBorders = True
        Me.SelectionGrid.Location = New System.Drawing.Point(0, 0)
        Me.SelectionGrid.MultiSelect = False
        Me.SelectionGrid.Name = "dgvSelection"
        Me.SelectionGrid.ReadOnly = True
        Me.SelectionGrid.RowHeadersVisible = False
        Me.SelectionGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SelectionGrid.Size = New System.Drawing.Size(626, 237)
        Me.SelectionGrid.TabIndex = 0
        '
        'FavoriteNameColumn
        '
        Me.FavoriteNameColumn.Frozen = True
        Me.FavoriteNameColumn.HeaderText = "Name"
        Me.FavoriteNameColumn.MinimumWidth = 60
        Me.FavoriteNameColumn.Name = "colFavoriteName"
        Me.FavoriteNameColumn.ReadOnly = True
        Me.FavoriteNameColumn.Width = 190
        '
        'SiteUrlColumn
        '
        Me.SiteUrlColumn.Frozen = True
        Me.SiteUrlColumn.HeaderText = "Web Address"
        Me.SiteUrlColumn.Name = "colSiteURL"
        Me.SiteUrlColumn.ReadOnly = True
        Me.SiteUrlColumn.Width = 180
        '
        'UrlColumn
        '
        Me.UrlColumn.Frozen = True
        Me.UrlColumn.HeaderText = "Times Used"
        Me.UrlColumn.MinimumWidth = 20
        Me.UrlColumn.Name = "colURL"
        Me.UrlColumn.ReadOnly = True
        Me.UrlColumn.Width = 235
        '
        'SelectHeaderGroup
        '
        Me.SelectHeaderGroup.AllowButtonSpecToolTips = True
        Me.SelectHeaderGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectHeaderGroup.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.SelectAllButton, Me.SelectNoneButton, Me.ViewFolderButton, Me.ViewAtoZButton, Me.ViewWebSiteButton})
        Me.SelectHeaderGroup.Location = New System.Drawing.Point(-1000, 12)
        Me.SelectHeaderGroup.Name = "khgSelect"
        '
        'SelectHeaderGroup.Panel
        '
        Me.SelectHeaderGroup.Panel.Controls.Add(Me.LinksGrid)
        Me.SelectHeaderGroup.Size = New System.Drawing.Size(628, 293)
        Me.SelectHeaderGroup.TabIndex = 0
        Me.SelectHeaderGroup.ValuesPrimary.Heading = "Select favorites to join"
        Me.SelectHeaderGroup.ValuesPrimary.Image = CType(resources.GetObject("khgSelect.ValuesPrimary.Image"), System.Drawing.Image)
        Me.SelectHeaderGroup.ValuesSecondary.Heading = "Favorite Selection"
        '
        'SelectAllButton
        '
        Me.SelectAllButton.Image = CType(resources.GetObject("btnSelectAll.Image"), System.Drawing.Image)
        Me.SelectAllButton.ToolTipImage = CType(resources.GetObject("btnSelectAll.ToolTipImage"), System.Drawing.Image)
        Me.SelectAllButton.ToolTipTitle = "Alphabetical"
        Me.SelectAllButton.UniqueName = "SelectAll"
        '
        'SelectNoneButton
        '
        Me.SelectNoneButton.Image = CType(resources.GetObject("btnSelectNone.Image"), System.Drawing.Image)
        Me.SelectNoneButton.ToolTipImage = CType(resources.GetObject("btnSelectNone.ToolTipImage"), System.Drawing.Image)
        Me.SelectNoneButton.ToolTipTitle = "Alphabetical"
        Me.SelectNoneButton.UniqueName = "SelectNone"
        '
        'ViewFolderButton
        '
        Me.ViewFolderButton.Image = CType(resources.GetObject("btnViewFolder.Image"), System.Drawing.Image)
        Me.ViewFolderButton.ToolTipBody = "View Favorites Organized by Folder Listing"
        Me.ViewFolderButton.ToolTipImage = CType(resources.GetObject("btnViewFolder.ToolTipImage"), System.Drawing.Image)
        Me.ViewFolderButton.ToolTipTitle = "Alphabetical"
        Me.ViewFolderButton.UniqueName = "View Folder"
        '
        'ViewAtoZButton
        '
        Me.ViewAtoZButton.Image = CType(resources.GetObject("btnViewAtoZ.Image"), System.Drawing.Image)
        Me.ViewAtoZButton.ToolTipBody = "View Favorites in Alphabetical Listing"
        Me.ViewAtoZButton.ToolTipImage = CType(resources.GetObject("btnViewAtoZ.ToolTipImage"), System.Drawing.Image)
        Me.ViewAtoZButton.ToolTipTitle = "Alphabetical"
        Me.ViewAtoZButton.UniqueName = "View AtoZ"
        '
        'ViewWebSiteButton
        '
        Me.ViewWebSiteButton.Image = CType(resources.GetObject("btViewWebSite.Image"), System.Drawing.Image)
        Me.ViewWebSiteButton.ToolTipBody = "View Favorites Organized by Web Site Listing"
        Me.ViewWebSiteButton.ToolTipImage = CType(resources.GetObject("btViewWebSite.ToolTipImage"), System.Drawing.Image)
        Me.ViewWebSiteButton.ToolTipTitle = "Alphabetical"
        Me.ViewWebSiteButton.UniqueName = "View WebSite"
        '
        'LinksGrid
        '
        Me.LinksGrid.AllowUserToAddRows = False
        Me.LinksGrid.AllowUserToDeleteRows = False
        Me.LinksGrid.AllowUserToResizeRows = False
        Me.LinksGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.LinksGrid.ColumnHeadersHeight = 25
        Me.LinksGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LinkCheckedColumn, Me.LinkNameColumn, Me.LinkWebSiteColumn, Me.LinkVisitedCountColumn, Me.LinkLastVisitedColumn, Me.LinkStarRatingColumn})
        Me.LinksGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinksGrid.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.ListOutlook
        Me.LinksGrid.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.LinksGrid.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LinksGrid.GridStyles.StyleDataCells = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LinksGrid.GridStyles.StyleRow = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LinksGrid.HideOuterBorders = True
        Me.LinksGrid.Location = New System.Drawing.Point(0, 0)
        Me.LinksGrid.Name = "dgvLinks"
        Me.LinksGrid.RowHeadersVisible = False
        Me.LinksGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LinksGrid.Size = New System.Drawing.Size(626, 237)
        Me.LinksGrid.TabIndex = 0
        '
        'LinkCheckedColumn
        '
        Me.LinkCheckedColumn.FalseValue = "False"
        Me.LinkCheckedColumn.FillWeight = 30.0!
        Me.LinkCheckedColumn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LinkCheckedColumn.Frozen = True
        Me.LinkCheckedColumn.HeaderText = ""
        Me.LinkCheckedColumn.MinimumWidth = 30
        Me.LinkCheckedColumn.Name = "colLinkChecked"
        Me.LinkCheckedColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LinkCheckedColumn.TrueValue = "True"
        Me.LinkCheckedColumn.Width = 30
        '
        'LinkNameColumn
        '
        Me.LinkNameColumn.Frozen = True
        Me.LinkNameColumn.HeaderText = "Folder"
        Me.LinkNameColumn.MinimumWidth = 100
        Me.LinkNameColumn.Name = "colLinkName"
        Me.LinkNameColumn.ReadOnly = True
        Me.LinkNameColumn.Width = 180
        '
        'LinkWebSiteColumn
        '
        Me.LinkWebSiteColumn.HeaderText = "Web Address"
        Me.LinkWebSiteColumn.MinimumWidth = 50
        Me.LinkWebSiteColumn.Name = "colLinkWebSite"
        Me.LinkWebSiteColumn.ReadOnly = True
        Me.LinkWebSiteColumn.Width = 120
        '
        'LinkVisitedCountColumn
        '
        Me.LinkVisitedCountColumn.HeaderText = "Used"
        Me.LinkVisitedCountColumn.MinimumWidth = 20
        Me.LinkVisitedCountColumn.Name = "colLinkVisitedCount"
        Me.LinkVisitedCountColumn.ReadOnly = True
        Me.LinkVisitedCountColumn.Width = 80
        '
        'LinkLastVisitedColumn
        '
        Me.LinkLastVisitedColumn.HeaderText = "Last Used"
        Me.LinkLastVisitedColumn.MinimumWidth = 40
        Me.LinkLastVisitedColumn.Name = "colLinkLastVisited"
        Me.LinkLastVisitedColumn.ReadOnly = True
        Me.LinkLastVisitedColumn.Width = 120
        '
        'LinkStarRatingColumn
        '
        Me.LinkStarRatingColumn.HeaderText = "Owner"
        Me.LinkStarRatingColumn.MinimumWidth = 40
        Me.LinkStarRatingColumn.Name = "colLinkStarRating"
        Me.LinkStarRatingColumn.ReadOnly = True
        Me.LinkStarRatingColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LinkStarRatingColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.LinkStarRatingColumn.Width = 80
        '
        'BackButton
        '
        Me.BackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackButton.AutoSize = True
        Me.BackButton.Enabled = False
        Me.BackButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Location = New System.Drawing.Point(436, 330)
        Me.BackButton.Name = "btnBack"
        Me.BackButton.Size = New System.Drawing.Size(65, 24)
        Me.BackButton.TabIndex = 9
        Me.BackButton.Values.Text = "Print"
        '
        'AgreeCheckBox
        '
        Me.AgreeCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AgreeCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.AgreeCheckBox.Location = New System.Drawing.Point(12, 309)
        Me.AgreeCheckBox.Name = "chkAgree"
        Me.AgreeCheckBox.Size = New System.Drawing.Size(425, 20)
        Me.AgreeCheckBox.TabIndex = 4
        Me.AgreeCheckBox.Text = "Select All Favorites/Folders"
        Me.AgreeCheckBox.Values.Text = "Select All Favorites/Folders"
        Me.AgreeCheckBox.Visible = False
        '
        'ProgressLabel
        '
        Me.ProgressLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressLabel.Location = New System.Drawing.Point(12, 334)
        Me.ProgressLabel.Name = "lblProgress"
        Me.ProgressLabel.Size = New System.Drawing.Size(64, 20)
        Me.ProgressLabel.TabIndex = 6
        Me.ProgressLabel.Values.Text = "Selected"
        Me.ProgressLabel.Visible = False
        '
        'JoinHeaderGroup
        '
        Me.JoinHeaderGroup.AllowButtonSpecToolTips = True
        Me.JoinHeaderGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JoinHeaderGroup.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.PrintButton, Me.PrintPreviewButton})
        Me.JoinHeaderGroup.Location = New System.Drawing.Point(12, 12)
        Me.JoinHeaderGroup.Name = "khgJoin"
        '
        'JoinHeaderGroup.Panel
        '
        Me.JoinHeaderGroup.Panel.Controls.Add(Me.ConditionsTextBox)
        Me.JoinHeaderGroup.Size = New System.Drawing.Size(628, 293)
        Me.JoinHeaderGroup.TabIndex = 3
        Me.JoinHeaderGroup.ValuesPrimary.Heading = "Conditions to join Peek-A-Boo Community"
        Me.JoinHeaderGroup.ValuesPrimary.Image = CType(resources.GetObject("khgJoin.ValuesPrimary.Image"), System.Drawing.Image)
        Me.JoinHeaderGroup.ValuesSecondary.Heading = "Peek-A-Boo Community Conditions"
        '
        'PrintButton
        '
        Me.PrintButton.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.PrintButton.ToolTipBody = "Access to Print the conditions of the Peek-A-Boo"
        Me.PrintButton.ToolTipImage = CType(resources.GetObject("btnPrint.ToolTipImage"), System.Drawing.Image)
        Me.PrintButton.ToolTipTitle = "Bookmarks origin"
        Me.PrintButton.UniqueName = "Print Conditions"
        '
        'PrintPreviewButton
        '
        Me.PrintPreviewButton.Image = CType(resources.GetObject("btnPrintPreview.Image"), System.Drawing.Image)
        Me.PrintPreviewButton.ToolTipBody = "Preview conditions to print"
        Me.PrintPreviewButton.ToolTipImage = CType(resources.GetObject("btnPrintPreview.ToolTipImage"), System.Drawing.Image)
        Me.PrintPreviewButton.ToolTipTitle = "Bookmarks origin"
        Me.PrintPreviewButton.UniqueName = "Preview Print"
        '
        'ConditionsTextBox
        '
        Me.ConditionsTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ConditionsTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ConditionsTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConditionsTextBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConditionsTextBox.ForeColor = System.Drawing.Color.Black
        Me.ConditionsTextBox.Location = New System.Drawing.Point(0, 0)
        Me.ConditionsTextBox.Name = "txtConditions"
        Me.ConditionsTextBox.ReadOnly = True
        Me.ConditionsTextBox.ShowSelectionMargin = True
        Me.ConditionsTextBox.Size = New System.Drawing.Size(626, 237)
        Me.ConditionsTextBox.TabIndex = 0
        Me.ConditionsTextBox.Text = ""
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.AutoSize = True
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBtn.Location = New System.Drawing.Point(578, 330)
        Me.CancelBtn.Name = "btnCancel"
        Me.CancelBtn.Size = New System.Drawing.Size(62, 24)
        Me.CancelBtn.TabIndex = 11
        Me.CancelBtn.Values.Text = "Cancel"
        '
        'NextButton
        '
        Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextButton.AutoSize = True
        Me.NextButton.Enabled = False
        Me.NextButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextButton.Location = New System.Drawing.Point(507, 330)
        Me.NextButton.Name = "btnNext"
        Me.NextButton.Size = New System.Drawing.Size(65, 24)
        Me.NextButton.TabIndex = 10
        Me.NextButton.Values.Text = "Next"
        '
        'PrintPreview
        '
        Me.PrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreview.ClientSize = New System.Drawing.Size(367, 300)
        Me.PrintPreview.Document = Me.PrintDoc
        Me.PrintPreview.Enabled = True
        Me.PrintPreview.Icon = CType(resources.GetObject("dglPrintPreview.Icon"), System.Drawing.Icon)
        Me.PrintPreview.Name = "dglPrintPreview"
        Me.PrintPreview.Visible = False
        '
        'PrintSetupDialog
        '
        Me.PrintSetupDialog.Document = Me.PrintDoc
        Me.PrintSetupDialog.UseEXDialog = True
        '
        'frmCommunityJoin
        '
        Me.AcceptButton = Me.NextButton
        Me.AllowButtonSpecToolTips = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(652, 366)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(200, 200)
        Me.Name = "frmCommunityJoin"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "frmCommunityJoin"
        Me.Text = "Join Peek-A-Boo Community"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.NewUserHeaderGroup.Panel.ResumeLayout(False)
        Me.NewUserHeaderGroup.Panel.PerformLayout()
        CType(Me.NewUserHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NewUserHeaderGroup.ResumeLayout(False)
        Me.SelectionHeaderGroup.Panel.ResumeLayout(False)
        CType(Me.SelectionHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectionHeaderGroup.ResumeLayout(False)
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectHeaderGroup.Panel.ResumeLayout(False)
        CType(Me.SelectHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectHeaderGroup.ResumeLayout(False)
        CType(Me.LinksGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JoinHeaderGroup.Panel.ResumeLayout(False)
        CType(Me.JoinHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JoinHeaderGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents CancelBtn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NextButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents JoinHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ProgressLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents AgreeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BackButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SelectHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ConditionsTextBox As SolroRa.ControlsV.RichTextBoxPrintCtrl
    Friend WithEvents SelectionHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents SelectionGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ViewFolderButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ViewAtoZButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ViewWebSiteButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents FavSelectedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LinksGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ErrorLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SelectAllButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents SelectNoneButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PrintButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PrintSelectedButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents LinkCheckedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LinkNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkWebSiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkVisitedCountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLastVisitedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkStarRatingColumn As SolroRa.Controls.DataViewColumns.RatingColumn
    Friend WithEvents PrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintSetupDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents NewUserHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents UserPasswordBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UserNameBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UserPasswordLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PleaseWaitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserCreateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents UserNameReqLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordReqLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserEmailRegLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserEmailBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UserEmailLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoadingSpinner As SolroRa.Controls.LoadingCircle
    Friend WithEvents UserErrorLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FavoriteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SiteUrlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UrlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainProgressBar As SolroRa.Controls.XpProgressBar
End Class
End Namespace
