Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.Star5Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Star4Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Star3Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Star2Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Star1Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.RequiredLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ErrorLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.BirthYearComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CountryComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CityTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CountryLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CityLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BirthYearLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LastNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.FirstNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.EmailTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.HeaderPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PrivacyLinkLabel = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.InfoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SerialNoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.EmailLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LastNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FirstNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RegisterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ToolTip = New SolroRa.ControlsV.SuperToolTip
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        CType(Me.BirthYearComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountryComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Star5Label)
        Me.MainPanel.Controls.Add(Me.Star4Label)
        Me.MainPanel.Controls.Add(Me.Star3Label)
        Me.MainPanel.Controls.Add(Me.Star2Label)
        Me.MainPanel.Controls.Add(Me.Star1Label)
        Me.MainPanel.Controls.Add(Me.RequiredLabel)
        Me.MainPanel.Controls.Add(Me.StatusStrip)
        Me.MainPanel.Controls.Add(Me.BirthYearComboBox)
        Me.MainPanel.Controls.Add(Me.CountryComboBox)
        Me.MainPanel.Controls.Add(Me.CityTextBox)
        Me.MainPanel.Controls.Add(Me.CountryLabel)
        Me.MainPanel.Controls.Add(Me.CityLabel)
        Me.MainPanel.Controls.Add(Me.BirthYearLabel)
        Me.MainPanel.Controls.Add(Me.LastNameTextBox)
        Me.MainPanel.Controls.Add(Me.FirstNameTextBox)
        Me.MainPanel.Controls.Add(Me.EmailTextBox)
        Me.MainPanel.Controls.Add(Me.HeaderPanel)
        Me.MainPanel.Controls.Add(Me.SerialNoLabel)
        Me.MainPanel.Controls.Add(Me.EmailLabel)
        Me.MainPanel.Controls.Add(Me.LastNameLabel)
        Me.MainPanel.Controls.Add(Me.FirstNameLabel)
        Me.MainPanel.Controls.Add(Me.CancelButton)
        Me.MainPanel.Controls.Add(Me.RegisterButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(455, 381)
        Me.MainPanel.TabIndex = 0
        '
        'Star5Label
        '
        Me.Star5Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Star5Label.Location = New System.Drawing.Point(327, 270)
        Me.Star5Label.Name = "lblSerialNo"
        Me.Star5Label.Size = New System.Drawing.Size(16, 20)
        Me.Star5Label.TabIndex = 18
        Me.Star5Label.Values.Text = "*"
        '
        'Star4Label
        '
        Me.Star4Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Star4Label.Location = New System.Drawing.Point(327, 235)
        Me.Star4Label.Name = "lblEmail"
        Me.Star4Label.Size = New System.Drawing.Size(16, 20)
        Me.Star4Label.TabIndex = 15
        Me.Star4Label.Values.Text = "*"
        '
        'Star3Label
        '
        Me.Star3Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Star3Label.Location = New System.Drawing.Point(210, 202)
        Me.Star3Label.Name = "lblLastName"
        Me.Star3Label.Size = New System.Drawing.Size(16, 20)
        Me.Star3Label.TabIndex = 12
        Me.Star3Label.Values.Text = "*"
        '
        'Star2Label
        '
        Me.Star2Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Star2Label.Location = New System.Drawing.Point(386, 166)
        Me.Star2Label.Name = "lblFirstName"
        Me.Star2Label.Size = New System.Drawing.Size(16, 20)
        Me.Star2Label.TabIndex = 9
        Me.Star2Label.Values.Text = "*"
        '
        'Star1Label
        '
        Me.Star1Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Star1Label.Location = New System.Drawing.Point(327, 132)
        Me.Star1Label.Name = "lblStar5"
        Me.Star1Label.Size = New System.Drawing.Size(16, 20)
        Me.Star1Label.TabIndex = 6
        Me.Star1Label.Values.Text = "*"
        '
        'RequiredLabel
        '
        Me.RequiredLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.RequiredLabel.Location = New System.Drawing.Point(327, 100)
        Me.RequiredLabel.Name = "lblStar4"
        Me.RequiredLabel.Size = New System.Drawing.Size(103, 20)
        Me.RequiredLabel.TabIndex = 3
        Me.RequiredLabel.Values.Text = LocalizedResources.GetText871()
        '
        'StatusStrip
        '
        Me.StatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ErrorLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 359)
        Me.StatusStrip.Name = "stpMain"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip.Size = New System.Drawing.Size(455, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 22
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "lblStatus"
        Me.StatusLabel.Size = New System.Drawing.Size(48, 17)
        Me.StatusLabel.Text = LocalizedResources.GetText1064()
        '
        'ErrorLabel
        '
        Me.ErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.ErrorLabel.Name = "lblError"
        Me.ErrorLabel.Size = New System.Drawing.Size(79, 17)
        Me.ErrorLabel.Text = LocalizedResources.GetText776()
        '
        'BirthYearComboBox
        '
        Me.BirthYearComboBox.AlwaysActive = False
        Me.BirthYearComboBox.BackColor = System.Drawing.SystemColors.Info
        Me.BirthYearComboBox.DropDownWidth = 92
        Me.BirthYearComboBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.BirthYearComboBox.Location = New System.Drawing.Point(112, 200)
        Me.BirthYearComboBox.Name = "cmbBirthYear"
        Me.BirthYearComboBox.Size = New System.Drawing.Size(92, 23)
        Me.BirthYearComboBox.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BirthYearComboBox.StateCommon.ComboBox.Border.Rounding = 2
        Me.ToolTip.SetSuperToolTipFooter(Me.BirthYearComboBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.BirthYearComboBox, CType(resources.GetObject("cmbBirthYear.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.BirthYearComboBox, CType(resources.GetObject("cmbBirthYear.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.BirthYearComboBox, LocalizedResources.GetText771())
        Me.ToolTip.SetSuperToolTipTitle(Me.BirthYearComboBox, LocalizedResources.GetText841())
        Me.BirthYearComboBox.TabIndex = 11
        Me.ToolTip.SetToolTip(Me.BirthYearComboBox, LocalizedResources.GetText771())
        '
        'CountryComboBox
        '
        Me.CountryComboBox.AlwaysActive = False
        Me.CountryComboBox.AutoCompleteCustomSource.AddRange(New String() { _
            ResourceStrings.DecodeString(118732292), ResourceStrings.DecodeString(118732337), ResourceStrings.DecodeString(118732326), ResourceStrings.DecodeString(118732375), ResourceStrings.DecodeString(118732365), ResourceStrings.DecodeString(118732402), ResourceStrings.DecodeString(118732384), ResourceStrings.DecodeString(118732688), ResourceStrings.DecodeString(118732674), ResourceStrings.DecodeString(118732711), _
            ResourceStrings.DecodeString(118732758), ResourceStrings.DecodeString(118732743), ResourceStrings.DecodeString(118732787), ResourceStrings.DecodeString(118732774), ResourceStrings.DecodeString(118732547), ResourceStrings.DecodeString(118732601), ResourceStrings.DecodeString(118732584), ResourceStrings.DecodeString(118732633), ResourceStrings.DecodeString(118732619), ResourceStrings.DecodeString(118732664), _
            ResourceStrings.DecodeString(118732649), ResourceStrings.DecodeString(118731909), ResourceStrings.DecodeString(118731959), ResourceStrings.DecodeString(118731943), ResourceStrings.DecodeString(118731996), ResourceStrings.DecodeString(118731981), ResourceStrings.DecodeString(118732018), ResourceStrings.DecodeString(118732000), ResourceStrings.DecodeString(118731799), ResourceStrings.DecodeString(118731780), _
            ResourceStrings.DecodeString(118731786), ResourceStrings.DecodeString(118731835), ResourceStrings.DecodeString(118731865), ResourceStrings.DecodeString(118731849), ResourceStrings.DecodeString(118731876), ResourceStrings.DecodeString(118731882), ResourceStrings.DecodeString(118732168), ResourceStrings.DecodeString(118732222), ResourceStrings.DecodeString(118732206), ResourceStrings.DecodeString(118732250), _
            ResourceStrings.DecodeString(118732235), ResourceStrings.DecodeString(118732283), ResourceStrings.DecodeString(118732267), ResourceStrings.DecodeString(118732057), ResourceStrings.DecodeString(118732043), ResourceStrings.DecodeString(118732065), ResourceStrings.DecodeString(118732097), ResourceStrings.DecodeString(118732149), ResourceStrings.DecodeString(118732152), ResourceStrings.DecodeString(118732143), _
            ResourceStrings.DecodeString(118731399), ResourceStrings.DecodeString(118731454), ResourceStrings.DecodeString(118731477), ResourceStrings.DecodeString(118731461), ResourceStrings.DecodeString(118731466), ResourceStrings.DecodeString(118731494), ResourceStrings.DecodeString(118731289), ResourceStrings.DecodeString(118731275), ResourceStrings.DecodeString(118731302), ResourceStrings.DecodeString(118731351), _
            ResourceStrings.DecodeString(118731355), ResourceStrings.DecodeString(118731337), ResourceStrings.DecodeString(118731367), ResourceStrings.DecodeString(118731668), ResourceStrings.DecodeString(118731708), ResourceStrings.DecodeString(118731692), ResourceStrings.DecodeString(118731740), ResourceStrings.DecodeString(118731766), ResourceStrings.DecodeString(118731744), ResourceStrings.DecodeString(118731537), _
            ResourceStrings.DecodeString(118731524), ResourceStrings.DecodeString(118731569), ResourceStrings.DecodeString(118731560), ResourceStrings.DecodeString(118731609), ResourceStrings.DecodeString(118731598), ResourceStrings.DecodeString(118731646), ResourceStrings.DecodeString(118730901), ResourceStrings.DecodeString(118730940), ResourceStrings.DecodeString(118730923), ResourceStrings.DecodeString(118730975), _
            ResourceStrings.DecodeString(118730956), ResourceStrings.DecodeString(118730994), ResourceStrings.DecodeString(118730985), ResourceStrings.DecodeString(118730753), ResourceStrings.DecodeString(118730794), ResourceStrings.DecodeString(118730841), ResourceStrings.DecodeString(118730831), ResourceStrings.DecodeString(118730873), ResourceStrings.DecodeString(118730862), ResourceStrings.DecodeString(118731167), _
            ResourceStrings.DecodeString(118731138), ResourceStrings.DecodeString(118731197), ResourceStrings.DecodeString(118731221), ResourceStrings.DecodeString(118731227), ResourceStrings.DecodeString(118731210), ResourceStrings.DecodeString(118731259), ResourceStrings.DecodeString(118731029), ResourceStrings.DecodeString(118731033), ResourceStrings.DecodeString(118731016), ResourceStrings.DecodeString(118731064), _
            ResourceStrings.DecodeString(118731054), ResourceStrings.DecodeString(118731077), ResourceStrings.DecodeString(118731083), ResourceStrings.DecodeString(118731134), ResourceStrings.DecodeString(118734465), ResourceStrings.DecodeString(118734513), ResourceStrings.DecodeString(118734496), ResourceStrings.DecodeString(118734558), ResourceStrings.DecodeString(118734543), ResourceStrings.DecodeString(118734588), _
            ResourceStrings.DecodeString(118734563), ResourceStrings.DecodeString(118734367), ResourceStrings.DecodeString(118734350), ResourceStrings.DecodeString(118734386), ResourceStrings.DecodeString(118734374), ResourceStrings.DecodeString(118734423), ResourceStrings.DecodeString(118734400), ResourceStrings.DecodeString(118734454), ResourceStrings.DecodeString(118734437), ResourceStrings.DecodeString(118734442), _
            ResourceStrings.DecodeString(118734725), ResourceStrings.DecodeString(118734728), ResourceStrings.DecodeString(118734759), ResourceStrings.DecodeString(118734805), ResourceStrings.DecodeString(118734787), ResourceStrings.DecodeString(118734833), ResourceStrings.DecodeString(118734826), ResourceStrings.DecodeString(118734596), ResourceStrings.DecodeString(118734603), ResourceStrings.DecodeString(118734631), _
            ResourceStrings.DecodeString(118734679), ResourceStrings.DecodeString(118734666), ResourceStrings.DecodeString(118734712), ResourceStrings.DecodeString(118734698), ResourceStrings.DecodeString(118733982), ResourceStrings.DecodeString(118733964), ResourceStrings.DecodeString(118734013), ResourceStrings.DecodeString(118733986), ResourceStrings.DecodeString(118734035), ResourceStrings.DecodeString(118734022), _
            ResourceStrings.DecodeString(118734077), ResourceStrings.DecodeString(118734060), ResourceStrings.DecodeString(118733854), ResourceStrings.DecodeString(118733837), ResourceStrings.DecodeString(118733884), ResourceStrings.DecodeString(118733870), ResourceStrings.DecodeString(118733916), ResourceStrings.DecodeString(118733900), ResourceStrings.DecodeString(118733948), ResourceStrings.DecodeString(118733920), _
            ResourceStrings.DecodeString(118734231), ResourceStrings.DecodeString(118734223), ResourceStrings.DecodeString(118734265), ResourceStrings.DecodeString(118734251), ResourceStrings.DecodeString(118734298), ResourceStrings.DecodeString(118734283), ResourceStrings.DecodeString(118734329), ResourceStrings.DecodeString(118734315), ResourceStrings.DecodeString(118734081), ResourceStrings.DecodeString(118734134), _
            ResourceStrings.DecodeString(118734116), ResourceStrings.DecodeString(118734164), ResourceStrings.DecodeString(118734150), ResourceStrings.DecodeString(118734192), ResourceStrings.DecodeString(118734177), ResourceStrings.DecodeString(118733459), ResourceStrings.DecodeString(118733440), ResourceStrings.DecodeString(118733489), ResourceStrings.DecodeString(118733476), ResourceStrings.DecodeString(118733522), _
            ResourceStrings.DecodeString(118733505), ResourceStrings.DecodeString(118733554), ResourceStrings.DecodeString(118733334), ResourceStrings.DecodeString(118733325), ResourceStrings.DecodeString(118733374), ResourceStrings.DecodeString(118733353), ResourceStrings.DecodeString(118733404), ResourceStrings.DecodeString(118733389), ResourceStrings.DecodeString(118733425), ResourceStrings.DecodeString(118733423), _
            ResourceStrings.DecodeString(118733720), ResourceStrings.DecodeString(118733752), ResourceStrings.DecodeString(118733742), ResourceStrings.DecodeString(118733778), ResourceStrings.DecodeString(118733769), ResourceStrings.DecodeString(118733817), ResourceStrings.DecodeString(118733804), ResourceStrings.DecodeString(118733595), ResourceStrings.DecodeString(118733577), ResourceStrings.DecodeString(118733601), _
            ResourceStrings.DecodeString(118733662), ResourceStrings.DecodeString(118733646), ResourceStrings.DecodeString(118733682), ResourceStrings.DecodeString(118733679), ResourceStrings.DecodeString(118732935), ResourceStrings.DecodeString(118732981), ResourceStrings.DecodeString(118732965), ResourceStrings.DecodeString(118733014), ResourceStrings.DecodeString(118732997), ResourceStrings.DecodeString(118733002), _
            ResourceStrings.DecodeString(118733033), ResourceStrings.DecodeString(118732830), ResourceStrings.DecodeString(118732812), ResourceStrings.DecodeString(118732850), ResourceStrings.DecodeString(118732846), ResourceStrings.DecodeString(118732877), ResourceStrings.DecodeString(118732926), ResourceStrings.DecodeString(118733209), ResourceStrings.DecodeString(118733217), ResourceStrings.DecodeString(118733268), _
            ResourceStrings.DecodeString(118733254), ResourceStrings.DecodeString(118733285), ResourceStrings.DecodeString(118733073), ResourceStrings.DecodeString(118733062), ResourceStrings.DecodeString(118733108), ResourceStrings.DecodeString(118733094), ResourceStrings.DecodeString(118733138), ResourceStrings.DecodeString(118733133), ResourceStrings.DecodeString(118733181), ResourceStrings.DecodeString(118733165), _
            ResourceStrings.DecodeString(118720154), ResourceStrings.DecodeString(118720139), ResourceStrings.DecodeString(118720167), ResourceStrings.DecodeString(118720243), ResourceStrings.DecodeString(118720236), ResourceStrings.DecodeString(118720019), ResourceStrings.DecodeString(118720008), ResourceStrings.DecodeString(118720059), ResourceStrings.DecodeString(118720046), ResourceStrings.DecodeString(118720094), _
            ResourceStrings.DecodeString(118720078), ResourceStrings.DecodeString(118720121), ResourceStrings.DecodeString(118720111), ResourceStrings.DecodeString(118720408), ResourceStrings.DecodeString(118720399), ResourceStrings.DecodeString(118720445), ResourceStrings.DecodeString(118720431), ResourceStrings.DecodeString(118720479), ResourceStrings.DecodeString(118720463), ResourceStrings.DecodeString(118720499), _
            ResourceStrings.DecodeString(118720480), ResourceStrings.DecodeString(118720279), ResourceStrings.DecodeString(118720264), ResourceStrings.DecodeString(118720289), ResourceStrings.DecodeString(118720342), ResourceStrings.DecodeString(118720324), ResourceStrings.DecodeString(118720368), ResourceStrings.DecodeString(118719632), ResourceStrings.DecodeString(118719622), ResourceStrings.DecodeString(118719668), _
            ResourceStrings.DecodeString(118719653), ResourceStrings.DecodeString(118719705), ResourceStrings.DecodeString(118719735), ResourceStrings.DecodeString(118719714), ResourceStrings.DecodeString(118719507), ResourceStrings.DecodeString(118719501), ResourceStrings.DecodeString(118719538), ResourceStrings.DecodeString(118719533), ResourceStrings.DecodeString(118719581), ResourceStrings.DecodeString(118719563), _
            ResourceStrings.DecodeString(118719588), ResourceStrings.DecodeString(118719903), ResourceStrings.DecodeString(118719886), ResourceStrings.DecodeString(118719908), ResourceStrings.DecodeString(118719915), ResourceStrings.DecodeString(118719941), ResourceStrings.DecodeString(118719947)})
        Me.CountryComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CountryComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CountryComboBox.BackColor = System.Drawing.SystemColors.Info
        Me.CountryComboBox.DropDownWidth = 210
        Me.CountryComboBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.CountryComboBox.Items.AddRange(New Object() { _
            ResourceStrings.DecodeString(118732292), ResourceStrings.DecodeString(118732337), ResourceStrings.DecodeString(118732326), ResourceStrings.DecodeString(118732375), ResourceStrings.DecodeString(118732365), ResourceStrings.DecodeString(118732402), ResourceStrings.DecodeString(118732384), ResourceStrings.DecodeString(118732688), ResourceStrings.DecodeString(118732674), ResourceStrings.DecodeString(118732711), _
            ResourceStrings.DecodeString(118732758), ResourceStrings.DecodeString(118732743), ResourceStrings.DecodeString(118732787), ResourceStrings.DecodeString(118732774), ResourceStrings.DecodeString(118732547), ResourceStrings.DecodeString(118732601), ResourceStrings.DecodeString(118732584), ResourceStrings.DecodeString(118732633), ResourceStrings.DecodeString(118732619), ResourceStrings.DecodeString(118732664), _
            ResourceStrings.DecodeString(118732649), ResourceStrings.DecodeString(118731909), ResourceStrings.DecodeString(118731959), ResourceStrings.DecodeString(118731943), ResourceStrings.DecodeString(118731996), ResourceStrings.DecodeString(118731981), ResourceStrings.DecodeString(118732018), ResourceStrings.DecodeString(118732000), ResourceStrings.DecodeString(118731799), ResourceStrings.DecodeString(118731780), _
            ResourceStrings.DecodeString(118731786), ResourceStrings.DecodeString(118731835), ResourceStrings.DecodeString(118731865), ResourceStrings.DecodeString(118731849), ResourceStrings.DecodeString(118731876), ResourceStrings.DecodeString(118731882), ResourceStrings.DecodeString(118732168), ResourceStrings.DecodeString(118732222), ResourceStrings.DecodeString(118732206), ResourceStrings.DecodeString(118732250), _
            ResourceStrings.DecodeString(118732235), ResourceStrings.DecodeString(118732283), ResourceStrings.DecodeString(118732267), ResourceStrings.DecodeString(118732057), ResourceStrings.DecodeString(118732043), ResourceStrings.DecodeString(118732065), ResourceStrings.DecodeString(118732097), ResourceStrings.DecodeString(118732149), ResourceStrings.DecodeString(118732152), ResourceStrings.DecodeString(118732143), _
            ResourceStrings.DecodeString(118731399), ResourceStrings.DecodeString(118731454), ResourceStrings.DecodeString(118731477), ResourceStrings.DecodeString(118731461), ResourceStrings.DecodeString(118731466), ResourceStrings.DecodeString(118731494), ResourceStrings.DecodeString(118731289), ResourceStrings.DecodeString(118731275), ResourceStrings.DecodeString(118731302), ResourceStrings.DecodeString(118731351), _
            ResourceStrings.DecodeString(118731355), ResourceStrings.DecodeString(118731337), ResourceStrings.DecodeString(118731367), ResourceStrings.DecodeString(118731668), ResourceStrings.DecodeString(118731708), ResourceStrings.DecodeString(118731692), ResourceStrings.DecodeString(118731740), ResourceStrings.DecodeString(118731766), ResourceStrings.DecodeString(118731744), ResourceStrings.DecodeString(118731537), _
            ResourceStrings.DecodeString(118731524), ResourceStrings.DecodeString(118731569), ResourceStrings.DecodeString(118731560), ResourceStrings.DecodeString(118731609), ResourceStrings.DecodeString(118731598), ResourceStrings.DecodeString(118731646), ResourceStrings.DecodeString(118730901), ResourceStrings.DecodeString(118730940), ResourceStrings.DecodeString(118730923), ResourceStrings.DecodeString(118730975), _
            ResourceStrings.DecodeString(118730956), ResourceStrings.DecodeString(118730994), ResourceStrings.DecodeString(118730985), ResourceStrings.DecodeString(118730753), ResourceStrings.DecodeString(118730794), ResourceStrings.DecodeString(118730841), ResourceStrings.DecodeString(118730831), ResourceStrings.DecodeString(118730873), ResourceStrings.DecodeString(118730862), ResourceStrings.DecodeString(118731167), _
            ResourceStrings.DecodeString(118731138), ResourceStrings.DecodeString(118731197), ResourceStrings.DecodeString(118731221), ResourceStrings.DecodeString(118731227), ResourceStrings.DecodeString(118731210), ResourceStrings.DecodeString(118731259), ResourceStrings.DecodeString(118731029), ResourceStrings.DecodeString(118731033), ResourceStrings.DecodeString(118731016), ResourceStrings.DecodeString(118731064), _
            ResourceStrings.DecodeString(118731054), ResourceStrings.DecodeString(118731077), ResourceStrings.DecodeString(118731083), ResourceStrings.DecodeString(118731134), ResourceStrings.DecodeString(118734465), ResourceStrings.DecodeString(118734513), ResourceStrings.DecodeString(118734496), ResourceStrings.DecodeString(118734558), ResourceStrings.DecodeString(118734543), ResourceStrings.DecodeString(118734588), _
            ResourceStrings.DecodeString(118734563), ResourceStrings.DecodeString(118734367), ResourceStrings.DecodeString(118734350), ResourceStrings.DecodeString(118734386), ResourceStrings.DecodeString(118734374), ResourceStrings.DecodeString(118734423), ResourceStrings.DecodeString(118734400), ResourceStrings.DecodeString(118734454), ResourceStrings.DecodeString(118734437), ResourceStrings.DecodeString(118734442), _
            ResourceStrings.DecodeString(118734725), ResourceStrings.DecodeString(118734728), ResourceStrings.DecodeString(118734759), ResourceStrings.DecodeString(118734805), ResourceStrings.DecodeString(118734787), ResourceStrings.DecodeString(118734833), ResourceStrings.DecodeString(118734826), ResourceStrings.DecodeString(118734596), ResourceStrings.DecodeString(118734603), ResourceStrings.DecodeString(118734631), _
            ResourceStrings.DecodeString(118734679), ResourceStrings.DecodeString(118734666), ResourceStrings.DecodeString(118734712), ResourceStrings.DecodeString(118734698), ResourceStrings.DecodeString(118733982), ResourceStrings.DecodeString(118733964), ResourceStrings.DecodeString(118734013), ResourceStrings.DecodeString(118733986), ResourceStrings.DecodeString(118734035), ResourceStrings.DecodeString(118734022), _
            ResourceStrings.DecodeString(118734077), ResourceStrings.DecodeString(118734060), ResourceStrings.DecodeString(118733854), ResourceStrings.DecodeString(118733837), ResourceStrings.DecodeString(118733884), ResourceStrings.DecodeString(118733870), ResourceStrings.DecodeString(118733916), ResourceStrings.DecodeString(118733900), ResourceStrings.DecodeString(118733948), ResourceStrings.DecodeString(118733920), _
            ResourceStrings.DecodeString(118734231), ResourceStrings.DecodeString(118734223), ResourceStrings.DecodeString(118734265), ResourceStrings.DecodeString(118734251), ResourceStrings.DecodeString(118734298), ResourceStrings.DecodeString(118734283), ResourceStrings.DecodeString(118734329), ResourceStrings.DecodeString(118734315), ResourceStrings.DecodeString(118734081), ResourceStrings.DecodeString(118734134), _
            ResourceStrings.DecodeString(118734116), ResourceStrings.DecodeString(118734164), ResourceStrings.DecodeString(118734150), ResourceStrings.DecodeString(118734192), ResourceStrings.DecodeString(118734177), ResourceStrings.DecodeString(118733459), ResourceStrings.DecodeString(118733440), ResourceStrings.DecodeString(118733489), ResourceStrings.DecodeString(118733476), ResourceStrings.DecodeString(118733522), _
            ResourceStrings.DecodeString(118733505), ResourceStrings.DecodeString(118733554), ResourceStrings.DecodeString(118733334), ResourceStrings.DecodeString(118733325), ResourceStrings.DecodeString(118733374), ResourceStrings.DecodeString(118733353), ResourceStrings.DecodeString(118733404), ResourceStrings.DecodeString(118733389), ResourceStrings.DecodeString(118733425), ResourceStrings.DecodeString(118733423), _
            ResourceStrings.DecodeString(118733720), ResourceStrings.DecodeString(118733752), ResourceStrings.DecodeString(118733742), ResourceStrings.DecodeString(118733778), ResourceStrings.DecodeString(118733769), ResourceStrings.DecodeString(118733817), ResourceStrings.DecodeString(118733804), ResourceStrings.DecodeString(118733595), ResourceStrings.DecodeString(118733577), ResourceStrings.DecodeString(118733601), _
            ResourceStrings.DecodeString(118733662), ResourceStrings.DecodeString(118733646), ResourceStrings.DecodeString(118733682), ResourceStrings.DecodeString(118733679), ResourceStrings.DecodeString(118732935), ResourceStrings.DecodeString(118732981), ResourceStrings.DecodeString(118732965), ResourceStrings.DecodeString(118733014), ResourceStrings.DecodeString(118732997), ResourceStrings.DecodeString(118733002), _
            ResourceStrings.DecodeString(118733033), ResourceStrings.DecodeString(118732830), ResourceStrings.DecodeString(118732812), ResourceStrings.DecodeString(118732850), ResourceStrings.DecodeString(118732846), ResourceStrings.DecodeString(118732877), ResourceStrings.DecodeString(118732926), ResourceStrings.DecodeString(118733209), ResourceStrings.DecodeString(118733217), ResourceStrings.DecodeString(118733268), _
            ResourceStrings.DecodeString(118733254), ResourceStrings.DecodeString(118733285), ResourceStrings.DecodeString(118733073), ResourceStrings.DecodeString(118733062), ResourceStrings.DecodeString(118733108), ResourceStrings.DecodeString(118733094), ResourceStrings.DecodeString(118733138), ResourceStrings.DecodeString(118733133), ResourceStrings.DecodeString(118733181), ResourceStrings.DecodeString(118733165), _
            ResourceStrings.DecodeString(118720154), ResourceStrings.DecodeString(118720139), ResourceStrings.DecodeString(118720167), ResourceStrings.DecodeString(118720243), ResourceStrings.DecodeString(118720236), ResourceStrings.DecodeString(118720019), ResourceStrings.DecodeString(118720008), ResourceStrings.DecodeString(118720059), ResourceStrings.DecodeString(118720046), ResourceStrings.DecodeString(118720094), _
            ResourceStrings.DecodeString(118720078), ResourceStrings.DecodeString(118720121), ResourceStrings.DecodeString(118720111), ResourceStrings.DecodeString(118720408), ResourceStrings.DecodeString(118720399), ResourceStrings.DecodeString(118720445), ResourceStrings.DecodeString(118720431), ResourceStrings.DecodeString(118720479), ResourceStrings.DecodeString(118720463), ResourceStrings.DecodeString(118720499), _
            ResourceStrings.DecodeString(118720480), ResourceStrings.DecodeString(118720279), ResourceStrings.DecodeString(118720264), ResourceStrings.DecodeString(118720289), ResourceStrings.DecodeString(118720342), ResourceStrings.DecodeString(118720324), ResourceStrings.DecodeString(118720368), ResourceStrings.DecodeString(118719632), ResourceStrings.DecodeString(118719622), ResourceStrings.DecodeString(118719668), _
            ResourceStrings.DecodeString(118719653), ResourceStrings.DecodeString(118719705), ResourceStrings.DecodeString(118719735), ResourceStrings.DecodeString(118719714), ResourceStrings.DecodeString(118719507), ResourceStrings.DecodeString(118719501), ResourceStrings.DecodeString(118719538), ResourceStrings.DecodeString(118719533), ResourceStrings.DecodeString(118719581), ResourceStrings.DecodeString(118719563), _
            ResourceStrings.DecodeString(118719588), ResourceStrings.DecodeString(118719903), ResourceStrings.DecodeString(118719886), ResourceStrings.DecodeString(118719908), ResourceStrings.DecodeString(118719915), ResourceStrings.DecodeString(118719941), ResourceStrings.DecodeString(118719995), ResourceStrings.DecodeString(118719976)})
        Me.CountryComboBox.Location = New System.Drawing.Point(112, 268)
        Me.CountryComboBox.Name = "cmbCountry"
        Me.CountryComboBox.Size = New System.Drawing.Size(210, 23)
        Me.CountryComboBox.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CountryComboBox.StateActive.ComboBox.Border.Rounding = 2
        Me.CountryComboBox.StateNormal.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CountryComboBox.StateNormal.ComboBox.Border.Rounding = 2
        Me.CountryComboBox.StateNormal.ComboBox.Border.Width = 1
        Me.ToolTip.SetSuperToolTipFooter(Me.CountryComboBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.CountryComboBox, CType(resources.GetObject("cmbCountry.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.CountryComboBox, CType(resources.GetObject("cmbCountry.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.CountryComboBox, LocalizedResources.GetText767())
        Me.ToolTip.SetSuperToolTipTitle(Me.CountryComboBox, LocalizedResources.GetText841())
        Me.CountryComboBox.TabIndex = 17
        Me.CountryComboBox.Text = "United States"
        Me.ToolTip.SetToolTip(Me.CountryComboBox, LocalizedResources.GetText767())
        '
        'CityTextBox
        '
        Me.CityTextBox.AlwaysActive = False
        Me.CityTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.CityTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.CityTextBox.Location = New System.Drawing.Point(112, 234)
        Me.CityTextBox.MaxLength = 50
        Me.CityTextBox.Name = "txtCity"
        Me.CityTextBox.Size = New System.Drawing.Size(209, 22)
        Me.CityTextBox.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CityTextBox.StateActive.Border.Rounding = 2
        Me.CityTextBox.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CityTextBox.StateNormal.Border.Rounding = 2
        Me.CityTextBox.StateNormal.Border.Width = 1
        Me.ToolTip.SetSuperToolTipFooter(Me.CityTextBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.CityTextBox, CType(resources.GetObject("txtCity.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.CityTextBox, CType(resources.GetObject("txtCity.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.CityTextBox, LocalizedResources.GetText758())
        Me.ToolTip.SetSuperToolTipTitle(Me.CityTextBox, LocalizedResources.GetText841())
        Me.CityTextBox.TabIndex = 14
        Me.ToolTip.SetToolTip(Me.CityTextBox, LocalizedResources.GetText758())
        '
        'CountryLabel
        '
        Me.CountryLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CountryLabel.Location = New System.Drawing.Point(44, 270)
        Me.CountryLabel.Name = "lblBirthYear"
        Me.CountryLabel.Size = New System.Drawing.Size(63, 20)
        Me.CountryLabel.TabIndex = 16
        Me.CountryLabel.Values.Text = LocalizedResources.GetText191()
        '
        'CityLabel
        '
        Me.CityLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CityLabel.Location = New System.Drawing.Point(65, 234)
        Me.CityLabel.Name = "lblCountry"
        Me.CityLabel.Size = New System.Drawing.Size(41, 20)
        Me.CityLabel.TabIndex = 13
        Me.CityLabel.Values.Text = LocalizedResources.GetText149()
        '
        'BirthYearLabel
        '
        Me.BirthYearLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BirthYearLabel.Location = New System.Drawing.Point(22, 200)
        Me.BirthYearLabel.Name = "lblCity"
        Me.BirthYearLabel.Size = New System.Drawing.Size(87, 20)
        Me.BirthYearLabel.TabIndex = 10
        Me.BirthYearLabel.Values.Text = LocalizedResources.GetText1317()
        '
        'LastNameTextBox
        '
        Me.LastNameTextBox.AlwaysActive = False
        Me.LastNameTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.LastNameTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.LastNameTextBox.Location = New System.Drawing.Point(112, 132)
        Me.LastNameTextBox.MaxLength = 50
        Me.LastNameTextBox.Name = "txtEmail"
        Me.LastNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.LastNameTextBox.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.LastNameTextBox.StateActive.Border.Rounding = 2
        Me.LastNameTextBox.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.LastNameTextBox.StateNormal.Border.Rounding = 2
        Me.LastNameTextBox.StateNormal.Border.Width = 1
        Me.ToolTip.SetSuperToolTipFooter(Me.LastNameTextBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.LastNameTextBox, CType(resources.GetObject("txtEmail.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.LastNameTextBox, CType(resources.GetObject("txtEmail.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.LastNameTextBox, LocalizedResources.GetText761())
        Me.ToolTip.SetSuperToolTipTitle(Me.LastNameTextBox, LocalizedResources.GetText841())
        Me.LastNameTextBox.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.LastNameTextBox, LocalizedResources.GetText761())
        '
        'FirstNameTextBox
        '
        Me.FirstNameTextBox.AlwaysActive = False
        Me.FirstNameTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.FirstNameTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.FirstNameTextBox.Location = New System.Drawing.Point(112, 99)
        Me.FirstNameTextBox.MaxLength = 50
        Me.FirstNameTextBox.Name = "txtFirstName"
        Me.FirstNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.FirstNameTextBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.FirstNameTextBox.StateCommon.Border.Rounding = 2
        Me.ToolTip.SetSuperToolTipFooter(Me.FirstNameTextBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.FirstNameTextBox, CType(resources.GetObject("txtFirstName.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.FirstNameTextBox, CType(resources.GetObject("txtFirstName.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.FirstNameTextBox, LocalizedResources.GetText760())
        Me.ToolTip.SetSuperToolTipTitle(Me.FirstNameTextBox, LocalizedResources.GetText841())
        Me.FirstNameTextBox.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.FirstNameTextBox, LocalizedResources.GetText760())
        '
        'EmailTextBox
        '
        Me.EmailTextBox.AlwaysActive = False
        Me.EmailTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.EmailTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.EmailTextBox.Location = New System.Drawing.Point(112, 165)
        Me.EmailTextBox.MaxLength = 100
        Me.EmailTextBox.Name = "txtLastName"
        Me.EmailTextBox.Size = New System.Drawing.Size(268, 22)
        Me.EmailTextBox.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.EmailTextBox.StateActive.Border.Rounding = 2
        Me.EmailTextBox.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.EmailTextBox.StateNormal.Border.Rounding = 2
        Me.EmailTextBox.StateNormal.Border.Width = 1
        Me.ToolTip.SetSuperToolTipFooter(Me.EmailTextBox, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.EmailTextBox, CType(resources.GetObject("txtLastName.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.EmailTextBox, CType(resources.GetObject("txtLastName.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipText(Me.EmailTextBox, LocalizedResources.GetText763())
        Me.ToolTip.SetSuperToolTipTitle(Me.EmailTextBox, LocalizedResources.GetText841())
        Me.EmailTextBox.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.EmailTextBox, LocalizedResources.GetText763())
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.PrivacyLinkLabel)
        Me.HeaderPanel.Controls.Add(Me.InfoLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "pnlHeader"
        Me.HeaderPanel.Size = New System.Drawing.Size(455, 77)
        Me.HeaderPanel.TabIndex = 0
        '
        'PrivacyLinkLabel
        '
        Me.PrivacyLinkLabel.Location = New System.Drawing.Point(252, 50)
        Me.PrivacyLinkLabel.Name = "lnkPrivacyPolice"
        Me.PrivacyLinkLabel.Size = New System.Drawing.Size(189, 20)
        Me.PrivacyLinkLabel.TabIndex = 1
        Me.PrivacyLinkLabel.TabStop = False
        Me.PrivacyLinkLabel.Values.Text = LocalizedResources.GetText927()
        '
        'InfoLabel
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.InfoLabel.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel.Name = ResourceStrings.DecodeString(118745452)
        Me.InfoLabel.Size = New System.Drawing.Size(455, 77)
        Me.InfoLabel.StateCommon.Padding = New System.Windows.Forms.Padding(15, -1, -1, -1)
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Values.Text = resources.GetString(ResourceStrings.DecodeString(118719253))
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SerialNoLabel.Location = New System.Drawing.Point(15, 304)
        Me.SerialNoLabel.Name = "lblRequired"
        Me.SerialNoLabel.Size = New System.Drawing.Size(203, 20)
        Me.SerialNoLabel.TabIndex = 19
        Me.SerialNoLabel.Values.ExtraText = " is a requirement for registration"
        Me.SerialNoLabel.Values.Text = LocalizedResources.GetText970()
        '
        'EmailLabel
        '
        Me.EmailLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.EmailLabel.Location = New System.Drawing.Point(15, 165)
        Me.EmailLabel.Name = "lblStar3"
        Me.EmailLabel.Size = New System.Drawing.Size(93, 20)
        Me.EmailLabel.TabIndex = 7
        Me.EmailLabel.Values.Text = LocalizedResources.GetText318()
        '
        'LastNameLabel
        '
        Me.LastNameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.LastNameLabel.Location = New System.Drawing.Point(33, 132)
        Me.LastNameLabel.Name = "lblStar2"
        Me.LastNameLabel.Size = New System.Drawing.Size(74, 20)
        Me.LastNameLabel.TabIndex = 4
        Me.LastNameLabel.Values.Text = LocalizedResources.GetText541()
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FirstNameLabel.Location = New System.Drawing.Point(33, 99)
        Me.FirstNameLabel.Name = "lblStar1"
        Me.FirstNameLabel.Size = New System.Drawing.Size(75, 20)
        Me.FirstNameLabel.TabIndex = 1
        Me.FirstNameLabel.Values.Text = LocalizedResources.GetText439()
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(381, 316)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(62, 24)
        Me.CancelButton.TabIndex = 21
        Me.CancelButton.Values.Text = LocalizedResources.GetText123()
        '
        'RegisterButton
        '
        Me.RegisterButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RegisterButton.AutoSize = True
        Me.RegisterButton.CausesValidation = False
        Me.RegisterButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.Location = New System.Drawing.Point(310, 316)
        Me.RegisterButton.Name = "btnRegister"
        Me.RegisterButton.Size = New System.Drawing.Size(65, 24)
        Me.ToolTip.SetSuperToolTipFooter(Me.RegisterButton, LocalizedResources.GetText784())
        Me.ToolTip.SetSuperToolTipIcon(Me.RegisterButton, CType(resources.GetObject("btnRegister.SuperToolTipIcon"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipImage(Me.RegisterButton, CType(resources.GetObject("btnRegister.SuperToolTipImage"), System.Drawing.Image))
        Me.ToolTip.SetSuperToolTipTitle(Me.RegisterButton, LocalizedResources.GetText841())
        Me.RegisterButton.TabIndex = 20
        Me.RegisterButton.Values.Text = LocalizedResources.GetText837()
        '
        'ToolTip
        '
        Me.ToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Default
        Me.ToolTip.ToolTipTitle = LocalizedResources.GetText841()
        '
        'frmRegister
        '
        Me.AcceptButton = Me.RegisterButton
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(455, 381)
        Me.Controls.Add(Me.MainPanel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Peek-A-Boo"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.BirthYearComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountryComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RegisterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SerialNoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents EmailLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LastNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FirstNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HeaderPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents EmailTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents FirstNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LastNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents BirthYearLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CountryComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents CityTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CountryLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CityLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BirthYearComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ErrorLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Star5Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Star4Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Star3Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Star2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Star1Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RequiredLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PrivacyLinkLabel As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
End Namespace
