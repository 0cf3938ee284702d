<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BookmarkSyncPanel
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
        Me.lnkSyncWithIE = New SolroRa.ControlsV.CommandLink()
        Me.lnkSyncWithFirefox = New SolroRa.ControlsV.CommandLink()
        Me.lnkSyncWithChrome = New SolroRa.ControlsV.CommandLink()
        Me.SuspendLayout()
        '
        'lnkSyncWithIE
        '
        Me.lnkSyncWithIE.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkSyncWithIE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSyncWithIE.Location = New System.Drawing.Point(0, 0)
        Me.lnkSyncWithIE.Name = "_lnkSyncWithIE"
        Me.lnkSyncWithIE.Size = New System.Drawing.Size(308, 38)
        Me.lnkSyncWithIE.TabIndex = 0
        Me.lnkSyncWithIE.Text = "Internet Explorer"
        '
        'lnkSyncWithFirefox
        '
        Me.lnkSyncWithFirefox.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkSyncWithFirefox.Location = New System.Drawing.Point(0, 38)
        Me.lnkSyncWithFirefox.Name = "_lnkSyncWithFirefox"
        Me.lnkSyncWithFirefox.Size = New System.Drawing.Size(308, 38)
        Me.lnkSyncWithFirefox.TabIndex = 1
        Me.lnkSyncWithFirefox.Text = "Import all bookmarks from Mozilla Firefox"
        '
        'lnkSyncWithChrome
        '
        Me.lnkSyncWithChrome.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkSyncWithChrome.Location = New System.Drawing.Point(0, 76)
        Me.lnkSyncWithChrome.Name = "_lnkSyncWithChrome"
        Me.lnkSyncWithChrome.Size = New System.Drawing.Size(308, 38)
        Me.lnkSyncWithChrome.TabIndex = 2
        Me.lnkSyncWithChrome.Text = "Import all bookmarks from Google Chrome"
        '
        'BookmarkSyncPanel
        '
        Me.Controls.Add(Me.lnkSyncWithChrome)
        Me.Controls.Add(Me.lnkSyncWithFirefox)
        Me.Controls.Add(Me.lnkSyncWithIE)
        Me.Name = "ExportOptionsControl"
        Me.Size = New System.Drawing.Size(308, 120)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lnkSyncWithIE As SolroRa.ControlsV.CommandLink
    Friend WithEvents lnkSyncWithFirefox As SolroRa.ControlsV.CommandLink
    Friend WithEvents lnkSyncWithChrome As SolroRa.ControlsV.CommandLink

End Class
