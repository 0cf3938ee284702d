Namespace Dialogs

Partial Public Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.OptionsNavigator = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.Page1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.UpdateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.CheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Button4 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NumericUpDown1 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NumericUpDown2 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NumericUpDown3 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.ComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label82 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ComboBox2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.BorderEdge3 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ComboBox3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Button3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Label12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Page2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.CheckBox5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NumericUpDown4 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NumericUpDown5 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.BorderEdge4 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.ComboBox4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Label162 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.Label22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Button5 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BorderEdge6 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.TextBox7 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label92 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.CheckBox11 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label122 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label132 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BorderEdge14 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.BorderEdge15 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.Label16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.NumericUpDown20 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.NumericUpDown21 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Page3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.BackupLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.RestoreLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BottomSeparator = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.NoteLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ScheduleButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RetentionNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ScheduleLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox22 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckBox23 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BorderEdge25 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.CheckBox26 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox29 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.CheckBox31 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckBox32 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckBox33 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Page4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel5 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.Label34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Button35 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Button36 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Label37 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TextBox38 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label39 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TextBox40 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label41 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Button42 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Label43 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BorderEdge44 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.Label45 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox46 = New System.Windows.Forms.PictureBox
        Me.CheckBox47 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckBox48 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label49 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox50 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BorderEdge51 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.Label52 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox53 = New System.Windows.Forms.PictureBox
        Me.Page6 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.MaxCopiesNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.MaxCopiesLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.IntervalNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.IntervalLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FolderLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ScheduleCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LeftSeparator = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.PrefixLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.MiddleSeparator = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.TimeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DateLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SizeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.WarningPicture = New System.Windows.Forms.PictureBox
        Me.BrowseButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PathTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Page5 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.Panel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.AutoStartCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckBox54 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Label55 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DataGridView56 = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.TextColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumericUpDown58 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.Label59 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BorderEdge60 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.Label61 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CheckBox62 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.EnableBackupCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TopSeparator = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.PathLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.InfoPicture = New System.Windows.Forms.PictureBox
        Me.GeneralPage = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.ButtonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.LanguageCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.RightSeparator = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.VersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Button1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Button2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuperToolTip1 = New SolroRa.ControlsV.SuperToolTip()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.OptionsNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsNavigator.SuspendLayout()
        CType(Me.Page1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page1.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page2.SuspendLayout()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page3.SuspendLayout()
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page4.SuspendLayout()
        CType(Me.Panel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page6.SuspendLayout()
        CType(Me.Panel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.WarningPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page5.SuspendLayout()
        CType(Me.Panel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.DataGridView56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GeneralPage.SuspendLayout()
        CType(Me.ButtonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.LanguageCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptionsNavigator)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = ResourceStrings.DecodeString(118745190)
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(484, 472)
        Me.Panel1.TabIndex = 0
        '
        'OptionsNavigator
        '
        Me.OptionsNavigator.AllowPageReorder = False
        Me.OptionsNavigator.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.OptionsNavigator.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.OptionsNavigator.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.SlantOutsizeNear
        Me.OptionsNavigator.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.OptionsNavigator.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.OptionsNavigator.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionsNavigator.Location = New System.Drawing.Point(10, 10)
        Me.OptionsNavigator.Name = ResourceStrings.DecodeString(118742270)
        Me.OptionsNavigator.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.Page1, Me.Page2, Me.Page3, Me.Page4, Me.Page6, Me.Page5, Me.GeneralPage})
        Me.OptionsNavigator.SelectedIndex = 0
        Me.OptionsNavigator.Size = New System.Drawing.Size(464, 414)
        Me.OptionsNavigator.StateCommon.Panel.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.OptionsNavigator.TabIndex = 0
        Me.OptionsNavigator.Text = ResourceStrings.DecodeString(118742252)
        '
        'Page1
        '
        Me.Page1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page1.Controls.Add(Me.Panel2)
        Me.Page1.Flags = 65535
        Me.Page1.LastVisibleSet = True
        Me.Page1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page1.Name = ResourceStrings.DecodeString(118742040)
        Me.Page1.Size = New System.Drawing.Size(396, 412)
        Me.Page1.Text = ResourceStrings.DecodeString(118742027)
        Me.Page1.ToolTipTitle = LocalizedResources.GetText998()
        Me.Page1.UniqueName = ResourceStrings.DecodeString(118742587)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UpdateCheckBox)
        Me.Panel2.Controls.Add(Me.BorderEdge1)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.NumericUpDown2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.NumericUpDown3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.BorderEdge2)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label82)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.BorderEdge3)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = ResourceStrings.DecodeString(118742072)
        Me.Panel2.Size = New System.Drawing.Size(396, 412)
        Me.Panel2.TabIndex = 0
        '
        'UpdateCheckBox
        '
        Me.UpdateCheckBox.ForeColor = System.Drawing.SystemColors.Desktop
        Me.UpdateCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.UpdateCheckBox.Location = New System.Drawing.Point(85, 376)
        Me.UpdateCheckBox.Name = ResourceStrings.DecodeString(118742058)
        Me.UpdateCheckBox.Size = New System.Drawing.Size(321, 20)
        Me.UpdateCheckBox.TabIndex = 25
        Me.UpdateCheckBox.Text = LocalizedResources.GetText255()
        Me.UpdateCheckBox.Values.Text = LocalizedResources.GetText255()
        '
        'BorderEdge1
        '
        Me.BorderEdge1.AutoSize = False
        Me.BorderEdge1.BorderStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.BorderEdge1.Location = New System.Drawing.Point(88, 200)
        Me.BorderEdge1.Name = ResourceStrings.DecodeString(118742936)
        Me.BorderEdge1.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge1.Text = ResourceStrings.DecodeString(118742086)
        '
        'CheckBox1
        '
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox1.Location = New System.Drawing.Point(87, 174)
        Me.CheckBox1.Name = ResourceStrings.DecodeString(118742137)
        Me.CheckBox1.Size = New System.Drawing.Size(232, 20)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = LocalizedResources.GetText265()
        Me.CheckBox1.Values.Text = LocalizedResources.GetText265()
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Location = New System.Drawing.Point(217, 265)
        Me.Button4.Name = ResourceStrings.DecodeString(118742423)
        Me.Button4.Size = New System.Drawing.Size(138, 25)
        Me.Button4.TabIndex = 17
        Me.Button4.Values.Text = LocalizedResources.GetText608()
        '
        'TextBox1
        '
        Me.TextBox1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.TextBox1.Location = New System.Drawing.Point(88, 296)
        Me.TextBox1.MaxLength = 1000
        Me.TextBox1.Name = ResourceStrings.DecodeString(118742409)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(268, 20)
        Me.TextBox1.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label1.Location = New System.Drawing.Point(86, 274)
        Me.Label1.Name = ResourceStrings.DecodeString(118742435)
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 18
        Me.Label1.Values.Text = LocalizedResources.GetText423()
        '
        'CheckBox2
        '
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox2.Location = New System.Drawing.Point(87, 154)
        Me.CheckBox2.Name = ResourceStrings.DecodeString(118742489)
        Me.CheckBox2.Size = New System.Drawing.Size(245, 20)
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.Text = LocalizedResources.GetText267()
        Me.CheckBox2.Values.Text = LocalizedResources.GetText267()
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown1.Location = New System.Drawing.Point(266, 349)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = ResourceStrings.DecodeString(118742514)
        Me.NumericUpDown1.Size = New System.Drawing.Size(41, 22)
        Me.NumericUpDown1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown1.TabIndex = 24
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SuperToolTip1.SetToolTip(Me.NumericUpDown1, ResourceStrings.DecodeString(118742510))
        Me.NumericUpDown1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label2.Location = New System.Drawing.Point(86, 349)
        Me.Label2.Name = ResourceStrings.DecodeString(118742311)
        Me.Label2.Size = New System.Drawing.Size(179, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Values.Text = LocalizedResources.GetText828()
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown2.Location = New System.Drawing.Point(266, 321)
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = ResourceStrings.DecodeString(118742355)
        Me.NumericUpDown2.Size = New System.Drawing.Size(42, 22)
        Me.NumericUpDown2.StateCommon.Content.Color1 = System.Drawing.Color.Black
        Me.NumericUpDown2.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown2.TabIndex = 20
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SuperToolTip1.SetToolTip(Me.NumericUpDown2, ResourceStrings.DecodeString(118742344))
        Me.NumericUpDown2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label3.Location = New System.Drawing.Point(85, 323)
        Me.Label3.Name = ResourceStrings.DecodeString(118741713)
        Me.Label3.Size = New System.Drawing.Size(188, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Values.Text = LocalizedResources.GetText263()
        '
        'Label4
        '
        Me.Label4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label4.Location = New System.Drawing.Point(305, 323)
        Me.Label4.Name = ResourceStrings.DecodeString(118736932)
        Me.Label4.Size = New System.Drawing.Size(21, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Values.Text = ResourceStrings.DecodeString(118741705)
        '
        'CheckBox3
        '
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox3.Location = New System.Drawing.Point(87, 134)
        Me.CheckBox3.Name = ResourceStrings.DecodeString(118741745)
        Me.CheckBox3.Size = New System.Drawing.Size(305, 20)
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Text = LocalizedResources.GetText289()
        Me.CheckBox3.Values.Text = LocalizedResources.GetText289()
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown3.Location = New System.Drawing.Point(177, 206)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = ResourceStrings.DecodeString(118741737)
        Me.NumericUpDown3.Size = New System.Drawing.Size(35, 22)
        Me.NumericUpDown3.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown3.TabIndex = 12
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label5.Location = New System.Drawing.Point(87, 27)
        Me.Label5.Name = ResourceStrings.DecodeString(118741511)
        Me.Label5.Size = New System.Drawing.Size(284, 20)
        Me.Label5.TabIndex = 1
        Me.Label5.Values.Text = LocalizedResources.GetText131()
        '
        'CheckBox4
        '
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox4.Location = New System.Drawing.Point(87, 114)
        Me.CheckBox4.Name = ResourceStrings.DecodeString(118741554)
        Me.CheckBox4.Size = New System.Drawing.Size(187, 20)
        Me.CheckBox4.TabIndex = 7
        Me.CheckBox4.Text = LocalizedResources.GetText1063()
        Me.CheckBox4.Values.Text = LocalizedResources.GetText1063()
        '
        'BorderEdge2
        '
        Me.BorderEdge2.AutoSize = False
        Me.BorderEdge2.Location = New System.Drawing.Point(88, 22)
        Me.BorderEdge2.Name = ResourceStrings.DecodeString(118742921)
        Me.BorderEdge2.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge2.Text = ResourceStrings.DecodeString(118739421)
        '
        'ComboBox1
        '
        Me.ComboBox1.AlwaysActive = False
        Me.ComboBox1.DropDownWidth = 131
        Me.ComboBox1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.ComboBox1.Location = New System.Drawing.Point(177, 237)
        Me.ComboBox1.Name = ResourceStrings.DecodeString(118741544)
        Me.ComboBox1.Size = New System.Drawing.Size(178, 23)
        Me.ComboBox1.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox1.StateCommon.ComboBox.Border.Rounding = 2
        Me.ComboBox1.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label6.Location = New System.Drawing.Point(14, 14)
        Me.Label6.Name = ResourceStrings.DecodeString(118741569)
        Me.Label6.Size = New System.Drawing.Size(76, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Values.Text = LocalizedResources.GetText048()
        '
        'Label7
        '
        Me.Label7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label7.Location = New System.Drawing.Point(84, 237)
        Me.Label7.Name = ResourceStrings.DecodeString(118741629)
        Me.Label7.Size = New System.Drawing.Size(68, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.Values.Text = LocalizedResources.GetText1143()
        '
        'Label82
        '
        Me.Label82.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label82.Location = New System.Drawing.Point(121, 82)
        Me.Label82.Name = ResourceStrings.DecodeString(118741610)
        Me.Label82.Size = New System.Drawing.Size(53, 20)
        Me.Label82.TabIndex = 4
        Me.Label82.Values.Text = LocalizedResources.GetText1125()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(31, 212)
        Me.PictureBox1.Name = ResourceStrings.DecodeString(118741914)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 47
        Me.PictureBox1.TabStop = False
        '
        'ComboBox2
        '
        Me.ComboBox2.AlwaysActive = False
        Me.ComboBox2.DropDownWidth = 131
        Me.ComboBox2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.ComboBox2.Location = New System.Drawing.Point(177, 82)
        Me.ComboBox2.Name = ResourceStrings.DecodeString(118741940)
        Me.ComboBox2.Size = New System.Drawing.Size(178, 23)
        Me.ComboBox2.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox2.StateCommon.ComboBox.Border.Rounding = 2
        Me.ComboBox2.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(31, 124)
        Me.PictureBox2.Name = ResourceStrings.DecodeString(118741924)
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 45
        Me.PictureBox2.TabStop = False
        '
        'BorderEdge3
        '
        Me.BorderEdge3.AutoSize = False
        Me.BorderEdge3.Location = New System.Drawing.Point(88, 110)
        Me.BorderEdge3.Name = ResourceStrings.DecodeString(118742946)
        Me.BorderEdge3.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge3.Text = ResourceStrings.DecodeString(118741975)
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Location = New System.Drawing.Point(31, 38)
        Me.PictureBox3.Name = ResourceStrings.DecodeString(118741966)
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 43
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label9.Location = New System.Drawing.Point(14, 102)
        Me.Label9.Name = ResourceStrings.DecodeString(118742633)
        Me.Label9.Size = New System.Drawing.Size(54, 20)
        Me.Label9.TabIndex = 6
        Me.Label9.Values.Text = LocalizedResources.GetText690()
        '
        'ComboBox3
        '
        Me.ComboBox3.AlwaysActive = False
        Me.ComboBox3.DropDownWidth = 131
        Me.ComboBox3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.ComboBox3.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox3.Name = ResourceStrings.DecodeString(118742010)
        Me.ComboBox3.Size = New System.Drawing.Size(178, 23)
        Me.ComboBox3.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox3.StateCommon.ComboBox.Border.Rounding = 2
        Me.ComboBox3.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label10.Location = New System.Drawing.Point(14, 190)
        Me.Label10.Name = ResourceStrings.DecodeString(118741782)
        Me.Label10.Size = New System.Drawing.Size(55, 20)
        Me.Label10.TabIndex = 11
        Me.Label10.Values.Text = LocalizedResources.GetText219()
        '
        'Label11
        '
        Me.Label11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label11.Location = New System.Drawing.Point(85, 56)
        Me.Label11.Name = ResourceStrings.DecodeString(118741760)
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Target = Me.Button3
        Me.Label11.Values.Text = LocalizedResources.GetText107()
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Location = New System.Drawing.Point(395, 438)
        Me.Button3.Name = ResourceStrings.DecodeString(118741820)
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 3
        Me.Button3.Values.Text = LocalizedResources.GetText051()
        '
        'Label12
        '
        Me.Label12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label12.Location = New System.Drawing.Point(84, 209)
        Me.Label12.Name = ResourceStrings.DecodeString(118741805)
        Me.Label12.Size = New System.Drawing.Size(88, 20)
        Me.Label12.TabIndex = 13
        Me.Label12.Values.Text = LocalizedResources.GetText1160()
        '
        'Label13
        '
        Me.Label13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label13.Location = New System.Drawing.Point(219, 209)
        Me.Label13.Name = ResourceStrings.DecodeString(118741850)
        Me.Label13.Size = New System.Drawing.Size(56, 20)
        Me.Label13.TabIndex = 14
        Me.Label13.Values.Text = LocalizedResources.GetText924()
        '
        'Page2
        '
        Me.Page2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page2.Controls.Add(Me.Panel3)
        Me.Page2.Flags = 65535
        Me.Page2.LastVisibleSet = True
        Me.Page2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page2.Name = ResourceStrings.DecodeString(118741877)
        Me.Page2.Size = New System.Drawing.Size(396, 412)
        Me.Page2.Text = ResourceStrings.DecodeString(118741860)
        Me.Page2.ToolTipTitle = LocalizedResources.GetText1003()
        Me.Page2.UniqueName = ResourceStrings.DecodeString(118741866)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CheckBox5)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.NumericUpDown4)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.CheckBox6)
        Me.Panel3.Controls.Add(Me.NumericUpDown5)
        Me.Panel3.Controls.Add(Me.BorderEdge4)
        Me.Panel3.Controls.Add(Me.ComboBox4)
        Me.Panel3.Controls.Add(Me.Label162)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.PictureBox22)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.BorderEdge6)
        Me.Panel3.Controls.Add(Me.TextBox7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label92)
        Me.Panel3.Controls.Add(Me.PictureBox10)
        Me.Panel3.Controls.Add(Me.CheckBox11)
        Me.Panel3.Controls.Add(Me.Label122)
        Me.Panel3.Controls.Add(Me.Label132)
        Me.Panel3.Controls.Add(Me.BorderEdge14)
        Me.Panel3.Controls.Add(Me.BorderEdge15)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.PictureBox19)
        Me.Panel3.Controls.Add(Me.NumericUpDown20)
        Me.Panel3.Controls.Add(Me.NumericUpDown21)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = ResourceStrings.DecodeString(118741171)
        Me.Panel3.Size = New System.Drawing.Size(396, 412)
        Me.Panel3.TabIndex = 0
        '
        'CheckBox5
        '
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox5.Location = New System.Drawing.Point(227, 192)
        Me.CheckBox5.Name = ResourceStrings.DecodeString(118741154)
        Me.CheckBox5.Size = New System.Drawing.Size(136, 20)
        Me.CheckBox5.TabIndex = 9
        Me.CheckBox5.Text = LocalizedResources.GetText561()
        Me.CheckBox5.Values.Text = LocalizedResources.GetText561()
        '
        'Label14
        '
        Me.Label14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label14.Location = New System.Drawing.Point(162, 59)
        Me.Label14.Name = ResourceStrings.DecodeString(118741209)
        Me.Label14.Size = New System.Drawing.Size(128, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Values.Text = LocalizedResources.GetText512()
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown4.Location = New System.Drawing.Point(283, 143)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown4.Name = ResourceStrings.DecodeString(118741232)
        Me.NumericUpDown4.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDown4.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown4.TabIndex = 6
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown4.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label15.Location = New System.Drawing.Point(85, 143)
        Me.Label15.Name = ResourceStrings.DecodeString(118741013)
        Me.Label15.Size = New System.Drawing.Size(205, 20)
        Me.Label15.TabIndex = 5
        Me.Label15.Values.Text = LocalizedResources.GetText582()
        '
        'CheckBox6
        '
        Me.CheckBox6.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox6.Location = New System.Drawing.Point(88, 167)
        Me.CheckBox6.Name = ResourceStrings.DecodeString(118740994)
        Me.CheckBox6.Size = New System.Drawing.Size(179, 20)
        Me.CheckBox6.TabIndex = 7
        Me.CheckBox6.Text = LocalizedResources.GetText150()
        Me.CheckBox6.Values.Text = LocalizedResources.GetText150()
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown5.Location = New System.Drawing.Point(254, 257)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Name = ResourceStrings.DecodeString(118741048)
        Me.NumericUpDown5.Size = New System.Drawing.Size(47, 22)
        Me.NumericUpDown5.TabIndex = 13
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BorderEdge4
        '
        Me.BorderEdge4.AutoSize = False
        Me.BorderEdge4.Location = New System.Drawing.Point(83, 22)
        Me.BorderEdge4.Name = ResourceStrings.DecodeString(118741076)
        Me.BorderEdge4.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge4.Text = ResourceStrings.DecodeString(118741076)
        '
        'ComboBox4
        '
        Me.ComboBox4.AlwaysActive = False
        Me.ComboBox4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox4.DropDownWidth = 111
        Me.ComboBox4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.ComboBox4.Items.AddRange(New Object() {LocalizedResources.GetText533(), LocalizedResources.GetText529(), LocalizedResources.GetText530(), LocalizedResources.GetText531(), LocalizedResources.GetText532(), LocalizedResources.GetText528()})
        Me.ComboBox4.Location = New System.Drawing.Point(216, 215)
        Me.ComboBox4.Name = ResourceStrings.DecodeString(118741060)
        Me.ComboBox4.Size = New System.Drawing.Size(140, 23)
        Me.ComboBox4.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox4.StateCommon.ComboBox.Border.Rounding = 2
        Me.ComboBox4.TabIndex = 10
        '
        'Label162
        '
        Me.Label162.AutoSize = False
        Me.Label162.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label162.Location = New System.Drawing.Point(83, 26)
        Me.Label162.Name = ResourceStrings.DecodeString(118741109)
        Me.Label162.Size = New System.Drawing.Size(271, 41)
        Me.Label162.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.Label162.TabIndex = 1
        Me.Label162.Values.Text = ""
        '
        'Label19
        '
        Me.Label19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label19.Location = New System.Drawing.Point(14, 14)
        Me.Label19.Name = ResourceStrings.DecodeString(118741094)
        Me.Label19.Size = New System.Drawing.Size(60, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Values.Text = LocalizedResources.GetText904()
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox22.Location = New System.Drawing.Point(31, 38)
        Me.PictureBox22.Name = ResourceStrings.DecodeString(118741398)
        Me.PictureBox22.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox22.TabIndex = 48
        Me.PictureBox22.TabStop = False
        '
        'Label22
        '
        Me.Label22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label22.Location = New System.Drawing.Point(311, 356)
        Me.Label22.Name = ResourceStrings.DecodeString(118741382)
        Me.Label22.Size = New System.Drawing.Size(41, 20)
        Me.Label22.TabIndex = 22
        Me.Label22.Values.Text = LocalizedResources.GetText748()
        '
        'Label23
        '
        Me.Label23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label23.Location = New System.Drawing.Point(311, 327)
        Me.Label23.Name = ResourceStrings.DecodeString(118741425)
        Me.Label23.Size = New System.Drawing.Size(41, 20)
        Me.Label23.TabIndex = 19
        Me.Label23.Values.Text = LocalizedResources.GetText748()
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Location = New System.Drawing.Point(83, 68)
        Me.Button5.Name = ResourceStrings.DecodeString(118741409)
        Me.Button5.Size = New System.Drawing.Size(74, 24)
        Me.Button5.TabIndex = 3
        Me.Button5.Values.Text = LocalizedResources.GetText979()
        '
        'BorderEdge6
        '
        Me.BorderEdge6.AutoSize = False
        Me.BorderEdge6.Location = New System.Drawing.Point(88, 22)
        Me.BorderEdge6.Name = ResourceStrings.DecodeString(118741470)
        Me.BorderEdge6.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge6.Text = ResourceStrings.DecodeString(118741470)
        '
        'TextBox7
        '
        Me.TextBox7.AlwaysActive = False
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.TextBox7.Location = New System.Drawing.Point(28, 104)
        Me.TextBox7.Name = ResourceStrings.DecodeString(118741455)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(46, 22)
        Me.TextBox7.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.TextBox7.StateCommon.Border.Rounding = 2
        Me.TextBox7.TabIndex = 4
        Me.TextBox7.Visible = False
        '
        'Label8
        '
        Me.Label8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label8.Location = New System.Drawing.Point(88, 356)
        Me.Label8.Name = ResourceStrings.DecodeString(118741476)
        Me.Label8.Size = New System.Drawing.Size(111, 20)
        Me.Label8.TabIndex = 21
        Me.Label8.Values.Text = LocalizedResources.GetText583()
        '
        'Label92
        '
        Me.Label92.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label92.Location = New System.Drawing.Point(88, 327)
        Me.Label92.Name = ResourceStrings.DecodeString(118741265)
        Me.Label92.Size = New System.Drawing.Size(107, 20)
        Me.Label92.TabIndex = 18
        Me.Label92.Values.Text = LocalizedResources.GetText584()
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Location = New System.Drawing.Point(31, 337)
        Me.PictureBox10.Name = ResourceStrings.DecodeString(118741251)
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 56
        Me.PictureBox10.TabStop = False
        '
        'CheckBox11
        '
        Me.CheckBox11.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox11.Location = New System.Drawing.Point(88, 192)
        Me.CheckBox11.Name = ResourceStrings.DecodeString(118741296)
        Me.CheckBox11.Size = New System.Drawing.Size(133, 20)
        Me.CheckBox11.TabIndex = 8
        Me.CheckBox11.Text = LocalizedResources.GetText567()
        Me.CheckBox11.Values.Text = LocalizedResources.GetText567()
        '
        'Label122
        '
        Me.Label122.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label122.Location = New System.Drawing.Point(14, 299)
        Me.Label122.Name = ResourceStrings.DecodeString(118736898)
        Me.Label122.Size = New System.Drawing.Size(6, 2)
        Me.Label122.TabIndex = 16
        Me.Label122.Values.Text = ""
        '
        'Label132
        '
        Me.Label132.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label132.Location = New System.Drawing.Point(83, 216)
        Me.Label132.Name = ResourceStrings.DecodeString(118741293)
        Me.Label132.Size = New System.Drawing.Size(135, 20)
        Me.Label132.TabIndex = 11
        Me.Label132.Values.Text = LocalizedResources.GetText562()
        '
        'BorderEdge14
        '
        Me.BorderEdge14.AutoSize = False
        Me.BorderEdge14.Location = New System.Drawing.Point(88, 315)
        Me.BorderEdge14.Name = ResourceStrings.DecodeString(118741343)
        Me.BorderEdge14.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge14.Text = ResourceStrings.DecodeString(118741324)
        '
        'BorderEdge15
        '
        Me.BorderEdge15.AutoSize = False
        Me.BorderEdge15.Location = New System.Drawing.Point(88, 244)
        Me.BorderEdge15.Name = ResourceStrings.DecodeString(118741351)
        Me.BorderEdge15.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge15.Text = ResourceStrings.DecodeString(118741324)
        '
        'Label16
        '
        Me.Label16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label16.Location = New System.Drawing.Point(302, 260)
        Me.Label16.Name = ResourceStrings.DecodeString(118728340)
        Me.Label16.Size = New System.Drawing.Size(54, 20)
        Me.Label16.TabIndex = 15
        Me.Label16.Values.Text = LocalizedResources.GetText596()
        '
        'Label17
        '
        Me.Label17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label17.Location = New System.Drawing.Point(14, 236)
        Me.Label17.Name = ResourceStrings.DecodeString(118728327)
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 12
        Me.Label17.Values.Text = LocalizedResources.GetText646()
        '
        'Label18
        '
        Me.Label18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label18.Location = New System.Drawing.Point(83, 260)
        Me.Label18.Name = ResourceStrings.DecodeString(118728380)
        Me.Label18.Size = New System.Drawing.Size(147, 20)
        Me.Label18.TabIndex = 14
        Me.Label18.Values.Text = LocalizedResources.GetText645()
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox19.Location = New System.Drawing.Point(31, 261)
        Me.PictureBox19.Name = ResourceStrings.DecodeString(118728360)
        Me.PictureBox19.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.TabIndex = 50
        Me.PictureBox19.TabStop = False
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown20.Location = New System.Drawing.Point(254, 353)
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.NumericUpDown20.Minimum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDown20.Name = ResourceStrings.DecodeString(118728408)
        Me.NumericUpDown20.Size = New System.Drawing.Size(51, 22)
        Me.NumericUpDown20.TabIndex = 20
        Me.NumericUpDown20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown20.Value = New Decimal(New Integer() {1536, 0, 0, 0})
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown21.Location = New System.Drawing.Point(254, 324)
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.NumericUpDown21.Minimum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDown21.Name = ResourceStrings.DecodeString(118728437)
        Me.NumericUpDown21.Size = New System.Drawing.Size(51, 22)
        Me.NumericUpDown21.TabIndex = 17
        Me.NumericUpDown21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown21.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'Page3
        '
        Me.Page3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page3.Controls.Add(Me.Panel4)
        Me.Page3.Flags = 65535
        Me.Page3.LastVisibleSet = True
        Me.Page3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page3.Name = ResourceStrings.DecodeString(118728423)
        Me.Page3.Size = New System.Drawing.Size(396, 412)
        Me.Page3.Text = ResourceStrings.DecodeString(118737431)
        Me.Page3.ToolTipTitle = LocalizedResources.GetText983()
        Me.Page3.UniqueName = ResourceStrings.DecodeString(118728215)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BackupLabel)
        Me.Panel4.Controls.Add(Me.RestoreLabel)
        Me.Panel4.Controls.Add(Me.BottomSeparator)
        Me.Panel4.Controls.Add(Me.NoteLabel)
        Me.Panel4.Controls.Add(Me.ScheduleButton)
        Me.Panel4.Controls.Add(Me.RetentionNumeric)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.ScheduleLabel)
        Me.Panel4.Controls.Add(Me.CheckBox22)
        Me.Panel4.Controls.Add(Me.CheckBox23)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.BorderEdge25)
        Me.Panel4.Controls.Add(Me.CheckBox26)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.CheckBox29)
        Me.Panel4.Controls.Add(Me.PictureBox30)
        Me.Panel4.Controls.Add(Me.CheckBox31)
        Me.Panel4.Controls.Add(Me.CheckBox32)
        Me.Panel4.Controls.Add(Me.CheckBox33)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = ResourceStrings.DecodeString(118737950)
        Me.Panel4.Size = New System.Drawing.Size(396, 412)
        Me.Panel4.TabIndex = 0
        '
        'BackupLabel
        '
        Me.BackupLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BackupLabel.Location = New System.Drawing.Point(85, 251)
        Me.BackupLabel.Name = ResourceStrings.DecodeString(118728252)
        Me.BackupLabel.Size = New System.Drawing.Size(181, 20)
        Me.BackupLabel.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.BackupLabel.TabIndex = 11
        Me.BackupLabel.Values.Text = LocalizedResources.GetText138()
        '
        'RestoreLabel
        '
        Me.RestoreLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.RestoreLabel.Location = New System.Drawing.Point(14, 236)
        Me.RestoreLabel.Name = ResourceStrings.DecodeString(118728232)
        Me.RestoreLabel.Size = New System.Drawing.Size(83, 20)
        Me.RestoreLabel.TabIndex = 10
        Me.RestoreLabel.Values.Text = LocalizedResources.GetText907()
        '
        'BottomSeparator
        '
        Me.BottomSeparator.AutoSize = False
        Me.BottomSeparator.Location = New System.Drawing.Point(83, 243)
        Me.BottomSeparator.Name = ResourceStrings.DecodeString(118741324)
        Me.BottomSeparator.Size = New System.Drawing.Size(268, 1)
        Me.BottomSeparator.Text = ResourceStrings.DecodeString(118728257)
        '
        'NoteLabel
        '
        Me.NoteLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NoteLabel.Location = New System.Drawing.Point(84, 319)
        Me.NoteLabel.Name = ResourceStrings.DecodeString(118728312)
        Me.NoteLabel.Size = New System.Drawing.Size(133, 20)
        Me.NoteLabel.TabIndex = 15
        Me.NoteLabel.Values.Text = LocalizedResources.GetText152()
        '
        'ScheduleButton
        '
        Me.ScheduleButton.AutoSize = True
        Me.ScheduleButton.Location = New System.Drawing.Point(223, 319)
        Me.ScheduleButton.Name = ResourceStrings.DecodeString(118728599)
        Me.ScheduleButton.Size = New System.Drawing.Size(90, 25)
        Me.ScheduleButton.TabIndex = 16
        Me.ScheduleButton.Values.Text = LocalizedResources.GetText151()
        '
        'RetentionNumeric
        '
        Me.RetentionNumeric.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.RetentionNumeric.Location = New System.Drawing.Point(223, 289)
        Me.RetentionNumeric.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.RetentionNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RetentionNumeric.Name = ResourceStrings.DecodeString(118728578)
        Me.RetentionNumeric.Size = New System.Drawing.Size(44, 22)
        Me.RetentionNumeric.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.RetentionNumeric.TabIndex = 13
        Me.RetentionNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.RetentionNumeric.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label20.Location = New System.Drawing.Point(84, 289)
        Me.Label20.Name = ResourceStrings.DecodeString(118728639)
        Me.Label20.Size = New System.Drawing.Size(89, 20)
        Me.Label20.TabIndex = 12
        Me.Label20.Values.Text = LocalizedResources.GetText915()
        '
        'ScheduleLabel
        '
        Me.ScheduleLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ScheduleLabel.Location = New System.Drawing.Point(268, 289)
        Me.ScheduleLabel.Name = ResourceStrings.DecodeString(118728661)
        Me.ScheduleLabel.Size = New System.Drawing.Size(98, 20)
        Me.ScheduleLabel.TabIndex = 14
        Me.ScheduleLabel.Values.Text = LocalizedResources.GetText586()
        '
        'CheckBox22
        '
        Me.CheckBox22.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox22.Location = New System.Drawing.Point(87, 217)
        Me.CheckBox22.Name = ResourceStrings.DecodeString(118728646)
        Me.CheckBox22.Size = New System.Drawing.Size(111, 20)
        Me.CheckBox22.TabIndex = 9
        Me.CheckBox22.Text = LocalizedResources.GetText921()
        Me.CheckBox22.Values.Text = LocalizedResources.GetText921()
        '
        'CheckBox23
        '
        Me.CheckBox23.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox23.Location = New System.Drawing.Point(88, 100)
        Me.CheckBox23.Name = ResourceStrings.DecodeString(118728701)
        Me.CheckBox23.Size = New System.Drawing.Size(101, 20)
        Me.CheckBox23.TabIndex = 4
        Me.CheckBox23.Text = LocalizedResources.GetText1239()
        Me.CheckBox23.Values.Text = LocalizedResources.GetText1239()
        '
        'Label24
        '
        Me.Label24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label24.Location = New System.Drawing.Point(88, 147)
        Me.Label24.Name = ResourceStrings.DecodeString(118728686)
        Me.Label24.Size = New System.Drawing.Size(204, 20)
        Me.Label24.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label24.TabIndex = 6
        Me.Label24.Values.Text = LocalizedResources.GetText137()
        '
        'BorderEdge25
        '
        Me.BorderEdge25.AutoSize = False
        Me.BorderEdge25.Location = New System.Drawing.Point(84, 26)
        Me.BorderEdge25.Name = ResourceStrings.DecodeString(118728452)
        Me.BorderEdge25.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge25.Text = ResourceStrings.DecodeString(118728257)
        '
        'CheckBox26
        '
        Me.CheckBox26.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox26.Location = New System.Drawing.Point(88, 122)
        Me.CheckBox26.Name = ResourceStrings.DecodeString(118728501)
        Me.CheckBox26.Size = New System.Drawing.Size(155, 20)
        Me.CheckBox26.TabIndex = 5
        Me.CheckBox26.Text = LocalizedResources.GetText1225()
        Me.CheckBox26.Values.Text = LocalizedResources.GetText1225()
        '
        'Label27
        '
        Me.Label27.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label27.Location = New System.Drawing.Point(14, 14)
        Me.Label27.Name = ResourceStrings.DecodeString(118738023)
        Me.Label27.Size = New System.Drawing.Size(104, 20)
        Me.Label27.TabIndex = 0
        Me.Label27.Values.Text = LocalizedResources.GetText908()
        '
        'Label28
        '
        Me.Label28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label28.Location = New System.Drawing.Point(88, 31)
        Me.Label28.Name = ResourceStrings.DecodeString(118728487)
        Me.Label28.Size = New System.Drawing.Size(220, 20)
        Me.Label28.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label28.TabIndex = 1
        Me.Label28.Values.Text = LocalizedResources.GetText136()
        '
        'CheckBox29
        '
        Me.CheckBox29.Checked = True
        Me.CheckBox29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox29.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox29.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox29.Location = New System.Drawing.Point(88, 169)
        Me.CheckBox29.Name = ResourceStrings.DecodeString(118728534)
        Me.CheckBox29.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox29.TabIndex = 7
        Me.CheckBox29.Text = LocalizedResources.GetText916()
        Me.CheckBox29.Values.Text = LocalizedResources.GetText916()
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox30.Location = New System.Drawing.Point(25, 56)
        Me.PictureBox30.Name = ResourceStrings.DecodeString(118728514)
        Me.PictureBox30.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox30.TabIndex = 36
        Me.PictureBox30.TabStop = False
        '
        'CheckBox31
        '
        Me.CheckBox31.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox31.Location = New System.Drawing.Point(88, 191)
        Me.CheckBox31.Name = ResourceStrings.DecodeString(118728562)
        Me.CheckBox31.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox31.TabIndex = 8
        Me.CheckBox31.Text = LocalizedResources.GetText917()
        Me.CheckBox31.Values.Text = LocalizedResources.GetText917()
        '
        'CheckBox32
        '
        Me.CheckBox32.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox32.Location = New System.Drawing.Point(88, 56)
        Me.CheckBox32.Name = ResourceStrings.DecodeString(118728553)
        Me.CheckBox32.Size = New System.Drawing.Size(85, 20)
        Me.CheckBox32.TabIndex = 2
        Me.CheckBox32.Text = LocalizedResources.GetText576()
        Me.CheckBox32.Values.Text = LocalizedResources.GetText576()
        '
        'CheckBox33
        '
        Me.CheckBox33.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox33.Location = New System.Drawing.Point(88, 78)
        Me.CheckBox33.Name = ResourceStrings.DecodeString(118727813)
        Me.CheckBox33.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox33.TabIndex = 3
        Me.CheckBox33.Text = LocalizedResources.GetText581()
        Me.CheckBox33.Values.Text = LocalizedResources.GetText581()
        '
        'Page4
        '
        Me.Page4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page4.Controls.Add(Me.Panel5)
        Me.Page4.Flags = 65535
        Me.Page4.LastVisibleSet = True
        Me.Page4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page4.Name = ResourceStrings.DecodeString(118727868)
        Me.Page4.Size = New System.Drawing.Size(396, 412)
        Me.Page4.Text = ResourceStrings.DecodeString(118727852)
        Me.Page4.ToolTipTitle = LocalizedResources.GetText975()
        Me.Page4.UniqueName = ResourceStrings.DecodeString(118727891)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Button35)
        Me.Panel5.Controls.Add(Me.Button36)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.TextBox38)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.TextBox40)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Button42)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.BorderEdge44)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.PictureBox46)
        Me.Panel5.Controls.Add(Me.CheckBox47)
        Me.Panel5.Controls.Add(Me.CheckBox48)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.CheckBox50)
        Me.Panel5.Controls.Add(Me.BorderEdge51)
        Me.Panel5.Controls.Add(Me.Label52)
        Me.Panel5.Controls.Add(Me.PictureBox53)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = ResourceStrings.DecodeString(118727928)
        Me.Panel5.Size = New System.Drawing.Size(396, 412)
        Me.Panel5.TabIndex = 0
        '
        'Label34
        '
        Me.Label34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label34.Location = New System.Drawing.Point(85, 366)
        Me.Label34.Name = ResourceStrings.DecodeString(118727912)
        Me.Label34.Size = New System.Drawing.Size(286, 20)
        Me.Label34.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label34.StateNormal.LongText.Color1 = System.Drawing.Color.Red
        Me.Label34.StateNormal.LongText.Color2 = System.Drawing.Color.Red
        Me.Label34.StateNormal.ShortText.Color1 = System.Drawing.Color.Red
        Me.Label34.TabIndex = 15
        Me.Label34.Values.Text = LocalizedResources.GetText079()
        Me.Label34.Visible = False
        '
        'Button35
        '
        Me.Button35.AutoSize = True
        Me.Button35.Enabled = False
        Me.Button35.Location = New System.Drawing.Point(77, 207)
        Me.Button35.Name = ResourceStrings.DecodeString(118727685)
        Me.Button35.Size = New System.Drawing.Size(74, 24)
        Me.Button35.TabIndex = 9
        Me.Button35.Values.Text = LocalizedResources.GetText979()
        '
        'Button36
        '
        Me.Button36.Enabled = False
        Me.Button36.Location = New System.Drawing.Point(333, 150)
        Me.Button36.Name = ResourceStrings.DecodeString(118727741)
        Me.Button36.Size = New System.Drawing.Size(26, 25)
        Me.Button36.TabIndex = 7
        Me.SuperToolTip1.SetToolTip(Me.Button36, LocalizedResources.GetText949())
        Me.Button36.Values.Text = ResourceStrings.DecodeString(118743111)
        '
        'Label37
        '
        Me.Label37.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label37.Location = New System.Drawing.Point(154, 207)
        Me.Label37.Name = ResourceStrings.DecodeString(118727723)
        Me.Label37.Size = New System.Drawing.Size(128, 20)
        Me.Label37.TabIndex = 10
        Me.Label37.Values.Text = LocalizedResources.GetText512()
        '
        'TextBox38
        '
        Me.TextBox38.AlwaysActive = False
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox38.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.TextBox38.Location = New System.Drawing.Point(15, 221)
        Me.TextBox38.Name = ResourceStrings.DecodeString(118727747)
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(46, 22)
        Me.TextBox38.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.TextBox38.StateCommon.Border.Rounding = 2
        Me.TextBox38.TabIndex = 11
        Me.TextBox38.Visible = False
        '
        'Label39
        '
        Me.Label39.AccessibleDescription = ""
        Me.Label39.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label39.Location = New System.Drawing.Point(80, 181)
        Me.Label39.Name = ResourceStrings.DecodeString(118727803)
        Me.Label39.Size = New System.Drawing.Size(143, 20)
        Me.Label39.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label39.TabIndex = 8
        Me.Label39.Values.Text = LocalizedResources.GetText987()
        '
        'TextBox40
        '
        Me.TextBox40.Enabled = False
        Me.TextBox40.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.TextBox40.Location = New System.Drawing.Point(84, 150)
        Me.TextBox40.MaxLength = 1000
        Me.TextBox40.Multiline = True
        Me.TextBox40.Name = ResourceStrings.DecodeString(118728083)
        Me.TextBox40.Size = New System.Drawing.Size(250, 25)
        Me.TextBox40.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.AccessibleDescription = ""
        Me.Label41.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label41.Location = New System.Drawing.Point(85, 126)
        Me.Label41.Name = ResourceStrings.DecodeString(118728075)
        Me.Label41.Size = New System.Drawing.Size(133, 20)
        Me.Label41.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label41.TabIndex = 5
        Me.Label41.Values.Text = LocalizedResources.GetText937()
        '
        'Button42
        '
        Me.Button42.AutoSize = True
        Me.Button42.Enabled = False
        Me.Button42.Location = New System.Drawing.Point(85, 333)
        Me.Button42.Name = ResourceStrings.DecodeString(118728099)
        Me.Button42.Size = New System.Drawing.Size(127, 26)
        Me.Button42.TabIndex = 14
        Me.Button42.Values.Text = LocalizedResources.GetText877()
        '
        'Label43
        '
        Me.Label43.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label43.Location = New System.Drawing.Point(84, 302)
        Me.Label43.Name = ResourceStrings.DecodeString(118728152)
        Me.Label43.Size = New System.Drawing.Size(264, 20)
        Me.Label43.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label43.TabIndex = 13
        Me.Label43.Values.Text = LocalizedResources.GetText880()
        '
        'BorderEdge44
        '
        Me.BorderEdge44.AutoSize = False
        Me.BorderEdge44.Location = New System.Drawing.Point(85, 297)
        Me.BorderEdge44.Name = ResourceStrings.DecodeString(118728177)
        Me.BorderEdge44.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge44.Text = ResourceStrings.DecodeString(118728257)
        '
        'Label45
        '
        Me.Label45.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label45.Location = New System.Drawing.Point(15, 285)
        Me.Label45.Name = ResourceStrings.DecodeString(118728166)
        Me.Label45.Size = New System.Drawing.Size(126, 20)
        Me.Label45.TabIndex = 12
        Me.Label45.Values.Text = LocalizedResources.GetText876()
        '
        'PictureBox46
        '
        Me.PictureBox46.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox46.Location = New System.Drawing.Point(26, 327)
        Me.PictureBox46.Name = ResourceStrings.DecodeString(118727953)
        Me.PictureBox46.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox46.TabIndex = 54
        Me.PictureBox46.TabStop = False
        '
        'CheckBox47
        '
        Me.CheckBox47.Enabled = False
        Me.CheckBox47.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox47.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox47.Location = New System.Drawing.Point(85, 103)
        Me.CheckBox47.Name = ResourceStrings.DecodeString(118727936)
        Me.CheckBox47.Size = New System.Drawing.Size(171, 20)
        Me.CheckBox47.TabIndex = 4
        Me.CheckBox47.Text = LocalizedResources.GetText082()
        Me.CheckBox47.Values.Text = LocalizedResources.GetText082()
        '
        'CheckBox48
        '
        Me.CheckBox48.Enabled = False
        Me.CheckBox48.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox48.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox48.Location = New System.Drawing.Point(85, 80)
        Me.CheckBox48.Name = ResourceStrings.DecodeString(118727994)
        Me.CheckBox48.Size = New System.Drawing.Size(154, 20)
        Me.CheckBox48.TabIndex = 3
        Me.CheckBox48.Text = LocalizedResources.GetText080()
        Me.CheckBox48.Values.Text = LocalizedResources.GetText080()
        '
        'Label49
        '
        Me.Label49.AccessibleDescription = ResourceStrings.DecodeString(118728018)
        Me.Label49.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label49.Location = New System.Drawing.Point(85, 32)
        Me.Label49.Name = ResourceStrings.DecodeString(118728026)
        Me.Label49.Size = New System.Drawing.Size(296, 20)
        Me.Label49.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label49.TabIndex = 1
        Me.Label49.Values.Text = LocalizedResources.GetText324()
        '
        'CheckBox50
        '
        Me.CheckBox50.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox50.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox50.Location = New System.Drawing.Point(85, 57)
        Me.CheckBox50.Name = ResourceStrings.DecodeString(118728048)
        Me.CheckBox50.Size = New System.Drawing.Size(165, 20)
        Me.CheckBox50.TabIndex = 2
        Me.CheckBox50.Text = LocalizedResources.GetText323()
        Me.CheckBox50.Values.Text = LocalizedResources.GetText323()
        '
        'BorderEdge51
        '
        Me.BorderEdge51.AutoSize = False
        Me.BorderEdge51.Location = New System.Drawing.Point(84, 26)
        Me.BorderEdge51.Name = ResourceStrings.DecodeString(118728046)
        Me.BorderEdge51.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge51.Text = ResourceStrings.DecodeString(118728257)
        '
        'Label52
        '
        Me.Label52.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label52.Location = New System.Drawing.Point(14, 14)
        Me.Label52.Name = ResourceStrings.DecodeString(118727327)
        Me.Label52.Size = New System.Drawing.Size(124, 20)
        Me.Label52.TabIndex = 0
        Me.Label52.Values.Text = LocalizedResources.GetText077()
        '
        'PictureBox53
        '
        Me.PictureBox53.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox53.Location = New System.Drawing.Point(25, 56)
        Me.PictureBox53.Name = ResourceStrings.DecodeString(118727311)
        Me.PictureBox53.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox53.TabIndex = 53
        Me.PictureBox53.TabStop = False
        '
        'Page6
        '
        Me.Page6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page6.Controls.Add(Me.Panel7)
        Me.Page6.Flags = 65535
        Me.Page6.LastVisibleSet = True
        Me.Page6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page6.Name = ResourceStrings.DecodeString(118727359)
        Me.Page6.Size = New System.Drawing.Size(396, 412)
        Me.Page6.Text = ResourceStrings.DecodeString(118727337)
        Me.Page6.ToolTipTitle = LocalizedResources.GetText984()
        Me.Page6.UniqueName = ResourceStrings.DecodeString(118727390)
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.MaxCopiesNumeric)
        Me.Panel7.Controls.Add(Me.MaxCopiesLabel)
        Me.Panel7.Controls.Add(Me.IntervalNumeric)
        Me.Panel7.Controls.Add(Me.IntervalLabel)
        Me.Panel7.Controls.Add(Me.FolderLabel)
        Me.Panel7.Controls.Add(Me.ScheduleCheckBox)
        Me.Panel7.Controls.Add(Me.LeftSeparator)
        Me.Panel7.Controls.Add(Me.PrefixLabel)
        Me.Panel7.Controls.Add(Me.MiddleSeparator)
        Me.Panel7.Controls.Add(Me.TimeLabel)
        Me.Panel7.Controls.Add(Me.DateLabel)
        Me.Panel7.Controls.Add(Me.SizeLabel)
        Me.Panel7.Controls.Add(Me.WarningPicture)
        Me.Panel7.Controls.Add(Me.BrowseButton)
        Me.Panel7.Controls.Add(Me.PathTextBox)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = ResourceStrings.DecodeString(118727399)
        Me.Panel7.Size = New System.Drawing.Size(396, 412)
        Me.Panel7.TabIndex = 0
        '
        'MaxCopiesNumeric
        '
        Me.MaxCopiesNumeric.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.MaxCopiesNumeric.Location = New System.Drawing.Point(311, 319)
        Me.MaxCopiesNumeric.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.MaxCopiesNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxCopiesNumeric.Name = ResourceStrings.DecodeString(118727185)
        Me.MaxCopiesNumeric.Size = New System.Drawing.Size(35, 22)
        Me.MaxCopiesNumeric.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.MaxCopiesNumeric.TabIndex = 11
        Me.MaxCopiesNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MaxCopiesNumeric.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'MaxCopiesLabel
        '
        Me.MaxCopiesLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.MaxCopiesLabel.Location = New System.Drawing.Point(83, 319)
        Me.MaxCopiesLabel.Name = ResourceStrings.DecodeString(118727168)
        Me.MaxCopiesLabel.Size = New System.Drawing.Size(228, 20)
        Me.MaxCopiesLabel.TabIndex = 10
        Me.MaxCopiesLabel.Values.Text = LocalizedResources.GetText589()
        '
        'IntervalNumeric
        '
        Me.IntervalNumeric.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.IntervalNumeric.Location = New System.Drawing.Point(311, 294)
        Me.IntervalNumeric.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.IntervalNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IntervalNumeric.Name = ResourceStrings.DecodeString(118727219)
        Me.IntervalNumeric.Size = New System.Drawing.Size(35, 22)
        Me.IntervalNumeric.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.IntervalNumeric.TabIndex = 9
        Me.IntervalNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IntervalNumeric.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'IntervalLabel
        '
        Me.IntervalLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.IntervalLabel.Location = New System.Drawing.Point(82, 294)
        Me.IntervalLabel.Name = ResourceStrings.DecodeString(118727214)
        Me.IntervalLabel.Size = New System.Drawing.Size(151, 20)
        Me.IntervalLabel.TabIndex = 8
        Me.IntervalLabel.Values.Text = LocalizedResources.GetText590()
        '
        'FolderLabel
        '
        Me.FolderLabel.AccessibleDescription = ResourceStrings.DecodeString(118728018)
        Me.FolderLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FolderLabel.Location = New System.Drawing.Point(79, 233)
        Me.FolderLabel.Name = ResourceStrings.DecodeString(118727237)
        Me.FolderLabel.Size = New System.Drawing.Size(457, 20)
        Me.FolderLabel.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.FolderLabel.TabIndex = 6
        Me.FolderLabel.Values.Text = LocalizedResources.GetText407()
        '
        'ScheduleCheckBox
        '
        Me.ScheduleCheckBox.ForeColor = System.Drawing.SystemColors.Desktop
        Me.ScheduleCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ScheduleCheckBox.Location = New System.Drawing.Point(81, 271)
        Me.ScheduleCheckBox.Name = ResourceStrings.DecodeString(118727293)
        Me.ScheduleCheckBox.Size = New System.Drawing.Size(148, 20)
        Me.ScheduleCheckBox.TabIndex = 7
        Me.ScheduleCheckBox.Text = LocalizedResources.GetText070()
        Me.ScheduleCheckBox.Values.Text = LocalizedResources.GetText070()
        '
        'LeftSeparator
        '
        Me.LeftSeparator.AutoSize = False
        Me.LeftSeparator.Location = New System.Drawing.Point(82, 228)
        Me.LeftSeparator.Name = ResourceStrings.DecodeString(118742086)
        Me.LeftSeparator.Size = New System.Drawing.Size(268, 1)
        Me.LeftSeparator.Text = ResourceStrings.DecodeString(118741324)
        '
        'PrefixLabel
        '
        Me.PrefixLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.PrefixLabel.Location = New System.Drawing.Point(14, 221)
        Me.PrefixLabel.Name = ResourceStrings.DecodeString(118740310)
        Me.PrefixLabel.Size = New System.Drawing.Size(36, 20)
        Me.PrefixLabel.TabIndex = 5
        Me.PrefixLabel.Values.Text = LocalizedResources.GetText1109()
        '
        'MiddleSeparator
        '
        Me.MiddleSeparator.AutoSize = False
        Me.MiddleSeparator.Location = New System.Drawing.Point(83, 22)
        Me.MiddleSeparator.Name = ResourceStrings.DecodeString(118727276)
        Me.MiddleSeparator.Size = New System.Drawing.Size(268, 1)
        Me.MiddleSeparator.Text = ResourceStrings.DecodeString(118741324)
        '
        'TimeLabel
        '
        Me.TimeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TimeLabel.Location = New System.Drawing.Point(165, 138)
        Me.TimeLabel.Name = ResourceStrings.DecodeString(118727577)
        Me.TimeLabel.Size = New System.Drawing.Size(128, 20)
        Me.TimeLabel.TabIndex = 3
        Me.TimeLabel.Values.Text = LocalizedResources.GetText512()
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = False
        Me.DateLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DateLabel.Location = New System.Drawing.Point(80, 28)
        Me.DateLabel.Name = ResourceStrings.DecodeString(118727603)
        Me.DateLabel.Size = New System.Drawing.Size(287, 107)
        Me.DateLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.DateLabel.TabIndex = 2
        Me.DateLabel.Values.Text = ""
        '
        'SizeLabel
        '
        Me.SizeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SizeLabel.Location = New System.Drawing.Point(14, 14)
        Me.SizeLabel.Name = ResourceStrings.DecodeString(118727594)
        Me.SizeLabel.Size = New System.Drawing.Size(60, 20)
        Me.SizeLabel.TabIndex = 0
        Me.SizeLabel.Values.Text = LocalizedResources.GetText904()
        '
        'WarningPicture
        '
        Me.WarningPicture.BackColor = System.Drawing.Color.Transparent
        Me.WarningPicture.Location = New System.Drawing.Point(28, 52)
        Me.WarningPicture.Name = ResourceStrings.DecodeString(118727628)
        Me.WarningPicture.Size = New System.Drawing.Size(32, 32)
        Me.WarningPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.WarningPicture.TabIndex = 33
        Me.WarningPicture.TabStop = False
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSize = True
        Me.BrowseButton.Location = New System.Drawing.Point(85, 141)
        Me.BrowseButton.Name = ResourceStrings.DecodeString(118727678)
        Me.BrowseButton.Size = New System.Drawing.Size(74, 24)
        Me.BrowseButton.TabIndex = 4
        Me.BrowseButton.Values.Text = LocalizedResources.GetText979()
        '
        'PathTextBox
        '
        Me.PathTextBox.AlwaysActive = False
        Me.PathTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PathTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.PathTextBox.Location = New System.Drawing.Point(28, 101)
        Me.PathTextBox.Name = ResourceStrings.DecodeString(118727447)
        Me.PathTextBox.ReadOnly = True
        Me.PathTextBox.Size = New System.Drawing.Size(46, 22)
        Me.PathTextBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PathTextBox.StateCommon.Border.Rounding = 2
        Me.PathTextBox.TabIndex = 1
        Me.PathTextBox.Visible = False
        '
        'Page5
        '
        Me.Page5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.Page5.Controls.Add(Me.Panel6)
        Me.Page5.Flags = 65535
        Me.Page5.LastVisibleSet = True
        Me.Page5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Page5.Name = ResourceStrings.DecodeString(118727433)
        Me.Page5.Size = New System.Drawing.Size(392, 412)
        Me.Page5.Text = ResourceStrings.DecodeString(118727483)
        Me.Page5.ToolTipTitle = LocalizedResources.GetText973()
        Me.Page5.UniqueName = ResourceStrings.DecodeString(118727464)
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.AutoStartCheckBox)
        Me.Panel6.Controls.Add(Me.CheckBox54)
        Me.Panel6.Controls.Add(Me.Label55)
        Me.Panel6.Controls.Add(Me.DataGridView56)
        Me.Panel6.Controls.Add(Me.NumericUpDown58)
        Me.Panel6.Controls.Add(Me.Label59)
        Me.Panel6.Controls.Add(Me.BorderEdge60)
        Me.Panel6.Controls.Add(Me.Label61)
        Me.Panel6.Controls.Add(Me.CheckBox62)
        Me.Panel6.Controls.Add(Me.DescriptionLabel)
        Me.Panel6.Controls.Add(Me.EnableBackupCheckBox)
        Me.Panel6.Controls.Add(Me.TopSeparator)
        Me.Panel6.Controls.Add(Me.PathLabel)
        Me.Panel6.Controls.Add(Me.InfoPicture)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = ResourceStrings.DecodeString(118727537)
        Me.Panel6.Size = New System.Drawing.Size(392, 412)
        Me.Panel6.TabIndex = 0
        '
        'AutoStartCheckBox
        '
        Me.AutoStartCheckBox.ForeColor = System.Drawing.SystemColors.Desktop
        Me.AutoStartCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.AutoStartCheckBox.Location = New System.Drawing.Point(83, 377)
        Me.AutoStartCheckBox.Name = ResourceStrings.DecodeString(118727523)
        Me.AutoStartCheckBox.Size = New System.Drawing.Size(226, 20)
        Me.SuperToolTip1.SetSuperToolTipTitle(Me.AutoStartCheckBox, LocalizedResources.GetText499())
        Me.AutoStartCheckBox.TabIndex = 10
        Me.AutoStartCheckBox.Text = LocalizedResources.GetText500()
        Me.AutoStartCheckBox.Values.Text = LocalizedResources.GetText500()
        '
        'CheckBox54
        '
        Me.CheckBox54.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox54.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox54.Location = New System.Drawing.Point(83, 56)
        Me.CheckBox54.Name = ResourceStrings.DecodeString(118726810)
        Me.CheckBox54.Size = New System.Drawing.Size(166, 20)
        Me.SuperToolTip1.SetSuperToolTipText(Me.CheckBox54, ResourceStrings.DecodeString(118726840))
        Me.SuperToolTip1.SetSuperToolTipTitle(Me.CheckBox54, LocalizedResources.GetText325())
        Me.CheckBox54.TabIndex = 2
        Me.CheckBox54.Text = LocalizedResources.GetText124()
        Me.SuperToolTip1.SetToolTip(Me.CheckBox54, LocalizedResources.GetText1000())
        Me.CheckBox54.Values.Text = LocalizedResources.GetText124()
        '
        'Label55
        '
        Me.Label55.AccessibleDescription = ""
        Me.Label55.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label55.Location = New System.Drawing.Point(81, 158)
        Me.Label55.Name = ResourceStrings.DecodeString(118726740)
        Me.Label55.Size = New System.Drawing.Size(597, 20)
        Me.Label55.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.Label55.TabIndex = 5
        Me.Label55.Values.Text = ResourceStrings.DecodeString(118726721)
        '
        'DataGridView56
        '
        Me.DataGridView56.AllowUserToResizeRows = False
        Me.DataGridView56.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextColumn57})
        Me.DataGridView56.Location = New System.Drawing.Point(82, 200)
        Me.DataGridView56.Name = ResourceStrings.DecodeString(118727123)
        Me.DataGridView56.RowHeadersWidth = 20
        Me.DataGridView56.Size = New System.Drawing.Size(284, 125)
        Me.DataGridView56.TabIndex = 6
        '
        'TextColumn57
        '
        Me.TextColumn57.HeaderText = LocalizedResources.GetText1295()
        Me.TextColumn57.Name = ResourceStrings.DecodeString(118727116)
        Me.TextColumn57.Width = 240
        '
        'NumericUpDown58
        '
        Me.NumericUpDown58.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NumericUpDown58.Location = New System.Drawing.Point(83, 349)
        Me.NumericUpDown58.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown58.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown58.Name = ResourceStrings.DecodeString(118727167)
        Me.NumericUpDown58.Size = New System.Drawing.Size(40, 22)
        Me.NumericUpDown58.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown58.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 3, -1)
        Me.NumericUpDown58.TabIndex = 9
        Me.NumericUpDown58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown58.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label59
        '
        Me.Label59.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label59.Location = New System.Drawing.Point(128, 339)
        Me.Label59.Name = ResourceStrings.DecodeString(118727150)
        Me.Label59.Size = New System.Drawing.Size(473, 20)
        Me.Label59.TabIndex = 8
        Me.Label59.Values.Text = ResourceStrings.DecodeString(118726942)
        '
        'BorderEdge60
        '
        Me.BorderEdge60.AutoSize = False
        Me.BorderEdge60.Location = New System.Drawing.Point(79, 332)
        Me.BorderEdge60.Name = ResourceStrings.DecodeString(118727028)
        Me.BorderEdge60.Size = New System.Drawing.Size(268, 1)
        Me.BorderEdge60.Text = ResourceStrings.DecodeString(118728257)
        '
        'Label61
        '
        Me.Label61.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label61.Location = New System.Drawing.Point(12, 321)
        Me.Label61.Name = ResourceStrings.DecodeString(118727013)
        Me.Label61.Size = New System.Drawing.Size(42, 20)
        Me.Label61.TabIndex = 7
        Me.Label61.Values.Text = LocalizedResources.GetText697()
        '
        'CheckBox62
        '
        Me.CheckBox62.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CheckBox62.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CheckBox62.Location = New System.Drawing.Point(83, 116)
        Me.CheckBox62.Name = ResourceStrings.DecodeString(118730391)
        Me.CheckBox62.Size = New System.Drawing.Size(396, 20)
        Me.SuperToolTip1.SetSuperToolTipTitle(Me.CheckBox62, LocalizedResources.GetText1242())
        Me.CheckBox62.TabIndex = 4
        Me.CheckBox62.Text = ResourceStrings.DecodeString(118730379)
        Me.CheckBox62.Values.Text = ResourceStrings.DecodeString(118730379)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AccessibleDescription = ResourceStrings.DecodeString(118728018)
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(85, 32)
        Me.DescriptionLabel.Name = ResourceStrings.DecodeString(118730483)
        Me.DescriptionLabel.Size = New System.Drawing.Size(247, 20)
        Me.DescriptionLabel.StateCommon.Padding = New System.Windows.Forms.Padding(0, -1, -1, -1)
        Me.DescriptionLabel.TabIndex = 1
        Me.DescriptionLabel.Values.Text = LocalizedResources.GetText736()
        '
        'EnableBackupCheckBox
        '
        Me.EnableBackupCheckBox.ForeColor = System.Drawing.SystemColors.Desktop
        Me.EnableBackupCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.EnableBackupCheckBox.Location = New System.Drawing.Point(83, 78)
        Me.EnableBackupCheckBox.Name = ResourceStrings.DecodeString(118730479)
        Me.EnableBackupCheckBox.Size = New System.Drawing.Size(388, 20)
        Me.SuperToolTip1.SetSuperToolTipTitle(Me.EnableBackupCheckBox, LocalizedResources.GetText996())
        Me.EnableBackupCheckBox.TabIndex = 3
        Me.EnableBackupCheckBox.Text = ResourceStrings.DecodeString(118730243)
        Me.EnableBackupCheckBox.Values.Text = ResourceStrings.DecodeString(118730243)
        '
        'TopSeparator
        '
        Me.TopSeparator.AutoSize = False
        Me.TopSeparator.Location = New System.Drawing.Point(84, 26)
        Me.TopSeparator.Name = ResourceStrings.DecodeString(118741975)
        Me.TopSeparator.Size = New System.Drawing.Size(268, 1)
        Me.TopSeparator.Text = ResourceStrings.DecodeString(118728257)
        '
        'PathLabel
        '
        Me.PathLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.PathLabel.Location = New System.Drawing.Point(14, 14)
        Me.PathLabel.Name = ResourceStrings.DecodeString(118730312)
        Me.PathLabel.Size = New System.Drawing.Size(122, 20)
        Me.PathLabel.TabIndex = 0
        Me.PathLabel.Values.Text = ResourceStrings.DecodeString(118730339)
        '
        'InfoPicture
        '
        Me.InfoPicture.BackColor = System.Drawing.Color.Transparent
        Me.InfoPicture.Location = New System.Drawing.Point(25, 56)
        Me.InfoPicture.Name = ResourceStrings.DecodeString(118730650)
        Me.InfoPicture.Size = New System.Drawing.Size(32, 32)
        Me.InfoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.InfoPicture.TabIndex = 45
        Me.InfoPicture.TabStop = False
        '
        'GeneralPage
        '
        Me.GeneralPage.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.GeneralPage.Controls.Add(Me.ButtonPanel)
        Me.GeneralPage.Flags = 65534
        Me.GeneralPage.LastVisibleSet = True
        Me.GeneralPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.GeneralPage.Name = ResourceStrings.DecodeString(118730685)
        Me.GeneralPage.Size = New System.Drawing.Size(393, 412)
        Me.GeneralPage.Text = ResourceStrings.DecodeString(118735059)
        Me.GeneralPage.ToolTipTitle = LocalizedResources.GetText980()
        Me.GeneralPage.UniqueName = ResourceStrings.DecodeString(118730671)
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.LanguageCombo)
        Me.ButtonPanel.Controls.Add(Me.RightSeparator)
        Me.ButtonPanel.Controls.Add(Me.VersionLabel)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPanel.Name = ResourceStrings.DecodeString(118730740)
        Me.ButtonPanel.Size = New System.Drawing.Size(393, 412)
        Me.ButtonPanel.TabIndex = 0
        '
        'LanguageCombo
        '
        Me.LanguageCombo.DropDownWidth = 270
        Me.LanguageCombo.Location = New System.Drawing.Point(81, 41)
        Me.LanguageCombo.Name = ResourceStrings.DecodeString(118730726)
        Me.LanguageCombo.Size = New System.Drawing.Size(270, 21)
        Me.LanguageCombo.TabIndex = 1
        Me.LanguageCombo.Text = ResourceStrings.DecodeString(118730512)
        '
        'RightSeparator
        '
        Me.RightSeparator.AutoSize = False
        Me.RightSeparator.Location = New System.Drawing.Point(84, 26)
        Me.RightSeparator.Name = ResourceStrings.DecodeString(118730506)
        Me.RightSeparator.Size = New System.Drawing.Size(268, 1)
        Me.RightSeparator.Text = ResourceStrings.DecodeString(118728257)
        '
        'VersionLabel
        '
        Me.VersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VersionLabel.Location = New System.Drawing.Point(14, 14)
        Me.VersionLabel.Name = ResourceStrings.DecodeString(118730532)
        Me.VersionLabel.Size = New System.Drawing.Size(64, 20)
        Me.VersionLabel.TabIndex = 0
        Me.VersionLabel.Values.Text = LocalizedResources.GetText535()
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Location = New System.Drawing.Point(233, 438)
        Me.Button1.Name = ResourceStrings.DecodeString(118740083)
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Values.Text = LocalizedResources.GetText679()
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(314, 438)
        Me.Button2.Name = ResourceStrings.DecodeString(118745436)
        Me.Button2.Size = New System.Drawing.Size(75, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Values.Text = LocalizedResources.GetText123()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'FolderBrowserDialog2
        '
        Me.FolderBrowserDialog2.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'SuperToolTip1
        '
        Me.SuperToolTip1.AutoPopDelay = 8000
        Me.SuperToolTip1.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Default
        Me.SuperToolTip1.InitialDelay = 500
        Me.SuperToolTip1.ReshowDelay = 100
        '
        'frmOptions
        '
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(484, 472)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject(ResourceStrings.DecodeString(118748853)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.DecodeString(118730582)
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.DecodeString(118730561)
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.OptionsNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsNavigator.ResumeLayout(False)
        CType(Me.Page1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page1.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page2.ResumeLayout(False)
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.ComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page3.ResumeLayout(False)
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page4.ResumeLayout(False)
        CType(Me.Panel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page6.ResumeLayout(False)
        CType(Me.Panel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.WarningPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page5.ResumeLayout(False)
        CType(Me.Panel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.DataGridView56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GeneralPage.ResumeLayout(False)
        CType(Me.ButtonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        CType(Me.LanguageCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents OptionsNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents Page1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents UpdateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents CheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Button4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NumericUpDown1 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NumericUpDown2 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NumericUpDown3 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents ComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label82 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ComboBox3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Button3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Label12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Page2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents CheckBox5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NumericUpDown4 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NumericUpDown5 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents BorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents ComboBox4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label162 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Button5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents TextBox7 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label92 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox11 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label122 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label132 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BorderEdge14 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents BorderEdge15 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown20 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents NumericUpDown21 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Page3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents BackupLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RestoreLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BottomSeparator As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents NoteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ScheduleButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RetentionNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ScheduleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox22 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckBox23 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BorderEdge25 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents CheckBox26 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label27 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox29 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox31 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckBox32 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckBox33 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Page4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel5 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label34 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Button35 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Button36 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Label37 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TextBox38 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label39 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TextBox40 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label41 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Button42 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Label43 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BorderEdge44 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label45 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox47 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckBox48 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label49 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox50 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BorderEdge51 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label52 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox53 As System.Windows.Forms.PictureBox
    Friend WithEvents Page6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents MaxCopiesNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents MaxCopiesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents IntervalNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents IntervalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FolderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ScheduleCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents LeftSeparator As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents PrefixLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents MiddleSeparator As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents TimeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SizeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents WarningPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BrowseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PathTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Page5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents AutoStartCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckBox54 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label55 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DataGridView56 As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents TextColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumericUpDown58 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label59 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BorderEdge60 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Label61 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckBox62 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents EnableBackupCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TopSeparator As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents PathLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InfoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents GeneralPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents ButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LanguageCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents RightSeparator As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Button1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Button2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SuperToolTip1 As SolroRa.ControlsV.SuperToolTip

End Class

End Namespace
