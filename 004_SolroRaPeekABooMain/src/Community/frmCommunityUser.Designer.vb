Namespace Community
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommunityUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommunityUser))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.LogoutButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UserEmailBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.UserEmailLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LoadingIndicator = New SolroRa.Controls.LoadingCircle
        Me.PleaseWaitLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ForgotPasswordButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UserPasswordBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.NewUserNameBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.UserPasswordLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UserNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LogonButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.HeaderPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.InfoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ToolTip = New SolroRa.ControlsV.SuperToolTip
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.MainPanel.Controls.Add(Me.LogoutButton)
        Me.MainPanel.Controls.Add(Me.UserEmailBox)
        Me.MainPanel.Controls.Add(Me.UserEmailLabel)
        Me.MainPanel.Controls.Add(Me.LoadingIndicator)
        Me.MainPanel.Controls.Add(Me.PleaseWaitLabel)
        Me.MainPanel.Controls.Add(Me.ForgotPasswordButton)
        Me.MainPanel.Controls.Add(Me.UserPasswordBox)
        Me.MainPanel.Controls.Add(Me.NewUserNameBox)
        Me.MainPanel.Controls.Add(Me.UserPasswordLabel)
        Me.MainPanel.Controls.Add(Me.UserNameLabel)
        Me.MainPanel.Controls.Add(Me.CancelButton)
        Me.MainPanel.Controls.Add(Me.LogonButton)
        Me.MainPanel.Controls.Add(Me.HeaderPanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(395, 210)
        Me.MainPanel.TabIndex = 0
        '
        'btnLogout
        '
        Me.LogoutButton.AutoSize = True
        Me.LogoutButton.CausesValidation = False
        Me.LogoutButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoutButton.Location = New System.Drawing.Point(137, 172)
        Me.LogoutButton.Name = "btnLogout"
        Me.LogoutButton.Size = New System.Drawing.Size(65, 24)
        Me.LogoutButton.TabIndex = 10
        Me.LogoutButton.Values.Text = LocalizedResources.GetText566()
        '
        'txtUserEmail
        '
        Me.UserEmailBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.UserEmailBox.Location = New System.Drawing.Point(124, 62)
        Me.UserEmailBox.MaxLength = 100
        Me.UserEmailBox.Name = "txtUserEmail"
        Me.UserEmailBox.Size = New System.Drawing.Size(256, 20)
        Me.UserEmailBox.TabIndex = 2
        '
        'lblUserEmail
        '
        Me.UserEmailLabel.Location = New System.Drawing.Point(43, 62)
        Me.UserEmailLabel.Name = "lblUserEmail"
        Me.UserEmailLabel.Size = New System.Drawing.Size(74, 20)
        Me.UserEmailLabel.TabIndex = 1
        Me.UserEmailLabel.Values.Text = LocalizedResources.GetText1226()
        '
        'ctlLoadingCircle
        '
        Me.LoadingIndicator.BackColor = System.Drawing.Color.Transparent
        Me.LoadingIndicator.Color = System.Drawing.Color.RoyalBlue
        Me.LoadingIndicator.ForeColor = System.Drawing.Color.Transparent
        Me.LoadingIndicator.InnerCircleRadius = 5
        Me.LoadingIndicator.Location = New System.Drawing.Point(74, 140)
        Me.LoadingIndicator.Name = "ctlLoadingCircle"
        Me.LoadingIndicator.NumberSpoke = 12
        Me.LoadingIndicator.OuterCircleRadius = 11
        Me.LoadingIndicator.RotationSpeed = 100
        Me.LoadingIndicator.Size = New System.Drawing.Size(41, 27)
        Me.LoadingIndicator.SpokeThickness = 2
        Me.LoadingIndicator.StylePreset = SolroRa.Controls.LoadingCircle.StylePresets.MacOSX
        Me.LoadingIndicator.TabIndex = 7
        Me.LoadingIndicator.Visible = False
        '
        'lblPleaseWait
        '
        Me.PleaseWaitLabel.Location = New System.Drawing.Point(119, 142)
        Me.PleaseWaitLabel.Name = "lblPleaseWait"
        Me.PleaseWaitLabel.Size = New System.Drawing.Size(186, 20)
        Me.PleaseWaitLabel.TabIndex = 8
        Me.PleaseWaitLabel.Values.Text = LocalizedResources.GetText783()
        Me.PleaseWaitLabel.Visible = False
        '
        'btnForgotPassword
        '
        Me.ForgotPasswordButton.AutoSize = True
        Me.ForgotPasswordButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForgotPasswordButton.Location = New System.Drawing.Point(12, 172)
        Me.ForgotPasswordButton.Name = "btnForgotPassword"
        Me.ForgotPasswordButton.Size = New System.Drawing.Size(121, 24)
        Me.ForgotPasswordButton.TabIndex = 9
        Me.ForgotPasswordButton.Values.Text = LocalizedResources.GetText448()
        '
        'txtUserPassword
        '
        Me.UserPasswordBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.UserPasswordBox.Location = New System.Drawing.Point(123, 114)
        Me.UserPasswordBox.MaxLength = 25
        Me.UserPasswordBox.Name = "txtUserPassword"
        Me.UserPasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.UserPasswordBox.Size = New System.Drawing.Size(126, 20)
        Me.UserPasswordBox.TabIndex = 6
        Me.UserPasswordBox.UseSystemPasswordChar = True
        '
        'txtNewUserName
        '
        Me.NewUserNameBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NewUserNameBox.Location = New System.Drawing.Point(123, 88)
        Me.NewUserNameBox.MaxLength = 100
        Me.NewUserNameBox.Name = "txtNewUserName"
        Me.NewUserNameBox.Size = New System.Drawing.Size(256, 20)
        Me.NewUserNameBox.TabIndex = 4
        '
        'lblUserPassword
        '
        Me.UserPasswordLabel.Location = New System.Drawing.Point(49, 114)
        Me.UserPasswordLabel.Name = "lblUserPassword"
        Me.UserPasswordLabel.Size = New System.Drawing.Size(68, 20)
        Me.UserPasswordLabel.TabIndex = 5
        Me.UserPasswordLabel.Values.Text = "Password"
        '
        'lblUserName
        '
        Me.UserNameLabel.Location = New System.Drawing.Point(46, 88)
        Me.UserNameLabel.Name = "lblUserName"
        Me.UserNameLabel.Size = New System.Drawing.Size(77, 20)
        Me.UserNameLabel.TabIndex = 3
        Me.UserNameLabel.Values.Text = "Username"
        '
        'btnCancel
        '
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(317, 172)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(62, 24)
        Me.CancelButton.TabIndex = 12
        Me.CancelButton.Values.Text = "Cancel"
        '
        'btnLogon
        '
        Me.LogonButton.AutoSize = True
        Me.LogonButton.CausesValidation = False
        Me.LogonButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogonButton.Location = New System.Drawing.Point(246, 172)
        Me.LogonButton.Name = "btnLogon"
        Me.LogonButton.Size = New System.Drawing.Size(65, 24)
        Me.LogonButton.TabIndex = 11
        Me.LogonButton.Values.Text = "Logon"
        '
        'pnlHeader
        '
        Me.HeaderPanel.Controls.Add(Me.InfoLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "pnlHeader"
        Me.HeaderPanel.Size = New System.Drawing.Size(395, 44)
        Me.HeaderPanel.TabIndex = 0
        '
        'lblInfo
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.InfoLabel.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel.Name = "lblInfo"
        Me.InfoLabel.Size = New System.Drawing.Size(395, 36)
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Values.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.InfoLabel.Values.Text = "Community User Logon"
        '
        'sttMain
        '
        Me.ToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Black
        '
        'frmCommunityUser
        '
        Me.AcceptButton = Me.LogonButton
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(395, 210)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommunityUser"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Community User Logon"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents HeaderPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LogonButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents UserPasswordBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents NewUserNameBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UserPasswordLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ForgotPasswordButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PleaseWaitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoadingIndicator As SolroRa.Controls.LoadingCircle
    Friend WithEvents UserEmailLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UserEmailBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LogoutButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
