Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
 Partial Class frmNewBookmark
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SetScheduleButton As ComponentFactory.Krypton.Toolkit.KryptonButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewBookmark))
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GetNotesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.IconPicture = New System.Windows.Forms.PictureBox()
        Me.SetScheduleButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.StatusToolTip = New SolroRa.ControlsV.SuperToolTip()
        Me.NameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(290, 100)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 24)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Values.Text = "Don't Store"
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.AutoSize = True
        Me.OkButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(208, 100)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 24)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Values.Text = "Store It"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.NotesTextBox)
        Me.MainPanel.Controls.Add(Me.NameLabel)
        Me.MainPanel.Controls.Add(Me.GetNotesButton)
        Me.MainPanel.Controls.Add(Me.IconPicture)
        Me.MainPanel.Controls.Add(Me.SetScheduleButton)
        Me.MainPanel.Controls.Add(Me.CancelButton)
        Me.MainPanel.Controls.Add(Me.OkButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(572, 134)
        Me.MainPanel.TabIndex = 0
        '
        'GetNotesButton
        '
        Me.GetNotesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetNotesButton.AutoSize = True
        Me.GetNotesButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetNotesButton.Location = New System.Drawing.Point(479, 100)
        Me.GetNotesButton.Name = "btnGetNotes"
        Me.GetNotesButton.Size = New System.Drawing.Size(81, 24)
        Me.GetNotesButton.TabIndex = 3
        Me.GetNotesButton.Values.Text = "Extract Info"
        Me.GetNotesButton.Visible = False
        '
        'IconPicture
        '
        Me.IconPicture.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.IconPicture.BackColor = System.Drawing.Color.Transparent
        Me.IconPicture.Location = New System.Drawing.Point(8, 8)
        Me.IconPicture.Name = "picIcon"
        Me.IconPicture.Size = New System.Drawing.Size(162, 121)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconPicture.TabIndex = 2
        Me.IconPicture.TabStop = False
        '
        'SetScheduleButton
        '
        Me.SetScheduleButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SetScheduleButton.AutoSize = True
        Me.SetScheduleButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetScheduleButton.Location = New System.Drawing.Point(480, 100)
        Me.SetScheduleButton.Name = "btnSetSchedule"
        Me.SetScheduleButton.Size = New System.Drawing.Size(81, 24)
        Me.SetScheduleButton.TabIndex = 4
        Me.SetScheduleButton.Values.Text = "Set Schedule"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotesTextBox.BackColor = System.Drawing.Color.LightYellow
        Me.NotesTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NotesTextBox.Location = New System.Drawing.Point(176, 26)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "txtNotes"
        Me.NotesTextBox.Size = New System.Drawing.Size(385, 68)
        Me.NotesTextBox.TabIndex = 0
        '
        'StatusToolTip
        '
        Me.StatusToolTip.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Yellow
        '
        'NameLabel
        '
        Me.NameLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameLabel.AutoSize = False
        Me.NameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.NameLabel.Location = New System.Drawing.Point(176, 3)
        Me.NameLabel.MaximumSize = New System.Drawing.Size(400, 0)
        Me.NameLabel.Name = "lblNameH"
        Me.NameLabel.Size = New System.Drawing.Size(384, 22)
        Me.NameLabel.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.NameLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.NameLabel.TabIndex = 5
        Me.NameLabel.Values.ExtraText = ""
        Me.NameLabel.Values.Text = "Name"
        '
        'frmNewBookmark
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(572, 134)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 168)
        Me.Name = "frmNewBookmark"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Bookmark"
        Me.TextExtra = "Select folder and enter an optional description for this site."
        Me.TopMost = True
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents GetNotesButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
End Class
End Namespace
