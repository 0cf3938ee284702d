Imports SolroRa.ControlsV.VDialog
Imports SolroRa.ControlsV
Imports SolroRa.EntrySet.Lists

Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddNewBookmark
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents sttMain As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents cmbNewURL As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNewName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNewName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblURL As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents trvFolders As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents lblTags As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTags As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents lblNotes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNotes As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents lblFolder As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnTagsList As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents lstTags As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddNewBookmark))
Dim TreeViewStyle5 As SolroRa.EntrySet.Lists.TreeViewStyle = New SolroRa.EntrySet.Lists.TreeViewStyle()
Dim NodeStyle5 As SolroRa.EntrySet.Lists.NodeStyle = New SolroRa.EntrySet.Lists.NodeStyle()
Dim CheckBoxStyle3 As SolroRa.EntrySet.Lists.CheckBoxStyle = New SolroRa.EntrySet.Lists.CheckBoxStyle()
Dim ExpandBoxStyle3 As SolroRa.EntrySet.Lists.ExpandBoxStyle = New SolroRa.EntrySet.Lists.ExpandBoxStyle()
Dim NodeTooltipStyle3 As SolroRa.EntrySet.Lists.NodeTooltipStyle = New SolroRa.EntrySet.Lists.NodeTooltipStyle()
Dim ContextMenuStrings4 As SolroRa.EntrySet.Lists.ContextMenuStrings = New SolroRa.EntrySet.Lists.ContextMenuStrings()
Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
Me.lblFolder = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
Me.lblNotes = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
Me.txtNotes = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
Me.lblTags = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
Me.txtTags = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
Me.btnTagsList = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
Me.trvFolders = New SolroRa.EntrySet.Lists.TreeView()
Me.imgList = New System.Windows.Forms.ImageList(Me.components)
Me.cmbNewURL = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
Me.lblURL = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
Me.lblNewName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
Me.txtNewName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
Me.lstTags = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
Me.sttMain = New SolroRa.ControlsV.SuperToolTip()
CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pnlMain.SuspendLayout()
CType(Me.trvFolders, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cmbNewURL, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'btnCancel
'
Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.btnCancel.AutoSize = True
Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnCancel.Location = New System.Drawing.Point(346, 383)
Me.btnCancel.Name = "btnCancel"
Me.btnCancel.Size = New System.Drawing.Size(75, 24)
Me.btnCancel.TabIndex = 12
Me.btnCancel.Values.Text = LocalizedResources.GetText123()
'
'btnOK
'
Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.btnOK.AutoSize = True
Me.btnOK.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnOK.Location = New System.Drawing.Point(265, 383)
Me.btnOK.Name = "btnOK"
Me.btnOK.Size = New System.Drawing.Size(75, 24)
Me.btnOK.TabIndex = 11
Me.btnOK.Values.Text = LocalizedResources.GetText679()
'
'pnlMain
'
Me.pnlMain.Controls.Add(Me.btnAddFolder)
Me.pnlMain.Controls.Add(Me.lblFolder)
Me.pnlMain.Controls.Add(Me.lblNotes)
Me.pnlMain.Controls.Add(Me.txtNotes)
Me.pnlMain.Controls.Add(Me.lblTags)
Me.pnlMain.Controls.Add(Me.txtTags)
Me.pnlMain.Controls.Add(Me.trvFolders)
Me.pnlMain.Controls.Add(Me.cmbNewURL)
Me.pnlMain.Controls.Add(Me.lblURL)
Me.pnlMain.Controls.Add(Me.lblNewName)
Me.pnlMain.Controls.Add(Me.txtNewName)
Me.pnlMain.Controls.Add(Me.btnCancel)
Me.pnlMain.Controls.Add(Me.btnOK)
Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
Me.pnlMain.Location = New System.Drawing.Point(0, 0)
Me.pnlMain.MaximumSize = New System.Drawing.Size(1000, 600)
Me.pnlMain.MinimumSize = New System.Drawing.Size(200, 300)
Me.pnlMain.Name = "pnlMain"
Me.pnlMain.Size = New System.Drawing.Size(442, 419)
Me.pnlMain.TabIndex = 0
'
'btnAddFolder
'
Me.btnAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.btnAddFolder.AutoSize = True
Me.btnAddFolder.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnAddFolder.Location = New System.Drawing.Point(65, 383)
Me.btnAddFolder.Name = "btnAddFolder"
Me.btnAddFolder.Size = New System.Drawing.Size(110, 24)
Me.btnAddFolder.TabIndex = 10
Me.btnAddFolder.Values.Text = "Add Folder"
'
'lblFolder
'
Me.lblFolder.AutoSize = False
Me.lblFolder.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
Me.lblFolder.Location = New System.Drawing.Point(5, 58)
Me.lblFolder.Name = "lblFolder"
Me.lblFolder.Size = New System.Drawing.Size(55, 21)
Me.lblFolder.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblFolder.TabIndex = 4
Me.lblFolder.Values.Text = "Folder:"
'
'lblNotes
'
Me.lblNotes.AutoSize = False
Me.lblNotes.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
Me.lblNotes.Location = New System.Drawing.Point(12, 323)
Me.lblNotes.Name = "lblNotes"
Me.lblNotes.Size = New System.Drawing.Size(47, 21)
Me.lblNotes.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblNotes.TabIndex = 8
Me.lblNotes.Values.Text = "Notes:"
'
'txtNotes
'
Me.txtNotes.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
Me.txtNotes.Location = New System.Drawing.Point(65, 323)
Me.txtNotes.MaxLength = 300
Me.txtNotes.Name = "txtNotes"
Me.txtNotes.Size = New System.Drawing.Size(356, 51)
Me.txtNotes.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
Me.txtNotes.StateCommon.Border.Rounding = 2
Me.sttMain.SetSuperToolTipText(Me.txtNotes, "Instructions for this bookmark. This item is optional.")
Me.sttMain.SetSuperToolTipTitle(Me.txtNotes, LocalizedResources.GetText008())
Me.txtNotes.TabIndex = 9
Me.txtNotes.Text = String.Empty
Me.sttMain.SetToolTip(Me.txtNotes, LocalizedResources.GetText028())
'
'lblTags
'
Me.lblTags.AutoSize = False
Me.lblTags.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
Me.lblTags.Location = New System.Drawing.Point(12, 269)
Me.lblTags.Name = "lblTags"
Me.lblTags.Size = New System.Drawing.Size(47, 21)
Me.lblTags.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTags.TabIndex = 6
Me.lblTags.Values.Text = "Tags:"
'
'txtTags
'
Me.txtTags.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnTagsList})
Me.txtTags.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
Me.txtTags.Location = New System.Drawing.Point(65, 269)
Me.txtTags.MaxLength = 300
Me.txtTags.Name = "txtTags"
Me.txtTags.Size = New System.Drawing.Size(356, 50)
Me.txtTags.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
Me.txtTags.StateCommon.Border.Rounding = 2
Me.sttMain.SetSuperToolTipText(Me.txtTags, "Instructions for this bookmark. This item is optional.")
Me.sttMain.SetSuperToolTipTitle(Me.txtTags, LocalizedResources.GetText008())
Me.txtTags.TabIndex = 7
Me.txtTags.Text = String.Empty
Me.sttMain.SetToolTip(Me.txtTags, LocalizedResources.GetText028())
'
'btnTagsList
'
Me.btnTagsList.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.DropDown
Me.btnTagsList.UniqueName = "904A0ACA567449271FA0966218338BEF"
'
'trvFolders
'
Me.trvFolders.AllowEditing = False
Me.trvFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.trvFolders.CancelMove = False
ContextMenuStrings4.AddNode = Nothing
ContextMenuStrings4.Collapse = Nothing
ContextMenuStrings4.Copy = Nothing
ContextMenuStrings4.DeleteNode = Nothing
ContextMenuStrings4.EditNode = Nothing
ContextMenuStrings4.Expand = Nothing
Me.trvFolders.ContextMenuStrings = ContextMenuStrings4
Me.trvFolders.ImageList = Me.imgList
Me.trvFolders.Location = New System.Drawing.Point(65, 58)
Me.trvFolders.Name = "trvFolders"
Me.trvFolders.Size = New System.Drawing.Size(356, 207)
Me.trvFolders.Sorted = True
TreeViewStyle5.BackColor = System.Drawing.Color.White
TreeViewStyle5.BorderColor = System.Drawing.Color.LightGray
TreeViewStyle5.FadeColor = System.Drawing.Color.Khaki
TreeViewStyle5.FlagsBackColor = System.Drawing.Color.Transparent
TreeViewStyle5.FlagsFadeColor = System.Drawing.Color.White
TreeViewStyle5.FlashColor = System.Drawing.Color.Red
TreeViewStyle5.LineColor = System.Drawing.Color.Gray
CheckBoxStyle3.BackColor = System.Drawing.Color.White
CheckBoxStyle3.BorderColor = System.Drawing.Color.Navy
CheckBoxStyle3.CheckColor = System.Drawing.Color.LimeGreen
CheckBoxStyle3.HoverBackColor = System.Drawing.Color.DarkOrange
CheckBoxStyle3.HoverBorderColor = System.Drawing.Color.Navy
CheckBoxStyle3.HoverCheckColor = System.Drawing.Color.LimeGreen
NodeStyle5.CheckBoxStyle = CheckBoxStyle3
ExpandBoxStyle3.BackColor = System.Drawing.Color.SkyBlue
ExpandBoxStyle3.BorderColor = System.Drawing.Color.Black
ExpandBoxStyle3.ForeColor = System.Drawing.Color.Black
NodeStyle5.ExpandBoxStyle = ExpandBoxStyle3
NodeStyle5.Font = Nothing
NodeStyle5.ForeColor = System.Drawing.Color.Black
NodeStyle5.HoverBackColor = System.Drawing.Color.Moccasin
NodeStyle5.HoverForeColor = System.Drawing.Color.Black
NodeStyle5.SelectedBackColor = System.Drawing.Color.CornflowerBlue
NodeStyle5.SelectedBorderColor = System.Drawing.Color.RoyalBlue
NodeStyle5.SelectedForeColor = System.Drawing.Color.Black
NodeTooltipStyle3.BackColor = System.Drawing.Color.WhiteSmoke
NodeTooltipStyle3.BorderColor = System.Drawing.Color.RosyBrown
NodeTooltipStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!)
NodeTooltipStyle3.ForeColor = System.Drawing.Color.Black
NodeStyle5.TooltipStyle = NodeTooltipStyle3
NodeStyle5.UnderlineColor = System.Drawing.Color.Red
TreeViewStyle5.NodeStyle = NodeStyle5
Me.trvFolders.Style = TreeViewStyle5
Me.trvFolders.TabIndex = 5
'
'imgList
'
Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
Me.imgList.TransparentColor = System.Drawing.Color.Transparent
'
'cmbNewURL
'
Me.cmbNewURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmbNewURL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
Me.cmbNewURL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
Me.cmbNewURL.DropDownWidth = 492
Me.cmbNewURL.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
Me.cmbNewURL.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
Me.cmbNewURL.Location = New System.Drawing.Point(65, 34)
Me.cmbNewURL.MaxDropDownItems = 15
Me.cmbNewURL.Name = "cmbNewURL"
Me.cmbNewURL.Size = New System.Drawing.Size(356, 21)
Me.cmbNewURL.StateNormal.Item.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
Me.cmbNewURL.StateNormal.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
Me.cmbNewURL.StateTracking.Item.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
Me.cmbNewURL.StateTracking.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
Me.cmbNewURL.TabIndex = 3
Me.cmbNewURL.Text = "http://www.solrora.net"
'
'lblURL
'
Me.lblURL.AutoSize = False
Me.lblURL.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
Me.lblURL.Location = New System.Drawing.Point(16, 34)
Me.lblURL.Name = "lblURL"
Me.lblURL.Size = New System.Drawing.Size(47, 21)
Me.lblURL.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblURL.TabIndex = 2
Me.lblURL.Values.Text = "URL:"
'
'lblNewName
'
Me.lblNewName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
Me.lblNewName.Location = New System.Drawing.Point(8, 12)
Me.lblNewName.Name = "lblNewName"
Me.lblNewName.Size = New System.Drawing.Size(51, 16)
Me.lblNewName.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblNewName.TabIndex = 0
Me.lblNewName.Values.Text = "Name:"
'
'txtNewName
'
Me.txtNewName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.txtNewName.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
Me.txtNewName.Location = New System.Drawing.Point(65, 9)
Me.txtNewName.MaxLength = 120
Me.txtNewName.Name = "txtNewName"
Me.txtNewName.Size = New System.Drawing.Size(356, 22)
Me.txtNewName.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
Me.txtNewName.StateCommon.Border.Rounding = 2
Me.txtNewName.StateNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
Me.txtNewName.StateNormal.Border.Rounding = 2
Me.txtNewName.StateNormal.Border.Width = 1
Me.txtNewName.TabIndex = 1
'
'lstTags
'
Me.lstTags.Location = New System.Drawing.Point(0, 0)
Me.lstTags.Name = "lstTags"
Me.lstTags.Size = New System.Drawing.Size(356, 207)
Me.lstTags.TabIndex = 12
Me.lstTags.Visible = False
'
'sttMain
'
Me.sttMain.ColorScheme = SolroRa.ControlsV.SuperToolTip.ColorSchemes.Default
'
'frmAddNewBookmark
'
Me.AcceptButton = Me.btnOK
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
Me.CancelButton = Me.btnCancel
Me.ClientSize = New System.Drawing.Size(442, 419)
Me.Controls.Add(Me.pnlMain)
Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.MaximizeBox = False
Me.MaximumSize = New System.Drawing.Size(1000, 600)
Me.MinimizeBox = False
Me.MinimumSize = New System.Drawing.Size(450, 0)
Me.Name = "frmAddNewBookmark"
Me.Opacity = 0R
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "Add a new Bookmark"
Me.TextExtra = ""
Me.TopMost = True
CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
Me.pnlMain.ResumeLayout(False)
Me.pnlMain.PerformLayout()
CType(Me.trvFolders, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cmbNewURL, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
End Class
End Namespace
