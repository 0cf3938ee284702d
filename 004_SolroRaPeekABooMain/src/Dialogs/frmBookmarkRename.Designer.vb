Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookmarkRename
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SpellButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LineEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents NameHintLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NewNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PreviewPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents NewNameBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents NameInUseLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookmarkRename))
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PreviewPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.NameInUseLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.IconBox = New System.Windows.Forms.PictureBox
        Me.LineEdge = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.SpellButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NewNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NewNameBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.NameHintLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ToolTip = New SolroRa.ControlsV.SuperToolTip
        CType(Me.PreviewPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(290, 100)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 24)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Values.Text = "Cancel"
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.AutoSize = True
        Me.OkButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(208, 100)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 24)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Values.Text = "Save"
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.NameInUseLabel)
        Me.PreviewPanel.Controls.Add(Me.MessageLabel)
        Me.PreviewPanel.Controls.Add(Me.IconBox)
        Me.PreviewPanel.Controls.Add(Me.LineEdge)
        Me.PreviewPanel.Controls.Add(Me.SpellButton)
        Me.PreviewPanel.Controls.Add(Me.NewNameLabel)
        Me.PreviewPanel.Controls.Add(Me.NewNameBox)
        Me.PreviewPanel.Controls.Add(Me.NameHintLabel)
        Me.PreviewPanel.Controls.Add(Me.CancelButton)
        Me.PreviewPanel.Controls.Add(Me.OkButton)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Location = New System.Drawing.Point(0, 0)
        Me.PreviewPanel.Name = "pnlPreview"
        Me.PreviewPanel.Size = New System.Drawing.Size(572, 134)
        Me.PreviewPanel.TabIndex = 0
        '
        'NameInUseLabel
        '
        Me.NameInUseLabel.Location = New System.Drawing.Point(430, 94)
        Me.NameInUseLabel.Name = "lblNameInUse"
        Me.NameInUseLabel.Size = New System.Drawing.Size(131, 20)
        Me.NameInUseLabel.StateCommon.LongText.Color1 = System.Drawing.Color.Red
        Me.NameInUseLabel.StateCommon.LongText.Color2 = System.Drawing.Color.Red
        Me.NameInUseLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.NameInUseLabel.StateCommon.ShortText.Color2 = System.Drawing.Color.Red
        Me.NameInUseLabel.TabIndex = 4
        Me.NameInUseLabel.Values.Text = "This name is in use"
        Me.NameInUseLabel.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageLabel.AutoEllipsis = True
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.Red
        Me.MessageLabel.Location = New System.Drawing.Point(176, 6)
        Me.MessageLabel.Name = "lblMessage"
        Me.MessageLabel.Size = New System.Drawing.Size(366, 24)
        Me.MessageLabel.TabIndex = 0
        Me.MessageLabel.Text = "Do some kind of message here!?"
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IconBox
        '
        Me.IconBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IconBox.BackColor = System.Drawing.Color.Transparent
        Me.IconBox.Location = New System.Drawing.Point(8, 8)
        Me.IconBox.Name = "picIcon"
        Me.IconBox.Size = New System.Drawing.Size(162, 121)
        Me.IconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconBox.TabIndex = 2
        Me.IconBox.TabStop = False
        '
        'LineEdge
        '
        Me.LineEdge.AutoSize = False
        Me.LineEdge.Location = New System.Drawing.Point(169, 33)
        Me.LineEdge.Name = "kypLine"
        Me.LineEdge.Size = New System.Drawing.Size(370, 1)
        Me.LineEdge.Text = "KryptonBorderEdge1"
        '
        'SpellButton
        '
        Me.SpellButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SpellButton.AutoSize = True
        Me.SpellButton.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpellButton.Location = New System.Drawing.Point(458, 100)
        Me.SpellButton.Name = "btnSpell"
        Me.SpellButton.Size = New System.Drawing.Size(92, 24)
        Me.SpellButton.TabIndex = 7
        Me.SpellButton.Values.Text = "Check Spelling"
        Me.SpellButton.Visible = False
        '
        'NewNameLabel
        '
        Me.NewNameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewNameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NewNameLabel.Location = New System.Drawing.Point(190, 68)
        Me.NewNameLabel.Name = "lblNewName"
        Me.NewNameLabel.Size = New System.Drawing.Size(47, 16)
        Me.NewNameLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameLabel.TabIndex = 2
        Me.NewNameLabel.Values.Text = "New:"
        '
        'NewNameBox
        '
        Me.NewNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewNameBox.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.NewNameBox.Location = New System.Drawing.Point(241, 64)
        Me.NewNameBox.MaxLength = 120
        Me.NewNameBox.Name = "txtNewName"
        Me.NewNameBox.Size = New System.Drawing.Size(309, 22)
        Me.NewNameBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.NewNameBox.StateCommon.Border.Rounding = 2
        Me.NewNameBox.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.NewNameBox.StateNormal.Border.Rounding = 2
        Me.NewNameBox.StateNormal.Border.Width = 1
        Me.NewNameBox.TabIndex = 3
        '
        'NameHintLabel
        '
        Me.NameHintLabel.AutoSize = False
        Me.NameHintLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NameHintLabel.Location = New System.Drawing.Point(192, 38)
        Me.NameHintLabel.MaximumSize = New System.Drawing.Size(400, 0)
        Me.NameHintLabel.Name = "lblNameH"
        Me.NameHintLabel.Size = New System.Drawing.Size(354, 22)
        Me.NameHintLabel.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.NameHintLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameHintLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.NameHintLabel.TabIndex = 1
        Me.NameHintLabel.Values.ExtraText = ""
        Me.NameHintLabel.Values.Text = "Rename Folder:"
        '
        'ToolTip
        '
        Me.ToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Default
        '
        'frmBookmarkRename
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(572, 134)
        Me.Controls.Add(Me.PreviewPanel)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 168)
        Me.Name = "frmBookmarkRename"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rename Bookmark"
        Me.TextExtra = ""
        Me.TopMost = True
        CType(Me.PreviewPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel.ResumeLayout(False)
        Me.PreviewPanel.PerformLayout()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
End Class
End Namespace
