<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortSelectionPanel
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
        Me.lnkPortOnly = New SolroRa.ControlsV.CommandLink()
        Me.lnkPortPreviews = New SolroRa.ControlsV.CommandLink()
        Me.lnkPortAll = New SolroRa.ControlsV.CommandLink()
        Me.SuspendLayout()
        '
        'lnkPortOnly
        '
        Me.lnkPortOnly.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkPortOnly.Location = New System.Drawing.Point(0, 0)
        Me.lnkPortOnly.Name = "_lnkPortOnly"
        Me.lnkPortOnly.Size = New System.Drawing.Size(308, 38)
        Me.lnkPortOnly.TabIndex = 0
        Me.lnkPortOnly.Text = LocalizedResources.GetText397()
        '
        'lnkPortPreviews
        '
        Me.lnkPortPreviews.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkPortPreviews.Location = New System.Drawing.Point(0, 38)
        Me.lnkPortPreviews.Name = "_lnkPortPreviews"
        Me.lnkPortPreviews.Size = New System.Drawing.Size(308, 38)
        Me.lnkPortPreviews.TabIndex = 1
        Me.lnkPortPreviews.Text = LocalizedResources.GetText395()
        '
        'lnkPortAll
        '
        Me.lnkPortAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.lnkPortAll.Location = New System.Drawing.Point(0, 76)
        Me.lnkPortAll.Name = "_lnkPortAll"
        Me.lnkPortAll.Size = New System.Drawing.Size(308, 38)
        Me.lnkPortAll.TabIndex = 2
        Me.lnkPortAll.Text = LocalizedResources.GetText398()
        '
        'PortSelectionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lnkPortAll)
        Me.Controls.Add(Me.lnkPortPreviews)
        Me.Controls.Add(Me.lnkPortOnly)
        Me.Name = "ExpirationControl"
        Me.Size = New System.Drawing.Size(308, 125)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lnkPortOnly As SolroRa.ControlsV.CommandLink
    Friend WithEvents lnkPortPreviews As SolroRa.ControlsV.CommandLink
    Friend WithEvents lnkPortAll As SolroRa.ControlsV.CommandLink

End Class
