Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWait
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
        Me.KgpMain = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.LcrWait = New SolroRa.Controls.LoadingCircle()
        Me.LblWait = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KgpMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KgpMain.Panel.SuspendLayout()
        Me.KgpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'KgpMain
        '
        Me.KgpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KgpMain.GroupBackStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KgpMain.GroupBorderStyle = CType(22, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KgpMain.Location = New System.Drawing.Point(0, 0)
        Me.KgpMain.Name = "kgpMain"
        '
        'KgpMain.Panel
        '
        Me.KgpMain.Panel.Controls.Add(Me.LcrWait)
        Me.KgpMain.Panel.Controls.Add(Me.LblWait)
        Me.KgpMain.Size = New System.Drawing.Size(240, 71)
        Me.KgpMain.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KgpMain.StateNormal.Border.Rounding = 2
        Me.KgpMain.TabIndex = 0
        '
        'LcrWait
        '
        Me.LcrWait.BackColor = System.Drawing.Color.Transparent
        Me.LcrWait.Color = System.Drawing.Color.Firebrick
        Me.LcrWait.InnerCircleRadius = 6
        Me.LcrWait.Location = New System.Drawing.Point(154, 10)
        Me.LcrWait.Name = "lcrWait"
        Me.LcrWait.NumberSpoke = 9
        Me.LcrWait.OuterCircleRadius = 7
        Me.LcrWait.RotationSpeed = 100
        Me.LcrWait.Size = New System.Drawing.Size(49, 47)
        Me.LcrWait.SpokeThickness = 4
        Me.LcrWait.StylePreset = SolroRa.Controls.LoadingCircle.StylePresets.Ripple
        Me.LcrWait.TabIndex = 1
        '
        'LblWait
        '
        Me.LblWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWait.Location = New System.Drawing.Point(0, 0)
        Me.LblWait.Name = "lblWait"
        Me.LblWait.Size = New System.Drawing.Size(236, 67)
        Me.LblWait.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.LblWait.StateCommon.ShortText.Color2 = System.Drawing.Color.DarkRed
        Me.LblWait.StateCommon.ShortText.ColorAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Local
        Me.LblWait.StateCommon.ShortText.ColorStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LblWait.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWait.TabIndex = 0
        Me.LblWait.Values.Text = LocalizedResources.GetText775()
        '
        'frmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 71)
        Me.ControlBox = False
        Me.Controls.Add(Me.KgpMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWait"
        Me.Opacity = 0.4R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWait"
        Me.KgpMain.Panel.ResumeLayout(False)
        Me.KgpMain.Panel.PerformLayout()
        CType(Me.KgpMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KgpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KgpMain As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents LblWait As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LcrWait As SolroRa.Controls.LoadingCircle
End Class
End Namespace
