Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterCode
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegisterCode))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.EmailTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.EmailLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RegCodeTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CodeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CancelBtn = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.HeaderPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.InfoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ToolTip = New SolroRa.ControlsV.SuperToolTip()
        Me.components.Add(Me.ToolTip)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.EmailTextBox)
        Me.MainPanel.Controls.Add(Me.EmailLabel)
        Me.MainPanel.Controls.Add(Me.RegCodeTextBox)
        Me.MainPanel.Controls.Add(Me.CodeLabel)
        Me.MainPanel.Controls.Add(Me.CancelBtn)
        Me.MainPanel.Controls.Add(Me.OkButton)
        Me.MainPanel.Controls.Add(Me.HeaderPanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(363, 227)
        Me.MainPanel.TabIndex = 0
        '
        'EmailTextBox
        '
        Me.EmailTextBox.AlwaysActive = False
        Me.EmailTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.EmailTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.EmailTextBox.Location = New System.Drawing.Point(125, 62)
        Me.EmailTextBox.MaxLength = 120
        Me.EmailTextBox.Name = "txtEmail"
        Me.EmailTextBox.Size = New System.Drawing.Size(226, 22)
        Me.EmailTextBox.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.EmailTextBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.EmailTextBox.StateCommon.Border.Rounding = 2
        Me.EmailTextBox.TabIndex = 1
        '
        'EmailLabel
        '
        Me.EmailLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.EmailLabel.Location = New System.Drawing.Point(19, 64)
        Me.EmailLabel.Name = "lblEmail"
        Me.EmailLabel.Size = New System.Drawing.Size(107, 20)
        Me.EmailLabel.TabIndex = 2
        Me.EmailLabel.Values.Text = LocalizedResources.GetText839()
        '
        'RegCodeTextBox
        '
        Me.RegCodeTextBox.AlwaysActive = False
        Me.RegCodeTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.RegCodeTextBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.RegCodeTextBox.Location = New System.Drawing.Point(125, 90)
        Me.RegCodeTextBox.MaxLength = 120
        Me.RegCodeTextBox.Multiline = True
        Me.RegCodeTextBox.Name = "txtRegCode"
        Me.RegCodeTextBox.Size = New System.Drawing.Size(226, 95)
        Me.RegCodeTextBox.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.RegCodeTextBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.RegCodeTextBox.StateCommon.Border.Rounding = 2
        Me.RegCodeTextBox.TabIndex = 4
        '
        'CodeLabel
        '
        Me.CodeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CodeLabel.Location = New System.Drawing.Point(12, 90)
        Me.CodeLabel.Name = "lblCode"
        Me.CodeLabel.Size = New System.Drawing.Size(114, 20)
        Me.CodeLabel.TabIndex = 3
        Me.CodeLabel.Values.Text = LocalizedResources.GetText843()
        '
        'CancelBtn
        '
        Me.CancelBtn.AutoSize = True
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBtn.Location = New System.Drawing.Point(289, 191)
        Me.CancelBtn.Name = "btnCancel"
        Me.CancelBtn.Size = New System.Drawing.Size(62, 24)
        Me.CancelBtn.TabIndex = 6
        Me.CancelBtn.Values.Text = LocalizedResources.GetText123()
        '
        'OkButton
        '
        Me.OkButton.AutoSize = True
        Me.OkButton.CausesValidation = False
        Me.OkButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(218, 191)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(65, 24)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Values.Text = LocalizedResources.GetText679()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.InfoLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "pnlHeader"
        Me.HeaderPanel.Size = New System.Drawing.Size(363, 60)
        Me.HeaderPanel.TabIndex = 0
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = False
        Me.InfoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.InfoLabel.Location = New System.Drawing.Point(18, 4)
        Me.InfoLabel.Name = "lblInfo"
        Me.InfoLabel.Size = New System.Drawing.Size(340, 52)
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Values.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.InfoLabel.Values.Text = "To activate the full version of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Peek-A-Boo, enter the Email Address (the email" & _
            " address you sent us for validation) and the registration code."
        '
        'ToolTip
        '
        Me.ToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.FollowSystem
        '
        'frmRegisterCode
        '
        Me.AcceptButton = Me.OkButton
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(363, 227)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterCode"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peek-A-Boo Registration"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents HeaderPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RegCodeTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CodeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CancelBtn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents EmailTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents EmailLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
