Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.ControlsV

Namespace Dialogs
Partial Class frmSetSchedule
    Inherits KryptonForm

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetSchedule))
        Me.pnlMain = New KryptonPanel()
        Me.btnAdd = New KryptonButton()
        Me.grpMonthly = New KryptonGroup()
        Me.btnMoDeleteAllDay = New KryptonButton()
        Me.dtpMonthlyStartDate = New KryptonDateTimePicker()
        Me.dtpMonthlyStartTime = New KryptonDateTimePicker()
        Me.nudMonthlyEveryNdays = New KryptonNumericUpDown()
        Me.lblMonthlyStartDate = New KryptonLabel()
        Me.KryptonLabel6 = New KryptonLabel()
        Me.lblMonthlyMonth = New KryptonLabel()
        Me.chkMonthlyDec = New KryptonCheckBox()
        Me.lblMonthlyStartTime = New KryptonLabel()
        Me.chkMonthlyNov = New KryptonCheckBox()
        Me.optMonthlyDay = New KryptonRadioButton()
        Me.chkMonthlyOct = New KryptonCheckBox()
        Me.optMonthlyThe = New KryptonRadioButton()
        Me.chkMonthlySep = New KryptonCheckBox()
        Me.cmbMonthly = New KryptonComboBox()
        Me.chkMonthlyAug = New KryptonCheckBox()
        Me.cmbMonthlyDay = New KryptonComboBox()
        Me.chkMonthlyJul = New KryptonCheckBox()
        Me.chkMonthlyJan = New KryptonCheckBox()
        Me.chkMonthlyJun = New KryptonCheckBox()
        Me.chkMonthlyFeb = New KryptonCheckBox()
        Me.chkMonthlyMay = New KryptonCheckBox()
        Me.chkMonthlyMar = New KryptonCheckBox()
        Me.chkMonthlyApr = New KryptonCheckBox()
        Me.grpDaily = New KryptonGroup()
        Me.btnDiDeleteAll = New KryptonButton()
        Me.nudDailyEveryNdays = New KryptonNumericUpDown()
        Me.lblHoursH = New KryptonLabel()
        Me.nudDailyEveryNhours = New KryptonNumericUpDown()
        Me.dtpDailyStartDate = New KryptonDateTimePicker()
        Me.nudDailyEveryNminutes = New KryptonNumericUpDown()
        Me.dtpDailyStartTime = New KryptonDateTimePicker()
        Me.KryptonLabel1 = New KryptonLabel()
        Me.lblDailyStartTime = New KryptonLabel()
        Me.lblDailyStartDate = New KryptonLabel()
        Me.optDailyMinute = New KryptonRadioButton()
        Me.lblDays = New KryptonLabel()
        Me.optDailyHour = New KryptonRadioButton()
        Me.lblDailyMinutes = New KryptonLabel()
        Me.optDailyDays = New KryptonRadioButton()
        Me.optDailyDay = New KryptonRadioButton()
        Me.optDailyWeek = New KryptonRadioButton()
        Me.grpOneTime = New KryptonGroup()
        Me.btnOneTimeDeleteAll = New KryptonButton()
        Me.dtpOneTimeStartDate = New KryptonDateTimePicker()
        Me.dtpOneTimeStartTime = New KryptonDateTimePicker()
        Me.KryptonLabel2 = New KryptonLabel()
        Me.lblOneTimeStartDate = New KryptonLabel()
        Me.lblOneTimeStartTime = New KryptonLabel()
        Me.btnCancel = New KryptonButton()
        Me.btnOK = New KryptonButton()
        Me.grpWeekly = New KryptonGroup()
        Me.btnWeDeleteAll = New KryptonButton()
        Me.dtpWeeklyStartDate = New KryptonDateTimePicker()
        Me.dtpWeeklyStartTime = New KryptonDateTimePicker()
        Me.nudWeeklyEveryNWeeks = New KryptonNumericUpDown()
        Me.lblWeeklyStartTime = New KryptonLabel()
        Me.KryptonLabel3 = New KryptonLabel()
        Me.chkWeeklyThursday = New KryptonCheckBox()
        Me.chkWeeklySunday = New KryptonCheckBox()
        Me.lblWeeklyStartEvery = New KryptonLabel()
        Me.chkWeeklySaturday = New KryptonCheckBox()
        Me.lblWeeklyStartDate = New KryptonLabel()
        Me.chkWeeklyFriday = New KryptonCheckBox()
        Me.lblWeek = New KryptonLabel()
        Me.chkWeeklyMonday = New KryptonCheckBox()
        Me.chkWeeklyWednesday = New KryptonCheckBox()
        Me.chkWeeklyTuesday = New KryptonCheckBox()
        Me.KryptonGroupBox1 = New KryptonGroup()
        Me.KryptonLabel5 = New KryptonLabel()
        Me.optIntervalScheduleDaily = New KryptonRadioButton()
        Me.optIntervalScheduleOneTime = New KryptonRadioButton()
        Me.optIntervalScheduleWeekly = New KryptonRadioButton()
        Me.optIntervalScheduleMonthly = New KryptonRadioButton()
        Me.SuperToolTip1 = New SuperToolTip()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.grpMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonthly.Panel.SuspendLayout()
        Me.grpMonthly.SuspendLayout()
        CType(Me.cmbMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMonthlyDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDaily.Panel.SuspendLayout()
        Me.grpDaily.SuspendLayout()
        CType(Me.grpOneTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOneTime.Panel.SuspendLayout()
        Me.grpOneTime.SuspendLayout()
        CType(Me.grpWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeekly.Panel.SuspendLayout()
        Me.grpWeekly.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.btnAdd)
        Me.pnlMain.Controls.Add(Me.grpMonthly)
        Me.pnlMain.Controls.Add(Me.grpDaily)
        Me.pnlMain.Controls.Add(Me.grpOneTime)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.grpWeekly)
        Me.pnlMain.Controls.Add(Me.KryptonGroupBox1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(466, 311)
        Me.pnlMain.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Location = New System.Drawing.Point(12, 275)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(145, 25)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Values.Text = LocalizedResources.GetText1221()
        '
        'grpMonthly
        '
        Me.grpMonthly.GroupBackStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.grpMonthly.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.grpMonthly.Location = New System.Drawing.Point(-1000, 12)
        Me.grpMonthly.Name = "grpMonthly"
        '
        'grpMonthly.Panel
        '
        Me.grpMonthly.Panel.Controls.Add(Me.btnMoDeleteAllDay)
        Me.grpMonthly.Panel.Controls.Add(Me.dtpMonthlyStartDate)
        Me.grpMonthly.Panel.Controls.Add(Me.dtpMonthlyStartTime)
        Me.grpMonthly.Panel.Controls.Add(Me.nudMonthlyEveryNdays)
        Me.grpMonthly.Panel.Controls.Add(Me.lblMonthlyStartDate)
        Me.grpMonthly.Panel.Controls.Add(Me.KryptonLabel6)
        Me.grpMonthly.Panel.Controls.Add(Me.lblMonthlyMonth)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyDec)
        Me.grpMonthly.Panel.Controls.Add(Me.lblMonthlyStartTime)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyNov)
        Me.grpMonthly.Panel.Controls.Add(Me.optMonthlyDay)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyOct)
        Me.grpMonthly.Panel.Controls.Add(Me.optMonthlyThe)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlySep)
        Me.grpMonthly.Panel.Controls.Add(Me.cmbMonthly)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyAug)
        Me.grpMonthly.Panel.Controls.Add(Me.cmbMonthlyDay)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyJul)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyJan)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyJun)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyFeb)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyMay)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyMar)
        Me.grpMonthly.Panel.Controls.Add(Me.chkMonthlyApr)
        Me.grpMonthly.Size = New System.Drawing.Size(309, 252)
        Me.grpMonthly.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.grpMonthly.StateNormal.Border.Rounding = 7
        Me.grpMonthly.TabIndex = 1
        '
        'btnMoDeleteAllDay
        '
        Me.btnMoDeleteAllDay.AutoSize = True
        Me.btnMoDeleteAllDay.Location = New System.Drawing.Point(181, 60)
        Me.btnMoDeleteAllDay.Name = "btnMoDeleteAllDay"
        Me.btnMoDeleteAllDay.Size = New System.Drawing.Size(94, 22)
        Me.btnMoDeleteAllDay.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoDeleteAllDay.TabIndex = 5
        Me.btnMoDeleteAllDay.Values.Text = LocalizedResources.GetText200()
        '
        'dtpMonthlyStartDate
        '
        Me.dtpMonthlyStartDate.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpMonthlyStartDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpMonthlyStartDate.Location = New System.Drawing.Point(75, 32)
        Me.dtpMonthlyStartDate.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpMonthlyStartDate.Name = "dtpMonthlyStartDate"
        Me.dtpMonthlyStartDate.Size = New System.Drawing.Size(200, 21)
        Me.dtpMonthlyStartDate.TabIndex = 1
        Me.dtpMonthlyStartDate.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'dtpMonthlyStartTime
        '
        Me.dtpMonthlyStartTime.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpMonthlyStartTime.CustomFormat = "hh:mm tt"
        Me.dtpMonthlyStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonthlyStartTime.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpMonthlyStartTime.Location = New System.Drawing.Point(75, 61)
        Me.dtpMonthlyStartTime.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpMonthlyStartTime.Name = "dtpMonthlyStartTime"
        Me.dtpMonthlyStartTime.ShowUpDown = True
        Me.dtpMonthlyStartTime.Size = New System.Drawing.Size(100, 21)
        Me.dtpMonthlyStartTime.TabIndex = 3
        Me.dtpMonthlyStartTime.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'nudMonthlyEveryNdays
        '
        Me.nudMonthlyEveryNdays.Location = New System.Drawing.Point(75, 90)
        Me.nudMonthlyEveryNdays.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudMonthlyEveryNdays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonthlyEveryNdays.Name = "nudMonthlyEveryNdays"
        Me.nudMonthlyEveryNdays.Size = New System.Drawing.Size(67, 22)
        Me.nudMonthlyEveryNdays.TabIndex = 7
        Me.nudMonthlyEveryNdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMonthlyEveryNdays.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMonthlyStartDate
        '
        Me.lblMonthlyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonthlyStartDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblMonthlyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMonthlyStartDate.Location = New System.Drawing.Point(5, 33)
        Me.lblMonthlyStartDate.Name = "lblMonthlyStartDate"
        Me.lblMonthlyStartDate.Size = New System.Drawing.Size(71, 20)
        Me.lblMonthlyStartDate.TabIndex = 2
        Me.lblMonthlyStartDate.Values.Text = LocalizedResources.GetText1059()
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(4, 5)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(121, 20)
        Me.KryptonLabel6.TabIndex = 0
        Me.KryptonLabel6.Values.Text = LocalizedResources.GetText692()
        '
        'lblMonthlyMonth
        '
        Me.lblMonthlyMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonthlyMonth.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblMonthlyMonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMonthlyMonth.Location = New System.Drawing.Point(23, 142)
        Me.lblMonthlyMonth.Name = "lblMonthlyMonth"
        Me.lblMonthlyMonth.Size = New System.Drawing.Size(97, 20)
        Me.lblMonthlyMonth.TabIndex = 11
        Me.lblMonthlyMonth.Values.Text = LocalizedResources.GetText677()
        '
        'chkMonthlyDec
        '
        Me.chkMonthlyDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyDec.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyDec.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyDec.Location = New System.Drawing.Point(222, 213)
        Me.chkMonthlyDec.Name = "chkMonthlyDec"
        Me.chkMonthlyDec.Size = New System.Drawing.Size(44, 20)
        Me.chkMonthlyDec.TabIndex = 23
        Me.chkMonthlyDec.Tag = "11"
        Me.chkMonthlyDec.Text = LocalizedResources.GetText217()
        Me.chkMonthlyDec.Values.Text = LocalizedResources.GetText217()
        '
        'lblMonthlyStartTime
        '
        Me.lblMonthlyStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonthlyStartTime.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblMonthlyStartTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMonthlyStartTime.Location = New System.Drawing.Point(4, 62)
        Me.lblMonthlyStartTime.Name = "lblMonthlyStartTime"
        Me.lblMonthlyStartTime.Size = New System.Drawing.Size(72, 20)
        Me.lblMonthlyStartTime.TabIndex = 4
        Me.lblMonthlyStartTime.Values.Text = LocalizedResources.GetText1062()
        '
        'chkMonthlyNov
        '
        Me.chkMonthlyNov.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyNov.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyNov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyNov.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyNov.Location = New System.Drawing.Point(219, 188)
        Me.chkMonthlyNov.Name = "chkMonthlyNov"
        Me.chkMonthlyNov.Size = New System.Drawing.Size(46, 20)
        Me.chkMonthlyNov.TabIndex = 19
        Me.chkMonthlyNov.Tag = "10"
        Me.chkMonthlyNov.Text = LocalizedResources.GetText658()
        Me.chkMonthlyNov.Values.Text = LocalizedResources.GetText658()
        '
        'optMonthlyDay
        '
        Me.optMonthlyDay.Checked = True
        Me.optMonthlyDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMonthlyDay.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optMonthlyDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMonthlyDay.Location = New System.Drawing.Point(27, 91)
        Me.optMonthlyDay.Name = "optMonthlyDay"
        Me.optMonthlyDay.Size = New System.Drawing.Size(43, 20)
        Me.optMonthlyDay.TabIndex = 6
        Me.optMonthlyDay.Values.Text = LocalizedResources.GetText207()
        '
        'chkMonthlyOct
        '
        Me.chkMonthlyOct.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyOct.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyOct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyOct.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyOct.Location = New System.Drawing.Point(223, 161)
        Me.chkMonthlyOct.Name = "chkMonthlyOct"
        Me.chkMonthlyOct.Size = New System.Drawing.Size(43, 20)
        Me.chkMonthlyOct.TabIndex = 15
        Me.chkMonthlyOct.Tag = "9"
        Me.chkMonthlyOct.Text = LocalizedResources.GetText666()
        Me.chkMonthlyOct.Values.Text = LocalizedResources.GetText666()
        '
        'optMonthlyThe
        '
        Me.optMonthlyThe.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMonthlyThe.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optMonthlyThe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMonthlyThe.Location = New System.Drawing.Point(27, 118)
        Me.optMonthlyThe.Name = "optMonthlyThe"
        Me.optMonthlyThe.Size = New System.Drawing.Size(42, 20)
        Me.optMonthlyThe.TabIndex = 8
        Me.optMonthlyThe.Values.Text = LocalizedResources.GetText1116()
        '
        'chkMonthlySep
        '
        Me.chkMonthlySep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlySep.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlySep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlySep.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlySep.Location = New System.Drawing.Point(158, 213)
        Me.chkMonthlySep.Name = "chkMonthlySep"
        Me.chkMonthlySep.Size = New System.Drawing.Size(44, 20)
        Me.chkMonthlySep.TabIndex = 22
        Me.chkMonthlySep.Tag = "8"
        Me.chkMonthlySep.Text = LocalizedResources.GetText969()
        Me.chkMonthlySep.Values.Text = LocalizedResources.GetText969()
        '
        'cmbMonthly
        '
        Me.cmbMonthly.BackColor = System.Drawing.SystemColors.Menu
        Me.cmbMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMonthly.DropDownWidth = 80
        Me.cmbMonthly.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMonthly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMonthly.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.cmbMonthly.Items.AddRange(New Object() {LocalizedResources.GetText438(), LocalizedResources.GetText923(), LocalizedResources.GetText1138(), LocalizedResources.GetText451(), LocalizedResources.GetText537()})
        Me.cmbMonthly.Location = New System.Drawing.Point(75, 118)
        Me.cmbMonthly.Name = "cmbMonthly"
        Me.cmbMonthly.Size = New System.Drawing.Size(80, 21)
        Me.cmbMonthly.TabIndex = 9
        Me.cmbMonthly.Text = "First"
        '
        'chkMonthlyAug
        '
        Me.chkMonthlyAug.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyAug.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyAug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyAug.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyAug.Location = New System.Drawing.Point(158, 188)
        Me.chkMonthlyAug.Name = "chkMonthlyAug"
        Me.chkMonthlyAug.Size = New System.Drawing.Size(46, 20)
        Me.chkMonthlyAug.TabIndex = 18
        Me.chkMonthlyAug.Tag = "7"
        Me.chkMonthlyAug.Text = LocalizedResources.GetText066()
        Me.chkMonthlyAug.Values.Text = LocalizedResources.GetText066()
        '
        'cmbMonthlyDay
        '
        Me.cmbMonthlyDay.BackColor = System.Drawing.SystemColors.Menu
        Me.cmbMonthlyDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMonthlyDay.DropDownWidth = 81
        Me.cmbMonthlyDay.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMonthlyDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMonthlyDay.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.cmbMonthlyDay.Items.AddRange(New Object() {LocalizedResources.GetText600(), LocalizedResources.GetText1177(), LocalizedResources.GetText1298(), LocalizedResources.GetText1146(), LocalizedResources.GetText453(), LocalizedResources.GetText883(), LocalizedResources.GetText1075()})
        Me.cmbMonthlyDay.Location = New System.Drawing.Point(171, 118)
        Me.cmbMonthlyDay.Name = "cmbMonthlyDay"
        Me.cmbMonthlyDay.Size = New System.Drawing.Size(81, 21)
        Me.cmbMonthlyDay.TabIndex = 10
        Me.cmbMonthlyDay.Text = "Monday"
        '
        'chkMonthlyJul
        '
        Me.chkMonthlyJul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyJul.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyJul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyJul.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyJul.Location = New System.Drawing.Point(159, 161)
        Me.chkMonthlyJul.Name = "chkMonthlyJul"
        Me.chkMonthlyJul.Size = New System.Drawing.Size(38, 20)
        Me.chkMonthlyJul.TabIndex = 14
        Me.chkMonthlyJul.Tag = "6"
        Me.chkMonthlyJul.Text = LocalizedResources.GetText526()
        Me.chkMonthlyJul.Values.Text = LocalizedResources.GetText526()
        '
        'chkMonthlyJan
        '
        Me.chkMonthlyJan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyJan.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyJan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyJan.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyJan.Location = New System.Drawing.Point(30, 161)
        Me.chkMonthlyJan.Name = "chkMonthlyJan"
        Me.chkMonthlyJan.Size = New System.Drawing.Size(41, 20)
        Me.chkMonthlyJan.TabIndex = 12
        Me.chkMonthlyJan.Tag = "0"
        Me.chkMonthlyJan.Text = LocalizedResources.GetText520()
        Me.chkMonthlyJan.Values.Text = LocalizedResources.GetText520()
        '
        'chkMonthlyJun
        '
        Me.chkMonthlyJun.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyJun.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyJun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyJun.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyJun.Location = New System.Drawing.Point(94, 213)
        Me.chkMonthlyJun.Name = "chkMonthlyJun"
        Me.chkMonthlyJun.Size = New System.Drawing.Size(42, 20)
        Me.chkMonthlyJun.TabIndex = 21
        Me.chkMonthlyJun.Tag = "5"
        Me.chkMonthlyJun.Text = LocalizedResources.GetText527()
        Me.chkMonthlyJun.Values.Text = LocalizedResources.GetText527()
        '
        'chkMonthlyFeb
        '
        Me.chkMonthlyFeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyFeb.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyFeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyFeb.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyFeb.Location = New System.Drawing.Point(30, 187)
        Me.chkMonthlyFeb.Name = "chkMonthlyFeb"
        Me.chkMonthlyFeb.Size = New System.Drawing.Size(43, 20)
        Me.chkMonthlyFeb.TabIndex = 16
        Me.chkMonthlyFeb.Tag = "1"
        Me.chkMonthlyFeb.Text = LocalizedResources.GetText420()
        Me.chkMonthlyFeb.Values.Text = LocalizedResources.GetText420()
        '
        'chkMonthlyMay
        '
        Me.chkMonthlyMay.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyMay.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyMay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyMay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyMay.Location = New System.Drawing.Point(94, 188)
        Me.chkMonthlyMay.Name = "chkMonthlyMay"
        Me.chkMonthlyMay.Size = New System.Drawing.Size(47, 20)
        Me.chkMonthlyMay.TabIndex = 17
        Me.chkMonthlyMay.Tag = "4"
        Me.chkMonthlyMay.Text = LocalizedResources.GetText591()
        Me.chkMonthlyMay.Values.Text = LocalizedResources.GetText591()
        '
        'chkMonthlyMar
        '
        Me.chkMonthlyMar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyMar.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyMar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyMar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyMar.Location = New System.Drawing.Point(30, 213)
        Me.chkMonthlyMar.Name = "chkMonthlyMar"
        Me.chkMonthlyMar.Size = New System.Drawing.Size(45, 20)
        Me.chkMonthlyMar.TabIndex = 20
        Me.chkMonthlyMar.Tag = "2"
        Me.chkMonthlyMar.Text = LocalizedResources.GetText575()
        Me.chkMonthlyMar.Values.Text = LocalizedResources.GetText575()
        '
        'chkMonthlyApr
        '
        Me.chkMonthlyApr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonthlyApr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkMonthlyApr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonthlyApr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonthlyApr.Location = New System.Drawing.Point(95, 161)
        Me.chkMonthlyApr.Name = "chkMonthlyApr"
        Me.chkMonthlyApr.Size = New System.Drawing.Size(43, 20)
        Me.chkMonthlyApr.TabIndex = 13
        Me.chkMonthlyApr.Tag = "3"
        Me.chkMonthlyApr.Text = LocalizedResources.GetText052()
        Me.chkMonthlyApr.Values.Text = LocalizedResources.GetText052()
        '
        'grpDaily
        '
        Me.grpDaily.GroupBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.grpDaily.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.grpDaily.Location = New System.Drawing.Point(145, 12)
        Me.grpDaily.Name = "grpDaily"
        '
        'grpDaily.Panel
        '
        Me.grpDaily.Panel.Controls.Add(Me.btnDiDeleteAll)
        Me.grpDaily.Panel.Controls.Add(Me.nudDailyEveryNdays)
        Me.grpDaily.Panel.Controls.Add(Me.lblHoursH)
        Me.grpDaily.Panel.Controls.Add(Me.nudDailyEveryNhours)
        Me.grpDaily.Panel.Controls.Add(Me.dtpDailyStartDate)
        Me.grpDaily.Panel.Controls.Add(Me.nudDailyEveryNminutes)
        Me.grpDaily.Panel.Controls.Add(Me.dtpDailyStartTime)
        Me.grpDaily.Panel.Controls.Add(Me.KryptonLabel1)
        Me.grpDaily.Panel.Controls.Add(Me.lblDailyStartTime)
        Me.grpDaily.Panel.Controls.Add(Me.lblDailyStartDate)
        Me.grpDaily.Panel.Controls.Add(Me.optDailyMinute)
        Me.grpDaily.Panel.Controls.Add(Me.lblDays)
        Me.grpDaily.Panel.Controls.Add(Me.optDailyHour)
        Me.grpDaily.Panel.Controls.Add(Me.lblDailyMinutes)
        Me.grpDaily.Panel.Controls.Add(Me.optDailyDays)
        Me.grpDaily.Panel.Controls.Add(Me.optDailyDay)
        Me.grpDaily.Panel.Controls.Add(Me.optDailyWeek)
        Me.grpDaily.Size = New System.Drawing.Size(309, 252)
        Me.grpDaily.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.grpDaily.StateNormal.Border.Rounding = 7
        Me.grpDaily.TabIndex = 4
        '
        'btnDiDeleteAll
        '
        Me.btnDiDeleteAll.AutoSize = True
        Me.btnDiDeleteAll.Location = New System.Drawing.Point(181, 60)
        Me.btnDiDeleteAll.Name = "btnDiDeleteAll"
        Me.btnDiDeleteAll.Size = New System.Drawing.Size(94, 22)
        Me.btnDiDeleteAll.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiDeleteAll.TabIndex = 5
        Me.btnDiDeleteAll.Values.Text = LocalizedResources.GetText200()
        '
        'nudDailyEveryNdays
        '
        Me.nudDailyEveryNdays.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.nudDailyEveryNdays.Location = New System.Drawing.Point(115, 121)
        Me.nudDailyEveryNdays.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudDailyEveryNdays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDailyEveryNdays.Name = "nudDailyEveryNdays"
        Me.nudDailyEveryNdays.Size = New System.Drawing.Size(60, 22)
        Me.nudDailyEveryNdays.TabIndex = 10
        Me.nudDailyEveryNdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDailyEveryNdays.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblHoursH
        '
        Me.lblHoursH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHoursH.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblHoursH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHoursH.Location = New System.Drawing.Point(181, 122)
        Me.lblHoursH.Name = "lblHoursH"
        Me.lblHoursH.Size = New System.Drawing.Size(43, 20)
        Me.lblHoursH.TabIndex = 11
        Me.lblHoursH.Values.Text = LocalizedResources.GetText481()
        '
        'nudDailyEveryNhours
        '
        Me.nudDailyEveryNhours.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.nudDailyEveryNhours.Location = New System.Drawing.Point(115, 197)
        Me.nudDailyEveryNhours.Name = "nudDailyEveryNhours"
        Me.nudDailyEveryNhours.Size = New System.Drawing.Size(60, 22)
        Me.nudDailyEveryNhours.TabIndex = 15
        Me.nudDailyEveryNhours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDailyEveryNhours.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dtpDailyStartDate
        '
        Me.dtpDailyStartDate.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpDailyStartDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpDailyStartDate.Location = New System.Drawing.Point(75, 32)
        Me.dtpDailyStartDate.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpDailyStartDate.Name = "dtpDailyStartDate"
        Me.dtpDailyStartDate.Size = New System.Drawing.Size(200, 21)
        Me.dtpDailyStartDate.TabIndex = 1
        Me.dtpDailyStartDate.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'nudDailyEveryNminutes
        '
        Me.nudDailyEveryNminutes.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.nudDailyEveryNminutes.Location = New System.Drawing.Point(115, 92)
        Me.nudDailyEveryNminutes.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.nudDailyEveryNminutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDailyEveryNminutes.Name = "nudDailyEveryNminutes"
        Me.nudDailyEveryNminutes.Size = New System.Drawing.Size(60, 22)
        Me.nudDailyEveryNminutes.TabIndex = 6
        Me.nudDailyEveryNminutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDailyEveryNminutes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dtpDailyStartTime
        '
        Me.dtpDailyStartTime.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpDailyStartTime.CustomFormat = "hh:mm tt"
        Me.dtpDailyStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDailyStartTime.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpDailyStartTime.Location = New System.Drawing.Point(75, 61)
        Me.dtpDailyStartTime.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpDailyStartTime.Name = "dtpDailyStartTime"
        Me.dtpDailyStartTime.ShowUpDown = True
        Me.dtpDailyStartTime.Size = New System.Drawing.Size(100, 21)
        Me.dtpDailyStartTime.TabIndex = 3
        Me.dtpDailyStartTime.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(4, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(103, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = LocalizedResources.GetText691()
        '
        'lblDailyStartTime
        '
        Me.lblDailyStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDailyStartTime.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDailyStartTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDailyStartTime.Location = New System.Drawing.Point(4, 62)
        Me.lblDailyStartTime.Name = "lblDailyStartTime"
        Me.lblDailyStartTime.Size = New System.Drawing.Size(72, 20)
        Me.lblDailyStartTime.TabIndex = 4
        Me.lblDailyStartTime.Values.Text = LocalizedResources.GetText1062()
        '
        'lblDailyStartDate
        '
        Me.lblDailyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDailyStartDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDailyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDailyStartDate.Location = New System.Drawing.Point(5, 33)
        Me.lblDailyStartDate.Name = "lblDailyStartDate"
        Me.lblDailyStartDate.Size = New System.Drawing.Size(71, 20)
        Me.lblDailyStartDate.TabIndex = 2
        Me.lblDailyStartDate.Values.Text = LocalizedResources.GetText1059()
        '
        'optDailyMinute
        '
        Me.optDailyMinute.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDailyMinute.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optDailyMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDailyMinute.Location = New System.Drawing.Point(22, 95)
        Me.optDailyMinute.Name = "optDailyMinute"
        Me.optDailyMinute.Size = New System.Drawing.Size(51, 20)
        Me.optDailyMinute.TabIndex = 8
        Me.optDailyMinute.Values.Text = LocalizedResources.GetText384()
        '
        'lblDays
        '
        Me.lblDays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDays.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDays.Location = New System.Drawing.Point(181, 199)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(37, 20)
        Me.lblDays.TabIndex = 16
        Me.lblDays.Values.Text = LocalizedResources.GetText208()
        '
        'optDailyHour
        '
        Me.optDailyHour.Checked = True
        Me.optDailyHour.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDailyHour.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optDailyHour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDailyHour.Location = New System.Drawing.Point(22, 121)
        Me.optDailyHour.Name = "optDailyHour"
        Me.optDailyHour.Size = New System.Drawing.Size(95, 20)
        Me.optDailyHour.TabIndex = 9
        Me.optDailyHour.Values.Text = LocalizedResources.GetText386()
        '
        'lblDailyMinutes
        '
        Me.lblDailyMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDailyMinutes.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDailyMinutes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDailyMinutes.Location = New System.Drawing.Point(181, 93)
        Me.lblDailyMinutes.Name = "lblDailyMinutes"
        Me.lblDailyMinutes.Size = New System.Drawing.Size(54, 20)
        Me.lblDailyMinutes.TabIndex = 7
        Me.lblDailyMinutes.Values.Text = LocalizedResources.GetText596()
        '
        'optDailyDays
        '
        Me.optDailyDays.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDailyDays.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optDailyDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDailyDays.Location = New System.Drawing.Point(22, 199)
        Me.optDailyDays.Name = "optDailyDays"
        Me.optDailyDays.Size = New System.Drawing.Size(51, 20)
        Me.optDailyDays.TabIndex = 14
        Me.optDailyDays.Values.Text = LocalizedResources.GetText384()
        '
        'optDailyDay
        '
        Me.optDailyDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDailyDay.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optDailyDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDailyDay.Location = New System.Drawing.Point(22, 147)
        Me.optDailyDay.Name = "optDailyDay"
        Me.optDailyDay.Size = New System.Drawing.Size(76, 20)
        Me.optDailyDay.TabIndex = 12
        Me.optDailyDay.Values.Text = LocalizedResources.GetText385()
        '
        'optDailyWeek
        '
        Me.optDailyWeek.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDailyWeek.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optDailyWeek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDailyWeek.Location = New System.Drawing.Point(22, 173)
        Me.optDailyWeek.Name = "optDailyWeek"
        Me.optDailyWeek.Size = New System.Drawing.Size(83, 20)
        Me.optDailyWeek.TabIndex = 13
        Me.optDailyWeek.Values.Text = LocalizedResources.GetText1299()
        '
        'grpOneTime
        '
        Me.grpOneTime.GroupBackStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.grpOneTime.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.grpOneTime.Location = New System.Drawing.Point(-1000, 12)
        Me.grpOneTime.Name = "grpOneTime"
        '
        'grpOneTime.Panel
        '
        Me.grpOneTime.Panel.Controls.Add(Me.btnOneTimeDeleteAll)
        Me.grpOneTime.Panel.Controls.Add(Me.dtpOneTimeStartDate)
        Me.grpOneTime.Panel.Controls.Add(Me.dtpOneTimeStartTime)
        Me.grpOneTime.Panel.Controls.Add(Me.KryptonLabel2)
        Me.grpOneTime.Panel.Controls.Add(Me.lblOneTimeStartDate)
        Me.grpOneTime.Panel.Controls.Add(Me.lblOneTimeStartTime)
        Me.grpOneTime.Size = New System.Drawing.Size(309, 252)
        Me.grpOneTime.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.grpOneTime.StateNormal.Border.Rounding = 7
        Me.grpOneTime.TabIndex = 0
        '
        'btnOneTimeDeleteAll
        '
        Me.btnOneTimeDeleteAll.AutoSize = True
        Me.btnOneTimeDeleteAll.Location = New System.Drawing.Point(181, 60)
        Me.btnOneTimeDeleteAll.Name = "btnOneTimeDeleteAll"
        Me.btnOneTimeDeleteAll.Size = New System.Drawing.Size(94, 22)
        Me.btnOneTimeDeleteAll.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOneTimeDeleteAll.TabIndex = 5
        Me.btnOneTimeDeleteAll.Values.Text = LocalizedResources.GetText200()
        '
        'dtpOneTimeStartDate
        '
        Me.dtpOneTimeStartDate.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpOneTimeStartDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpOneTimeStartDate.Location = New System.Drawing.Point(75, 32)
        Me.dtpOneTimeStartDate.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpOneTimeStartDate.Name = "dtpOneTimeStartDate"
        Me.dtpOneTimeStartDate.Size = New System.Drawing.Size(200, 21)
        Me.dtpOneTimeStartDate.TabIndex = 1
        Me.dtpOneTimeStartDate.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'dtpOneTimeStartTime
        '
        Me.dtpOneTimeStartTime.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpOneTimeStartTime.CustomFormat = "hh:mm tt"
        Me.dtpOneTimeStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOneTimeStartTime.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpOneTimeStartTime.Location = New System.Drawing.Point(75, 61)
        Me.dtpOneTimeStartTime.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpOneTimeStartTime.Name = "dtpOneTimeStartTime"
        Me.dtpOneTimeStartTime.ShowUpDown = True
        Me.dtpOneTimeStartTime.Size = New System.Drawing.Size(100, 21)
        Me.dtpOneTimeStartTime.TabIndex = 3
        Me.dtpOneTimeStartTime.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(4, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(129, 20)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Values.Text = LocalizedResources.GetText693()
        '
        'lblOneTimeStartDate
        '
        Me.lblOneTimeStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOneTimeStartDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblOneTimeStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOneTimeStartDate.Location = New System.Drawing.Point(5, 33)
        Me.lblOneTimeStartDate.Name = "lblOneTimeStartDate"
        Me.lblOneTimeStartDate.Size = New System.Drawing.Size(71, 20)
        Me.lblOneTimeStartDate.TabIndex = 2
        Me.lblOneTimeStartDate.Values.Text = LocalizedResources.GetText1059()
        '
        'lblOneTimeStartTime
        '
        Me.lblOneTimeStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOneTimeStartTime.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblOneTimeStartTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOneTimeStartTime.Location = New System.Drawing.Point(4, 62)
        Me.lblOneTimeStartTime.Name = "lblOneTimeStartTime"
        Me.lblOneTimeStartTime.Size = New System.Drawing.Size(72, 20)
        Me.lblOneTimeStartTime.TabIndex = 4
        Me.lblOneTimeStartTime.Values.Text = LocalizedResources.GetText1062()
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Location = New System.Drawing.Point(266, 275)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Values.Text = LocalizedResources.GetText679()
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(362, 275)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 25)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Values.Text = LocalizedResources.GetText123()
        '
        'grpWeekly
        '
        Me.grpWeekly.GroupBackStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.grpWeekly.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.grpWeekly.Location = New System.Drawing.Point(-1000, 12)
        Me.grpWeekly.Name = "grpWeekly"
        '
        'grpWeekly.Panel
        '
        Me.grpWeekly.Panel.Controls.Add(Me.btnWeDeleteAll)
        Me.grpWeekly.Panel.Controls.Add(Me.dtpWeeklyStartDate)
        Me.grpWeekly.Panel.Controls.Add(Me.dtpWeeklyStartTime)
        Me.grpWeekly.Panel.Controls.Add(Me.nudWeeklyEveryNWeeks)
        Me.grpWeekly.Panel.Controls.Add(Me.lblWeeklyStartTime)
        Me.grpWeekly.Panel.Controls.Add(Me.KryptonLabel3)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklyThursday)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklySunday)
        Me.grpWeekly.Panel.Controls.Add(Me.lblWeeklyStartEvery)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklySaturday)
        Me.grpWeekly.Panel.Controls.Add(Me.lblWeeklyStartDate)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklyFriday)
        Me.grpWeekly.Panel.Controls.Add(Me.lblWeek)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklyMonday)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklyWednesday)
        Me.grpWeekly.Panel.Controls.Add(Me.chkWeeklyTuesday)
        Me.grpWeekly.Size = New System.Drawing.Size(309, 252)
        Me.grpWeekly.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.grpWeekly.StateNormal.Border.Rounding = 7
        Me.grpWeekly.TabIndex = 2
        '
        'btnWeDeleteAll
        '
        Me.btnWeDeleteAll.AutoSize = True
        Me.btnWeDeleteAll.Location = New System.Drawing.Point(181, 60)
        Me.btnWeDeleteAll.Name = "btnWeDeleteAll"
        Me.btnWeDeleteAll.Size = New System.Drawing.Size(94, 22)
        Me.btnWeDeleteAll.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeDeleteAll.TabIndex = 5
        Me.btnWeDeleteAll.Values.Text = LocalizedResources.GetText200()
        '
        'dtpWeeklyStartDate
        '
        Me.dtpWeeklyStartDate.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpWeeklyStartDate.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpWeeklyStartDate.Location = New System.Drawing.Point(75, 32)
        Me.dtpWeeklyStartDate.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpWeeklyStartDate.Name = "dtpWeeklyStartDate"
        Me.dtpWeeklyStartDate.Size = New System.Drawing.Size(200, 21)
        Me.dtpWeeklyStartDate.TabIndex = 1
        Me.dtpWeeklyStartDate.ValueNullable = New Date(2008, 1, 9, 0, 0, 0, 0)
        '
        'dtpWeeklyStartTime
        '
        Me.dtpWeeklyStartTime.CalendarTodayDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtpWeeklyStartTime.CustomFormat = "hh:mm tt"
        Me.dtpWeeklyStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWeeklyStartTime.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.dtpWeeklyStartTime.Location = New System.Drawing.Point(75, 61)
        Me.dtpWeeklyStartTime.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.dtpWeeklyStartTime.Name = "dtpWeeklyStartTime"
        Me.dtpWeeklyStartTime.ShowUpDown = True
        Me.dtpWeeklyStartTime.Size = New System.Drawing.Size(100, 21)
        Me.dtpWeeklyStartTime.TabIndex = 3
        Me.dtpWeeklyStartTime.ValueNullable = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'nudWeeklyEveryNWeeks
        '
        Me.nudWeeklyEveryNWeeks.Location = New System.Drawing.Point(75, 91)
        Me.nudWeeklyEveryNWeeks.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.nudWeeklyEveryNWeeks.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudWeeklyEveryNWeeks.Name = "nudWeeklyEveryNWeeks"
        Me.nudWeeklyEveryNWeeks.Size = New System.Drawing.Size(66, 22)
        Me.nudWeeklyEveryNWeeks.TabIndex = 6
        Me.nudWeeklyEveryNWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWeeklyEveryNWeeks.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblWeeklyStartTime
        '
        Me.lblWeeklyStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWeeklyStartTime.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblWeeklyStartTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeeklyStartTime.Location = New System.Drawing.Point(4, 62)
        Me.lblWeeklyStartTime.Name = "lblWeeklyStartTime"
        Me.lblWeeklyStartTime.Size = New System.Drawing.Size(72, 20)
        Me.lblWeeklyStartTime.TabIndex = 4
        Me.lblWeeklyStartTime.Values.Text = LocalizedResources.GetText1062()
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(4, 5)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel3.TabIndex = 0
        Me.KryptonLabel3.Values.Text = LocalizedResources.GetText694()
        '
        'chkWeeklyThursday
        '
        Me.chkWeeklyThursday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklyThursday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklyThursday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklyThursday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklyThursday.Location = New System.Drawing.Point(119, 127)
        Me.chkWeeklyThursday.Name = "chkWeeklyThursday"
        Me.chkWeeklyThursday.Size = New System.Drawing.Size(73, 20)
        Me.chkWeeklyThursday.TabIndex = 10
        Me.chkWeeklyThursday.Tag = "4"
        Me.chkWeeklyThursday.Text = LocalizedResources.GetText1146()
        Me.chkWeeklyThursday.Values.Text = LocalizedResources.GetText1146()
        '
        'chkWeeklySunday
        '
        Me.chkWeeklySunday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklySunday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklySunday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklySunday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklySunday.Location = New System.Drawing.Point(201, 127)
        Me.chkWeeklySunday.Name = "chkWeeklySunday"
        Me.chkWeeklySunday.Size = New System.Drawing.Size(64, 20)
        Me.chkWeeklySunday.TabIndex = 11
        Me.chkWeeklySunday.Tag = "0"
        Me.chkWeeklySunday.Text = LocalizedResources.GetText1075()
        Me.chkWeeklySunday.Values.Text = LocalizedResources.GetText1075()
        '
        'lblWeeklyStartEvery
        '
        Me.lblWeeklyStartEvery.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWeeklyStartEvery.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblWeeklyStartEvery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeeklyStartEvery.Location = New System.Drawing.Point(27, 94)
        Me.lblWeeklyStartEvery.Name = "lblWeeklyStartEvery"
        Me.lblWeeklyStartEvery.Size = New System.Drawing.Size(42, 20)
        Me.lblWeeklyStartEvery.TabIndex = 7
        Me.lblWeeklyStartEvery.Values.Text = "&Every"
        '
        'chkWeeklySaturday
        '
        Me.chkWeeklySaturday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklySaturday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklySaturday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklySaturday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklySaturday.Location = New System.Drawing.Point(119, 184)
        Me.chkWeeklySaturday.Name = "chkWeeklySaturday"
        Me.chkWeeklySaturday.Size = New System.Drawing.Size(71, 20)
        Me.chkWeeklySaturday.TabIndex = 15
        Me.chkWeeklySaturday.Tag = "6"
        Me.chkWeeklySaturday.Text = LocalizedResources.GetText883()
        Me.chkWeeklySaturday.Values.Text = LocalizedResources.GetText883()
        '
        'lblWeeklyStartDate
        '
        Me.lblWeeklyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWeeklyStartDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblWeeklyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeeklyStartDate.Location = New System.Drawing.Point(5, 33)
        Me.lblWeeklyStartDate.Name = "lblWeeklyStartDate"
        Me.lblWeeklyStartDate.Size = New System.Drawing.Size(71, 20)
        Me.lblWeeklyStartDate.TabIndex = 2
        Me.lblWeeklyStartDate.Values.Text = LocalizedResources.GetText1059()
        '
        'chkWeeklyFriday
        '
        Me.chkWeeklyFriday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklyFriday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklyFriday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklyFriday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklyFriday.Location = New System.Drawing.Point(119, 155)
        Me.chkWeeklyFriday.Name = "chkWeeklyFriday"
        Me.chkWeeklyFriday.Size = New System.Drawing.Size(56, 20)
        Me.chkWeeklyFriday.TabIndex = 13
        Me.chkWeeklyFriday.Tag = "5"
        Me.chkWeeklyFriday.Text = LocalizedResources.GetText453()
        Me.chkWeeklyFriday.Values.Text = LocalizedResources.GetText453()
        '
        'lblWeek
        '
        Me.lblWeek.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWeek.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblWeek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeek.Location = New System.Drawing.Point(147, 94)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(46, 20)
        Me.lblWeek.TabIndex = 8
        Me.lblWeek.Values.Text = LocalizedResources.GetText1301()
        '
        'chkWeeklyMonday
        '
        Me.chkWeeklyMonday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklyMonday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklyMonday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklyMonday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklyMonday.Location = New System.Drawing.Point(31, 127)
        Me.chkWeeklyMonday.Name = "chkWeeklyMonday"
        Me.chkWeeklyMonday.Size = New System.Drawing.Size(68, 20)
        Me.chkWeeklyMonday.TabIndex = 9
        Me.chkWeeklyMonday.Tag = "1"
        Me.chkWeeklyMonday.Text = LocalizedResources.GetText600()
        Me.chkWeeklyMonday.Values.Text = LocalizedResources.GetText600()
        '
        'chkWeeklyWednesday
        '
        Me.chkWeeklyWednesday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklyWednesday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklyWednesday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklyWednesday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklyWednesday.Location = New System.Drawing.Point(31, 181)
        Me.chkWeeklyWednesday.Name = "chkWeeklyWednesday"
        Me.chkWeeklyWednesday.Size = New System.Drawing.Size(87, 20)
        Me.chkWeeklyWednesday.TabIndex = 14
        Me.chkWeeklyWednesday.Tag = "3"
        Me.chkWeeklyWednesday.Text = LocalizedResources.GetText1298()
        Me.chkWeeklyWednesday.Values.Text = LocalizedResources.GetText1298()
        '
        'chkWeeklyTuesday
        '
        Me.chkWeeklyTuesday.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeeklyTuesday.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkWeeklyTuesday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeeklyTuesday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWeeklyTuesday.Location = New System.Drawing.Point(31, 155)
        Me.chkWeeklyTuesday.Name = "chkWeeklyTuesday"
        Me.chkWeeklyTuesday.Size = New System.Drawing.Size(68, 20)
        Me.chkWeeklyTuesday.TabIndex = 12
        Me.chkWeeklyTuesday.Tag = "2"
        Me.chkWeeklyTuesday.Text = LocalizedResources.GetText1177()
        Me.chkWeeklyTuesday.Values.Text = LocalizedResources.GetText1177()
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.GroupBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroupBox1.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optIntervalScheduleDaily)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optIntervalScheduleOneTime)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optIntervalScheduleWeekly)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optIntervalScheduleMonthly)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(125, 252)
        Me.KryptonGroupBox1.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroupBox1.StateNormal.Border.Rounding = 7
        Me.KryptonGroupBox1.TabIndex = 3
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(7, 5)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(108, 20)
        Me.KryptonLabel5.TabIndex = 0
        Me.KryptonLabel5.Values.Text = LocalizedResources.GetText956()
        '
        'optIntervalScheduleDaily
        '
        Me.optIntervalScheduleDaily.Checked = True
        Me.optIntervalScheduleDaily.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIntervalScheduleDaily.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optIntervalScheduleDaily.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIntervalScheduleDaily.Location = New System.Drawing.Point(11, 32)
        Me.optIntervalScheduleDaily.Name = "optIntervalScheduleDaily"
        Me.optIntervalScheduleDaily.Size = New System.Drawing.Size(49, 20)
        Me.optIntervalScheduleDaily.TabIndex = 1
        Me.optIntervalScheduleDaily.Values.Text = LocalizedResources.GetText206()
        '
        'optIntervalScheduleOneTime
        '
        Me.optIntervalScheduleOneTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIntervalScheduleOneTime.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optIntervalScheduleOneTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIntervalScheduleOneTime.Location = New System.Drawing.Point(11, 167)
        Me.optIntervalScheduleOneTime.Name = "optIntervalScheduleOneTime"
        Me.optIntervalScheduleOneTime.Size = New System.Drawing.Size(75, 20)
        Me.optIntervalScheduleOneTime.TabIndex = 4
        Me.optIntervalScheduleOneTime.Values.Text = LocalizedResources.GetText684()
        '
        'optIntervalScheduleWeekly
        '
        Me.optIntervalScheduleWeekly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIntervalScheduleWeekly.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optIntervalScheduleWeekly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIntervalScheduleWeekly.Location = New System.Drawing.Point(11, 77)
        Me.optIntervalScheduleWeekly.Name = "optIntervalScheduleWeekly"
        Me.optIntervalScheduleWeekly.Size = New System.Drawing.Size(62, 20)
        Me.optIntervalScheduleWeekly.TabIndex = 2
        Me.optIntervalScheduleWeekly.Values.Text = LocalizedResources.GetText1300()
        '
        'optIntervalScheduleMonthly
        '
        Me.optIntervalScheduleMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIntervalScheduleMonthly.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.optIntervalScheduleMonthly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIntervalScheduleMonthly.Location = New System.Drawing.Point(11, 122)
        Me.optIntervalScheduleMonthly.Name = "optIntervalScheduleMonthly"
        Me.optIntervalScheduleMonthly.Size = New System.Drawing.Size(68, 20)
        Me.optIntervalScheduleMonthly.TabIndex = 3
        Me.optIntervalScheduleMonthly.Values.Text = LocalizedResources.GetText601()
        '
        'SuperToolTip1
        '
        Me.SuperToolTip1.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.System
        '
        'frmSetSchedule
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoSize = True
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(466, 311)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetSchedule"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set schedule ..."
        Me.TextExtra = LocalizedResources.GetText957()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.grpMonthly.Panel.ResumeLayout(False)
        Me.grpMonthly.Panel.PerformLayout()
        CType(Me.grpMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonthly.ResumeLayout(False)
        CType(Me.cmbMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMonthlyDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDaily.Panel.ResumeLayout(False)
        Me.grpDaily.Panel.PerformLayout()
        CType(Me.grpDaily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDaily.ResumeLayout(False)
        Me.grpOneTime.Panel.ResumeLayout(False)
        Me.grpOneTime.Panel.PerformLayout()
        CType(Me.grpOneTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOneTime.ResumeLayout(False)
        Me.grpWeekly.Panel.ResumeLayout(False)
        Me.grpWeekly.Panel.PerformLayout()
        CType(Me.grpWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeekly.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As KryptonPanel
    Friend WithEvents btnAdd As KryptonButton
    Friend WithEvents grpMonthly As KryptonGroup
    Friend WithEvents btnMoDeleteAllDay As KryptonButton
    Friend WithEvents dtpMonthlyStartDate As KryptonDateTimePicker
    Friend WithEvents dtpMonthlyStartTime As KryptonDateTimePicker
    Friend WithEvents nudMonthlyEveryNdays As KryptonNumericUpDown
    Friend WithEvents KryptonLabel6 As KryptonLabel
    Friend WithEvents grpDaily As KryptonGroup
    Friend WithEvents btnDiDeleteAll As KryptonButton
    Friend WithEvents nudDailyEveryNdays As KryptonNumericUpDown
    Friend WithEvents nudDailyEveryNhours As KryptonNumericUpDown
    Friend WithEvents dtpDailyStartDate As KryptonDateTimePicker
    Friend WithEvents nudDailyEveryNminutes As KryptonNumericUpDown
    Friend WithEvents dtpDailyStartTime As KryptonDateTimePicker
    Friend WithEvents KryptonLabel1 As KryptonLabel
    Friend WithEvents grpOneTime As KryptonGroup
    Friend WithEvents btnOneTimeDeleteAll As KryptonButton
    Friend WithEvents dtpOneTimeStartDate As KryptonDateTimePicker
    Friend WithEvents dtpOneTimeStartTime As KryptonDateTimePicker
    Friend WithEvents KryptonLabel2 As KryptonLabel
    Friend WithEvents btnCancel As KryptonButton
    Friend WithEvents btnOK As KryptonButton
    Friend WithEvents grpWeekly As KryptonGroup
    Friend WithEvents btnWeDeleteAll As KryptonButton
    Friend WithEvents dtpWeeklyStartDate As KryptonDateTimePicker
    Friend WithEvents dtpWeeklyStartTime As KryptonDateTimePicker
    Friend WithEvents nudWeeklyEveryNWeeks As KryptonNumericUpDown
    Friend WithEvents KryptonLabel3 As KryptonLabel
    Friend WithEvents KryptonGroupBox1 As KryptonGroup
    Friend WithEvents KryptonLabel5 As KryptonLabel
    Friend WithEvents SuperToolTip1 As SuperToolTip

End Class
End Namespace
