Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVersionCheck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVersionCheck))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.UpdateCheckingLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UpdateDownloadingLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NoUpdatesLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DownloadPercentLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Line2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.InfoButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.InstallButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UpdateVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.UpdateAvailableLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.prgDownload = New System.Windows.Forms.ProgressBar
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.UpdateCheckingLabel)
        Me.MainPanel.Controls.Add(Me.UpdateDownloadingLabel)
        Me.MainPanel.Controls.Add(Me.NoUpdatesLabel)
        Me.MainPanel.Controls.Add(Me.DownloadPercentLabel)
        Me.MainPanel.Controls.Add(Me.Line2)
        Me.MainPanel.Controls.Add(Me.InfoButton)
        Me.MainPanel.Controls.Add(Me.InstallButton)
        Me.MainPanel.Controls.Add(Me.UpdateVersionLabel)
        Me.MainPanel.Controls.Add(Me.UpdateAvailableLabel)
        Me.MainPanel.Controls.Add(Me.CancelButton)
        Me.MainPanel.Controls.Add(Me.prgDownload)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(329, 160)
        Me.MainPanel.TabIndex = 0
        '
        'UpdateCheckingLabel
        '
        Me.UpdateCheckingLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.UpdateCheckingLabel.Location = New System.Drawing.Point(12, 12)
        Me.UpdateCheckingLabel.Name = "lblUpdateChecking"
        Me.UpdateCheckingLabel.Size = New System.Drawing.Size(289, 36)
        Me.UpdateCheckingLabel.TabIndex = 3
        Me.UpdateCheckingLabel.Values.Text = "Checking for updates..."
        Me.UpdateCheckingLabel.Visible = False
        '
        'UpdateDownloadingLabel
        '
        Me.UpdateDownloadingLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.UpdateDownloadingLabel.Location = New System.Drawing.Point(12, 12)
        Me.UpdateDownloadingLabel.Name = "lblUpdateDownloading"
        Me.UpdateDownloadingLabel.Size = New System.Drawing.Size(258, 36)
        Me.UpdateDownloadingLabel.TabIndex = 2
        Me.UpdateDownloadingLabel.Values.Text = "Check is complete.  Please wait while the application update is downloaded."
        Me.UpdateDownloadingLabel.Visible = False
        '
        'NoUpdatesLabel
        '
        Me.NoUpdatesLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NoUpdatesLabel.Location = New System.Drawing.Point(12, 9)
        Me.NoUpdatesLabel.Name = "lblNoUpdates"
        Me.NoUpdatesLabel.Size = New System.Drawing.Size(262, 20)
        Me.NoUpdatesLabel.TabIndex = 0
        Me.NoUpdatesLabel.Values.Text = LocalizedResources.GetText1329()
        Me.NoUpdatesLabel.Visible = False
        '
        'DownloadPercentLabel
        '
        Me.DownloadPercentLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DownloadPercentLabel.Location = New System.Drawing.Point(273, 97)
        Me.DownloadPercentLabel.Name = "lblDownloadPercent"
        Me.DownloadPercentLabel.Size = New System.Drawing.Size(31, 20)
        Me.DownloadPercentLabel.TabIndex = 7
        Me.DownloadPercentLabel.Values.Text = "0%"
        Me.DownloadPercentLabel.Visible = False
        '
        'Line2
        '
        Me.Line2.AutoSize = False
        Me.Line2.Location = New System.Drawing.Point(12, 123)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(305, 1)
        Me.Line2.Text = "BorderEdge"
        '
        'InfoButton
        '
        Me.InfoButton.AutoSize = True
        Me.InfoButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoButton.Location = New System.Drawing.Point(157, 130)
        Me.InfoButton.Name = "btnInfo"
        Me.InfoButton.Size = New System.Drawing.Size(92, 24)
        Me.InfoButton.TabIndex = 8
        Me.InfoButton.Values.Image = CType(resources.GetObject("btnInfo.Values.Image"), System.Drawing.Image)
        Me.InfoButton.Values.Text = LocalizedResources.GetText1198()
        Me.InfoButton.Visible = False
        '
        'InstallButton
        '
        Me.InstallButton.AutoSize = True
        Me.InstallButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallButton.Location = New System.Drawing.Point(12, 93)
        Me.InstallButton.Name = "btnInstall"
        Me.InstallButton.Size = New System.Drawing.Size(65, 24)
        Me.InstallButton.TabIndex = 6
        Me.InstallButton.Values.Text = LocalizedResources.GetText503()
        Me.InstallButton.Visible = False
        '
        'UpdateVersionLabel
        '
        Me.UpdateVersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.UpdateVersionLabel.Location = New System.Drawing.Point(12, 67)
        Me.UpdateVersionLabel.Name = "lblUpdateVersion"
        Me.UpdateVersionLabel.Size = New System.Drawing.Size(226, 20)
        Me.UpdateVersionLabel.StateNormal.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateVersionLabel.TabIndex = 4
        Me.UpdateVersionLabel.Values.ExtraText = "Your current version: {0}"
        Me.UpdateVersionLabel.Values.Text = LocalizedResources.GetText629()
        Me.UpdateVersionLabel.Visible = False
        '
        'UpdateAvailableLabel
        '
        Me.UpdateAvailableLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.UpdateAvailableLabel.Location = New System.Drawing.Point(12, 9)
        Me.UpdateAvailableLabel.Name = "lblUpdateAvailable"
        Me.UpdateAvailableLabel.Size = New System.Drawing.Size(298, 52)
        Me.UpdateAvailableLabel.TabIndex = 1
        Me.UpdateAvailableLabel.Values.Text = "There is an update available for Peek-A-Boo. You may download and install it now," & _
            " or contact SolroRa, Inc. for other update options."
        Me.UpdateAvailableLabel.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(255, 130)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(62, 24)
        Me.CancelButton.TabIndex = 9
        Me.CancelButton.Values.Text = "Close"
        '
        'prgDownload
        '
        Me.prgDownload.Location = New System.Drawing.Point(12, 93)
        Me.prgDownload.MarqueeAnimationSpeed = 50
        Me.prgDownload.Name = "prgDownload"
        Me.prgDownload.Size = New System.Drawing.Size(255, 24)
        Me.prgDownload.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prgDownload.TabIndex = 5
        Me.prgDownload.Value = 100
        Me.prgDownload.Visible = False
        '
        'frmVersionCheck
        '
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(329, 160)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVersionCheck"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check for updates..."
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents UpdateAvailableLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UpdateVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InstallButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InfoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DownloadPercentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Line2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents NoUpdatesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UpdateCheckingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UpdateDownloadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents prgDownload As System.Windows.Forms.ProgressBar
End Class
End Namespace
