Namespace Community
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommunityCreateUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommunityCreateUser))
        Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.txtUserEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUserEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ctlLoadingCircle = New SolroRa.Controls.LoadingCircle
        Me.lblPleaseWait = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUserPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNewUserName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUserPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUserName = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCreate = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.pnlHeader = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.sttMain = New SolroRa.ControlsV.SuperToolTip
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.txtUserEmail)
        Me.pnlMain.Controls.Add(Me.lblUserEmail)
        Me.pnlMain.Controls.Add(Me.ctlLoadingCircle)
        Me.pnlMain.Controls.Add(Me.lblPleaseWait)
        Me.pnlMain.Controls.Add(Me.txtUserPassword)
        Me.pnlMain.Controls.Add(Me.txtNewUserName)
        Me.pnlMain.Controls.Add(Me.lblUserPassword)
        Me.pnlMain.Controls.Add(Me.lblUserName)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnCreate)
        Me.pnlMain.Controls.Add(Me.pnlHeader)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.pnlMain.Size = New System.Drawing.Size(395, 210)
        Me.pnlMain.TabIndex = 0
        '
        'txtUserEmail
        '
        Me.txtUserEmail.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.txtUserEmail.Location = New System.Drawing.Point(124, 62)
        Me.txtUserEmail.MaxLength = 100
        Me.txtUserEmail.Name = "txtUserEmail"
        Me.txtUserEmail.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtUserEmail.Size = New System.Drawing.Size(256, 20)
        Me.txtUserEmail.TabIndex = 2
        '
        'lblUserEmail
        '
        Me.lblUserEmail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblUserEmail.Location = New System.Drawing.Point(43, 62)
        Me.lblUserEmail.Name = "lblUserEmail"
        Me.lblUserEmail.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblUserEmail.Size = New System.Drawing.Size(74, 20)
        Me.lblUserEmail.TabIndex = 1
        Me.lblUserEmail.Text = LocalizedResources.GetText1226()
        Me.lblUserEmail.Values.ExtraText = ""
        Me.lblUserEmail.Values.Image = Nothing
        Me.lblUserEmail.Values.Text = LocalizedResources.GetText1226()
        '
        'ctlLoadingCircle
        '
        Me.ctlLoadingCircle.BackColor = System.Drawing.Color.Transparent
        Me.ctlLoadingCircle.Color = System.Drawing.Color.RoyalBlue
        Me.ctlLoadingCircle.ForeColor = System.Drawing.Color.Transparent
        Me.ctlLoadingCircle.InnerCircleRadius = 5
        Me.ctlLoadingCircle.Location = New System.Drawing.Point(74, 140)
        Me.ctlLoadingCircle.Name = "ctlLoadingCircle"
        Me.ctlLoadingCircle.NumberSpoke = 12
        Me.ctlLoadingCircle.OuterCircleRadius = 11
        Me.ctlLoadingCircle.RotationSpeed = 100
        Me.ctlLoadingCircle.Size = New System.Drawing.Size(41, 27)
        Me.ctlLoadingCircle.SpokeThickness = 2
        Me.ctlLoadingCircle.StylePreset = SolroRa.Controls.LoadingCircle.StylePresets.MacOSX
        Me.ctlLoadingCircle.TabIndex = 7
        Me.ctlLoadingCircle.Visible = False
        '
        'lblPleaseWait
        '
        Me.lblPleaseWait.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblPleaseWait.Location = New System.Drawing.Point(119, 142)
        Me.lblPleaseWait.Name = "lblPleaseWait"
        Me.lblPleaseWait.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblPleaseWait.Size = New System.Drawing.Size(186, 20)
        Me.lblPleaseWait.TabIndex = 8
        Me.lblPleaseWait.Text = LocalizedResources.GetText783()
        Me.lblPleaseWait.Values.ExtraText = ""
        Me.lblPleaseWait.Values.Image = Nothing
        Me.lblPleaseWait.Values.Text = LocalizedResources.GetText783()
        Me.lblPleaseWait.Visible = False
        '
        'txtUserPassword
        '
        Me.txtUserPassword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.txtUserPassword.Location = New System.Drawing.Point(123, 114)
        Me.txtUserPassword.MaxLength = 25
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtUserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtUserPassword.Size = New System.Drawing.Size(126, 20)
        Me.txtUserPassword.TabIndex = 6
        Me.txtUserPassword.UseSystemPasswordChar = True
        '
        'txtNewUserName
        '
        Me.txtNewUserName.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.txtNewUserName.Location = New System.Drawing.Point(123, 88)
        Me.txtNewUserName.MaxLength = 100
        Me.txtNewUserName.Name = "txtNewUserName"
        Me.txtNewUserName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtNewUserName.Size = New System.Drawing.Size(256, 20)
        Me.txtNewUserName.TabIndex = 4
        '
        'lblUserPassword
        '
        Me.lblUserPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblUserPassword.Location = New System.Drawing.Point(49, 114)
        Me.lblUserPassword.Name = "lblUserPassword"
        Me.lblUserPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblUserPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblUserPassword.TabIndex = 5
        Me.lblUserPassword.Text = LocalizedResources.GetText716() & "*"
        Me.lblUserPassword.Values.ExtraText = ""
        Me.lblUserPassword.Values.Image = Nothing
        Me.lblUserPassword.Values.Text = LocalizedResources.GetText716() & "*"
        '
        'lblUserName
        '
        Me.lblUserName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblUserName.Location = New System.Drawing.Point(46, 88)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblUserName.Size = New System.Drawing.Size(77, 20)
        Me.lblUserName.TabIndex = 3
        Me.lblUserName.Text = LocalizedResources.GetText1227() & "*"
        Me.lblUserName.Values.ExtraText = ""
        Me.lblUserName.Values.Image = Nothing
        Me.lblUserName.Values.Text = LocalizedResources.GetText1227() & "*"
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(317, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnCancel.Size = New System.Drawing.Size(62, 24)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = LocalizedResources.GetText158()
        Me.btnCancel.Values.ExtraText = ""
        Me.btnCancel.Values.Image = Nothing
        Me.btnCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnCancel.Values.Text = LocalizedResources.GetText158()
        '
        'btnCreate
        '
        Me.btnCreate.AutoSize = True
        Me.btnCreate.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.btnCreate.CausesValidation = False
        Me.btnCreate.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.Location = New System.Drawing.Point(246, 172)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.btnCreate.Size = New System.Drawing.Size(65, 24)
        Me.btnCreate.TabIndex = 9
        Me.btnCreate.Text = LocalizedResources.GetText192()
        Me.btnCreate.Values.ExtraText = ""
        Me.btnCreate.Values.Image = Nothing
        Me.btnCreate.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnCreate.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnCreate.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnCreate.Values.Text = LocalizedResources.GetText192()
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblInfo)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.pnlHeader.Size = New System.Drawing.Size(395, 44)
        Me.pnlHeader.TabIndex = 0
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblInfo.Size = New System.Drawing.Size(395, 36)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = LocalizedResources.GetText759() & "<a href=""http://www.software-store.example/store"">here</a>"
        Me.lblInfo.Values.ExtraText = ""
        Me.lblInfo.Values.Image = Nothing
        Me.lblInfo.Values.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.lblInfo.Values.Text = LocalizedResources.GetText759() & "<a href=""http://www.software-store.example/store"">here</a>"
        '
        'sttMain
        '
        Me.sttMain.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.System
        '
        'frmCommunityCreateUser
        '
        Me.AcceptButton = Me.btnCreate
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(395, 210)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommunityCreateUser"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = LocalizedResources.GetText198()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pnlHeader As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCreate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents sttMain As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents txtUserPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNewUserName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUserPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUserName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPleaseWait As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ctlLoadingCircle As SolroRa.Controls.LoadingCircle
    Friend WithEvents lblUserEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUserEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
End Namespace
