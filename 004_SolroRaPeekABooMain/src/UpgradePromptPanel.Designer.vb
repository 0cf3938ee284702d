<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpgradePromptPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lnkUpgradeStandard = New SolroRa.ControlsV.CommandLink()
        Me.lnkUpgradePro = New SolroRa.ControlsV.CommandLink()
        Me.SuspendLayout()
        '
        'lnkUpgradeStandard
        '
        Me.lnkUpgradeStandard.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkUpgradeStandard.Location = New System.Drawing.Point(0, 0)
        Me.lnkUpgradeStandard.Name = "_lnkUpgradeStandard"
        Me.lnkUpgradeStandard.Size = New System.Drawing.Size(308, 38)
        Me.lnkUpgradeStandard.TabIndex = 0
        Me.lnkUpgradeStandard.Text = "_lnkUpgradeStandard"
        Me.lnkUpgradeStandard.Visible = False
        '
        'lnkUpgradePro
        '
        Me.lnkUpgradePro.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkUpgradePro.Location = New System.Drawing.Point(0, 38)
        Me.lnkUpgradePro.Name = "_lnkUpgradePro"
        Me.lnkUpgradePro.Size = New System.Drawing.Size(308, 38)
        Me.lnkUpgradePro.TabIndex = 1
        Me.lnkUpgradePro.Text = "_lnkUpgradePro"
        '
        'UpgradePromptPanel
        '
        Me.Controls.Add(Me.lnkUpgradePro)
        Me.Controls.Add(Me.lnkUpgradeStandard)
        Me.Name = "UpgradeControl"
        Me.Size = New System.Drawing.Size(308, 86)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lnkUpgradeStandard As SolroRa.ControlsV.CommandLink
    Friend WithEvents lnkUpgradePro As SolroRa.ControlsV.CommandLink

End Class
