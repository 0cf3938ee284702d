Imports SolroRa.PeekABoo.Common.Bookmark.HTML, ComponentFactory.Krypton.Toolkit

Namespace Dialogs
Partial Class frmBookmarkDelete
	Inherits KryptonForm

	Friend WithEvents NoButton As KryptonButton
	Friend WithEvents YesButton As KryptonButton
	Private components As System.ComponentModel.IContainer
	Friend WithEvents SeparatorLine As KryptonBorderEdge
	Friend WithEvents LastUpdatedLabel As KryptonLabel
	Friend WithEvents MessageLabel As System.Windows.Forms.Label
	Friend WithEvents NameLabel As KryptonLabel
	Friend WithEvents VisitCountLabel As KryptonLabel
	Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
	Friend WithEvents PreviewPanel As KryptonPanel

	''' <summary>
	''' Clean up any resources being used.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookmarkDelete))
        Me.IconPicture = New System.Windows.Forms.PictureBox()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.PreviewPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.BookmarkCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NoButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.YesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SeparatorLine = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.VisitCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LastUpdatedLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MainToolTip = New SolroRa.ControlsV.SuperToolTip()
        Me.components.Add(Me.MainToolTip)
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconPicture
        '
        Me.IconPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IconPicture.BackColor = System.Drawing.Color.Transparent
        Me.IconPicture.Location = New System.Drawing.Point(8, 8)
        Me.IconPicture.Name = "IconPicture"
        Me.IconPicture.Size = New System.Drawing.Size(162, 121)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconPicture.TabIndex = 2
        Me.IconPicture.TabStop = False
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageLabel.AutoEllipsis = True
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.Red
        Me.MessageLabel.Location = New System.Drawing.Point(179, 7)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(366, 24)
        Me.MessageLabel.TabIndex = 0
        Me.MessageLabel.Text = "Warning! Once deleted the item(s) can not be recovered."
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.BookmarkCountLabel)
        Me.PreviewPanel.Controls.Add(Me.IconPicture)
        Me.PreviewPanel.Controls.Add(Me.NoButton)
        Me.PreviewPanel.Controls.Add(Me.YesButton)
        Me.PreviewPanel.Controls.Add(Me.SeparatorLine)
        Me.PreviewPanel.Controls.Add(Me.VisitCountLabel)
        Me.PreviewPanel.Controls.Add(Me.LastUpdatedLabel)
        Me.PreviewPanel.Controls.Add(Me.NameLabel)
        Me.PreviewPanel.Controls.Add(Me.MessageLabel)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Location = New System.Drawing.Point(0, 0)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(572, 134)
        Me.PreviewPanel.TabIndex = 0
        '
        'BookmarkCountLabel
        '
        Me.BookmarkCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BookmarkCountLabel.AutoSize = False
        Me.BookmarkCountLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BookmarkCountLabel.Location = New System.Drawing.Point(177, 65)
        Me.BookmarkCountLabel.Name = "BookmarkCountLabel"
        Me.BookmarkCountLabel.Size = New System.Drawing.Size(240, 22)
        Me.BookmarkCountLabel.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.BookmarkCountLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkCountLabel.TabIndex = 3
        Me.BookmarkCountLabel.Values.ExtraText = "0"
        Me.BookmarkCountLabel.Values.Text = LocalizedResources.GetText633()
        Me.BookmarkCountLabel.Visible = False
        '
        'NoButton
        '
        Me.NoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoButton.AutoSize = True
        Me.NoButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.NoButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoButton.Location = New System.Drawing.Point(290, 100)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.Size = New System.Drawing.Size(75, 24)
        Me.NoButton.TabIndex = 6
        Me.NoButton.Values.Text = "Cancel"
        '
        'YesButton
        '
        Me.YesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YesButton.AutoSize = True
        Me.YesButton.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesButton.Location = New System.Drawing.Point(208, 100)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.Size = New System.Drawing.Size(75, 24)
        Me.YesButton.TabIndex = 5
        Me.YesButton.Values.Text = "Continue"
        '
        'SeparatorLine
        '
        Me.SeparatorLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorLine.AutoSize = False
        Me.SeparatorLine.Location = New System.Drawing.Point(182, 34)
        Me.SeparatorLine.Name = "SeparatorLine"
        Me.SeparatorLine.Size = New System.Drawing.Size(380, 1)
        Me.SeparatorLine.Text = "KryptonBorderEdge1"
        '
        'VisitCountLabel
        '
        Me.VisitCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisitCountLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VisitCountLabel.Location = New System.Drawing.Point(461, 65)
        Me.VisitCountLabel.Name = "VisitCountLabel"
        Me.VisitCountLabel.Size = New System.Drawing.Size(99, 20)
        Me.VisitCountLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisitCountLabel.TabIndex = 4
        Me.VisitCountLabel.Values.ExtraText = "0"
        Me.VisitCountLabel.Values.Text = "Last Visited"
        '
        'LastUpdatedLabel
        '
        Me.LastUpdatedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LastUpdatedLabel.AutoSize = False
        Me.LastUpdatedLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.LastUpdatedLabel.Location = New System.Drawing.Point(176, 65)
        Me.LastUpdatedLabel.Name = "LastUpdatedLabel"
        Me.LastUpdatedLabel.Size = New System.Drawing.Size(240, 22)
        Me.LastUpdatedLabel.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LastUpdatedLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastUpdatedLabel.TabIndex = 2
        Me.LastUpdatedLabel.Values.ExtraText = "Bookmark Name"
        Me.LastUpdatedLabel.Values.Text = "Name"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = False
        Me.NameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NameLabel.Location = New System.Drawing.Point(174, 41)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(378, 22)
        Me.NameLabel.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.NameLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.TabIndex = 1
        Me.NameLabel.Target = Me.NoButton
        Me.NameLabel.Values.ExtraText = LocalizedResources.GetText085()
        Me.NameLabel.Values.Text = "Bookmark Name"
        '
        'MainToolTip
        '
        Me.MainToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Default
        '
        'frmBookmarkDelete
        '
        Me.AcceptButton = Me.YesButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.NoButton
        Me.ClientSize = New System.Drawing.Size(572, 134)
        Me.Controls.Add(Me.PreviewPanel)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 168)
        Me.Name = "frmBookmarkDelete"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Confirm Delete"
        Me.TextExtra = LocalizedResources.GetText1324()
        Me.TopMost = True
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel.ResumeLayout(False)
        Me.PreviewPanel.PerformLayout()
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents MainToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents BookmarkCountLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
