<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.CopyrightLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.VersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FadeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ActionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SuspendLayout()
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CopyrightLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CopyrightLabel.Location = New System.Drawing.Point(303, 264)
        Me.CopyrightLabel.Name = "lblCopyright"
        Me.CopyrightLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.CopyrightLabel.Size = New System.Drawing.Size(59, 16)
        Me.CopyrightLabel.StateNormal.LongText.Color1 = System.Drawing.Color.LightGray
        Me.CopyrightLabel.StateNormal.LongText.ColorAngle = 90.0!
        Me.CopyrightLabel.StateNormal.LongText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.CopyrightLabel.StateNormal.LongText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.StateNormal.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.CopyrightLabel.StateNormal.ShortText.ColorAngle = 90.0!
        Me.CopyrightLabel.StateNormal.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Rounded
        Me.CopyrightLabel.StateNormal.ShortText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.StateNormal.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.CopyrightLabel.StateNormal.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CopyrightLabel.TabIndex = 1
        Me.CopyrightLabel.TabStop = False
        Me.CopyrightLabel.Values.Text = LocalizedResources.GetText190()
        '
        'VersionLabel
        '
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VersionLabel.Location = New System.Drawing.Point(302, 240)
        Me.VersionLabel.Name = "lblVersion"
        Me.VersionLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.VersionLabel.Size = New System.Drawing.Size(133, 21)
        Me.VersionLabel.StateNormal.LongText.Color1 = System.Drawing.Color.LightGray
        Me.VersionLabel.StateNormal.LongText.ColorAngle = 90.0!
        Me.VersionLabel.StateNormal.LongText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.VersionLabel.StateNormal.LongText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.StateNormal.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.VersionLabel.StateNormal.ShortText.ColorAngle = 90.0!
        Me.VersionLabel.StateNormal.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Rounded
        Me.VersionLabel.StateNormal.ShortText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.StateNormal.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.VersionLabel.StateNormal.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.VersionLabel.TabIndex = 0
        Me.VersionLabel.TabStop = False
        Me.VersionLabel.Values.Text = LocalizedResources.GetText1246() & ResourceStrings.DecodeString(118697443)
        '
        'FadeTimer
        '
        Me.FadeTimer.Interval = 10
        '
        'ActionLabel
        '
        Me.ActionLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ActionLabel.Location = New System.Drawing.Point(305, 287)
        Me.ActionLabel.Name = "lblAction"
        Me.ActionLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.ActionLabel.Size = New System.Drawing.Size(6, 2)
        Me.ActionLabel.StateNormal.LongText.Color1 = System.Drawing.Color.LightGray
        Me.ActionLabel.StateNormal.LongText.ColorAngle = 90.0!
        Me.ActionLabel.StateNormal.LongText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.ActionLabel.StateNormal.LongText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionLabel.StateNormal.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.ActionLabel.StateNormal.ShortText.ColorAngle = 90.0!
        Me.ActionLabel.StateNormal.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Rounded
        Me.ActionLabel.StateNormal.ShortText.Font = New System.Drawing.Font("DejaVu Sans Condensed", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionLabel.StateNormal.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.ActionLabel.StateNormal.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.ActionLabel.TabIndex = 2
        Me.ActionLabel.TabStop = False
        Me.ActionLabel.Values.Text = String.Empty
        '
        'frmSplash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(476, 315)
        Me.ControlBox = False
        Me.Controls.Add(Me.ActionLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CopyrightLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FadeTimer As System.Windows.Forms.Timer
    Friend WithEvents ActionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
