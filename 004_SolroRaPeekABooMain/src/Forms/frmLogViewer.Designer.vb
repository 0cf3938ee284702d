Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogViewer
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogViewer))
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.LogGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.TimeColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.FavoriteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdatedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.LogFileLabel = New System.Windows.Forms.ToolStripLabel
        Me.LogFilesComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.SaveAsToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolSeparatorOne = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolButton = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolSeparatorTwo = New System.Windows.Forms.ToolStripSeparator
        Me.RefreshToolButton = New System.Windows.Forms.ToolStripButton
        Me.ToolSeparatorThree = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolButton = New System.Windows.Forms.ToolStripButton
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.FileStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.NoLinesLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.NoErrorLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.NoUpdatedLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuBar = New System.Windows.Forms.MenuStrip
        Me.MainFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparatorOne = New System.Windows.Forms.ToolStripSeparator
        Me.SaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparatorTwo = New System.Windows.Forms.ToolStripSeparator
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparatorThree = New System.Windows.Forms.ToolStripSeparator
        Me.FileRefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparatorFour = New System.Windows.Forms.ToolStripSeparator
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainEditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDialogBox = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialogBox = New System.Windows.Forms.SaveFileDialog
        Me.LogPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.LogFilesWatcher = New System.IO.FileSystemWatcher
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MenuBar.SuspendLayout()
        CType(Me.LogFilesWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.RefreshButton)
        Me.MainPanel.Controls.Add(Me.CloseButton)
        Me.MainPanel.Controls.Add(Me.LogGrid)
        Me.MainPanel.Controls.Add(Me.MainToolStrip)
        Me.MainPanel.Controls.Add(Me.StatusBar)
        Me.MainPanel.Controls.Add(Me.MenuBar)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(861, 616)
        Me.MainPanel.TabIndex = 0
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(5, 354)
        Me.RefreshButton.Name = "btnRefresh"
        Me.RefreshButton.Size = New System.Drawing.Size(74, 22)
        Me.RefreshButton.TabIndex = 4
        Me.RefreshButton.Text = "&Refresh"
        Me.RefreshButton.UseVisualStyleBackColor = True
        Me.RefreshButton.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(5, 326)
        Me.CloseButton.Name = "btnClose"
        Me.CloseButton.Size = New System.Drawing.Size(74, 22)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        Me.CloseButton.Visible = False
        '
        'LogGrid
        '
        Me.LogGrid.AllowUserToAddRows = False
        Me.LogGrid.AllowUserToDeleteRows = False
        Me.LogGrid.AllowUserToOrderColumns = True
        Me.LogGrid.AllowUserToResizeRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LogGrid.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.LogGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.LogGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TimeColumn, Me.FavoriteColumn, Me.UpdatedColumn, Me.DescriptionColumn})
        Me.LogGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.LogGrid.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.LogGrid.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.LogGrid.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LogGrid.GridStyles.StyleDataCells = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LogGrid.GridStyles.StyleRow = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.LogGrid.HideOuterBorders = True
        Me.LogGrid.Location = New System.Drawing.Point(0, 49)
        Me.LogGrid.Name = "dgvLogs"
        Me.LogGrid.ReadOnly = True
        Me.LogGrid.RowHeadersWidth = 20
        Me.LogGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LogGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LogGrid.Size = New System.Drawing.Size(861, 545)
        Me.LogGrid.TabIndex = 2
        '
        'TimeColumn
        '
        Me.TimeColumn.Frozen = True
        Me.TimeColumn.HeaderText = "Time"
        Me.TimeColumn.Name = "colTime"
        Me.TimeColumn.ReadOnly = True
        Me.TimeColumn.Width = 100
        '
        'FavoriteColumn
        '
        Me.FavoriteColumn.Frozen = True
        Me.FavoriteColumn.HeaderText = "Favorite"
        Me.FavoriteColumn.Name = "colFavorite"
        Me.FavoriteColumn.ReadOnly = True
        Me.FavoriteColumn.Width = 300
        '
        'UpdatedColumn
        '
        Me.UpdatedColumn.HeaderText = "Updated"
        Me.UpdatedColumn.Name = "colUpdated"
        Me.UpdatedColumn.ReadOnly = True
        Me.UpdatedColumn.Width = 120
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.HeaderText = "Description"
        Me.DescriptionColumn.Name = "colDesc"
        Me.DescriptionColumn.ReadOnly = True
        Me.DescriptionColumn.Width = 300
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogFileLabel, Me.LogFilesComboBox, Me.SaveAsToolButton, Me.ToolSeparatorOne, Me.PrintToolButton, Me.PrintPreviewToolButton, Me.ToolSeparatorTwo, Me.RefreshToolButton, Me.ToolSeparatorThree, Me.CloseToolButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "tspMain"
        Me.MainToolStrip.Size = New System.Drawing.Size(861, 25)
        Me.MainToolStrip.TabIndex = 1
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'LogFileLabel
        '
        Me.LogFileLabel.Name = "lblLogFile"
        Me.LogFileLabel.Size = New System.Drawing.Size(82, 22)
        Me.LogFileLabel.Text = "Available logs:"
        '
        'LogFilesComboBox
        '
        Me.LogFilesComboBox.Name = "cmbLogFiles"
        Me.LogFilesComboBox.Size = New System.Drawing.Size(200, 25)
        '
        'SaveAsToolButton
        '
        Me.SaveAsToolButton.Enabled = False
        Me.SaveAsToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveAsToolButton.Name = "tsbSaveAs"
        Me.SaveAsToolButton.Size = New System.Drawing.Size(74, 22)
        Me.SaveAsToolButton.Text = "Save &As"
        Me.SaveAsToolButton.ToolTipText = "Save As"
        '
        'ToolSeparatorOne
        '
        Me.ToolSeparatorOne.Name = "tss1"
        Me.ToolSeparatorOne.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolButton
        '
        Me.PrintToolButton.Enabled = False
        Me.PrintToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolButton.Name = "tsbPrint"
        Me.PrintToolButton.Size = New System.Drawing.Size(59, 22)
        Me.PrintToolButton.Text = "&Print"
        Me.PrintToolButton.ToolTipText = "&Print"
        '
        'PrintPreviewToolButton
        '
        Me.PrintPreviewToolButton.Enabled = False
        Me.PrintPreviewToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolButton.Name = "tsbPrintPreview"
        Me.PrintPreviewToolButton.Size = New System.Drawing.Size(80, 22)
        Me.PrintPreviewToolButton.Text = "&Prnt Pre"
        Me.PrintPreviewToolButton.ToolTipText = "Print Prev&iew"
        '
        'ToolSeparatorTwo
        '
        Me.ToolSeparatorTwo.Name = "tss2"
        Me.ToolSeparatorTwo.Size = New System.Drawing.Size(6, 25)
        '
        'RefreshToolButton
        '
        Me.RefreshToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshToolButton.Name = "tsbRefresh"
        Me.RefreshToolButton.Size = New System.Drawing.Size(80, 22)
        Me.RefreshToolButton.Text = "&Refresh"
        '
        'ToolSeparatorThree
        '
        Me.ToolSeparatorThree.Name = "tss3"
        Me.ToolSeparatorThree.Size = New System.Drawing.Size(6, 25)
        '
        'CloseToolButton
        '
        Me.CloseToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseToolButton.Name = "tsbClose"
        Me.CloseToolButton.Size = New System.Drawing.Size(40, 22)
        Me.CloseToolButton.Text = "Close"
        '
        'StatusBar
        '
        Me.StatusBar.AutoSize = False
        Me.StatusBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileStatusLabel, Me.NoLinesLabel, Me.NoErrorLabel, Me.NoUpdatedLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 594)
        Me.StatusBar.Name = "sspMain"
        Me.StatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusBar.Size = New System.Drawing.Size(861, 22)
        Me.StatusBar.TabIndex = 5
        Me.StatusBar.Text = "StatusStrip1"
        '
        'FileStatusLabel
        '
        Me.FileStatusLabel.AutoSize = False
        Me.FileStatusLabel.Name = "lblFile"
        Me.FileStatusLabel.Size = New System.Drawing.Size(250, 17)
        Me.FileStatusLabel.Text = "No file selected"
        Me.FileStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NoLinesLabel
        '
        Me.NoLinesLabel.AutoSize = False
        Me.NoLinesLabel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NoLinesLabel.Name = "lblNoLines"
        Me.NoLinesLabel.Size = New System.Drawing.Size(140, 17)
        Me.NoLinesLabel.Text = "No favorites sent: 0"
        Me.NoLinesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoErrorLabel
        '
        Me.NoErrorLabel.AutoSize = False
        Me.NoErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.NoErrorLabel.Name = "lblNoError"
        Me.NoErrorLabel.Size = New System.Drawing.Size(140, 17)
        Me.NoErrorLabel.Text = "No errors: 0"
        Me.NoErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoUpdatedLabel
        '
        Me.NoUpdatedLabel.AutoSize = False
        Me.NoUpdatedLabel.ForeColor = System.Drawing.Color.Green
        Me.NoUpdatedLabel.Name = "lblNoUpdated"
        Me.NoUpdatedLabel.Size = New System.Drawing.Size(140, 17)
        Me.NoUpdatedLabel.Text = "No updated: 0"
        Me.NoUpdatedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuBar
        '
        Me.MenuBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainFileMenuItem, Me.MainEditMenuItem})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "mspMain"
        Me.MenuBar.Size = New System.Drawing.Size(861, 24)
        Me.MenuBar.TabIndex = 0
        Me.MenuBar.Text = "MenuStrip1"
        '
        'MainFileMenuItem
        '
        Me.MainFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileOpenMenuItem, Me.FileSeparatorOne, Me.SaveAsMenuItem, Me.FileSeparatorTwo, Me.PrintMenuItem, Me.PrintPreviewMenuItem, Me.FileSeparatorThree, Me.FileRefreshMenuItem, Me.ToolSeparatorFour, Me.CloseMenuItem})
        Me.MainFileMenuItem.Name = "mnuMainFile"
        Me.MainFileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.MainFileMenuItem.Text = "&File"
        '
        'FileOpenMenuItem
        '
        Me.FileOpenMenuItem.Name = "mnuFileOpen"
        Me.FileOpenMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.FileOpenMenuItem.Text = "&Open log file"
        '
        'FileSeparatorOne
        '
        Me.FileSeparatorOne.Name = "mnuFileSep1"
        Me.FileSeparatorOne.Size = New System.Drawing.Size(181, 6)
        '
        'SaveAsMenuItem
        '
        Me.SaveAsMenuItem.Enabled = False
        Me.SaveAsMenuItem.Name = "mnuFileSaveAs"
        Me.SaveAsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAsMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SaveAsMenuItem.Text = "Save &As ..."
        '
        'FileSeparatorTwo
        '
        Me.FileSeparatorTwo.Name = "mnuFileSep2"
        Me.FileSeparatorTwo.Size = New System.Drawing.Size(181, 6)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Enabled = False
        Me.PrintMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintMenuItem.Name = "mnuFilePrint"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PrintMenuItem.Text = "&Print ..."
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Enabled = False
        Me.PrintPreviewMenuItem.Name = "mnuFilePrintPreview"
        Me.PrintPreviewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PrintPreviewMenuItem.Text = "Print Pre&view"
        '
        'FileSeparatorThree
        '
        Me.FileSeparatorThree.Name = "mnuFileSep3"
        Me.FileSeparatorThree.Size = New System.Drawing.Size(181, 6)
        '
        'FileRefreshMenuItem
        '
        Me.FileRefreshMenuItem.Name = "mnuFileRefresh"
        Me.FileRefreshMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.FileRefreshMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.FileRefreshMenuItem.Text = "&Refresh"
        '
        'ToolSeparatorFour
        '
        Me.ToolSeparatorFour.Name = "ToolStripSeparator1"
        Me.ToolSeparatorFour.Size = New System.Drawing.Size(181, 6)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "mnuFileClose"
        Me.CloseMenuItem.ShortcutKeyDisplayString = "Ctrl+W"
        Me.CloseMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.CloseMenuItem.Text = "Close"
        '
        'MainEditMenuItem
        '
        Me.MainEditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.EditSeparator, Me.SelectAllMenuItem})
        Me.MainEditMenuItem.Name = "mnuMainEdit"
        Me.MainEditMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.MainEditMenuItem.Text = "Edit"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Enabled = False
        Me.CopyMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyMenuItem.Name = "mnuEditCopy"
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'EditSeparator
        '
        Me.EditSeparator.Name = "mnuEditSep"
        Me.EditSeparator.Size = New System.Drawing.Size(141, 6)
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Enabled = False
        Me.SelectAllMenuItem.Name = "mnuEditSelectAll"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.SelectAllMenuItem.Text = "Select All"
        '
        'PrintDialogBox
        '
        Me.PrintDialogBox.UseEXDialog = True
        '
        'SaveFileDialogBox
        '
        '
        'LogPrintDocument
        '
        '
        'LogFilesWatcher
        '
        Me.LogFilesWatcher.EnableRaisingEvents = True
        Me.LogFilesWatcher.Filter = "*.log"
        Me.LogFilesWatcher.SynchronizingObject = Me
        '
        'frmLogViewer
        '
        Me.AcceptButton = Me.RefreshButton
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(861, 616)
        Me.Controls.Add(Me.MainPanel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuBar
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log viewer"
        Me.TextExtra = "App log viewer"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        CType(Me.LogFilesWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents FileSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents LogGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents PrintToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveAsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogFileLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LogFilesComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FileStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FileOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialogBox As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialogBox As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LogPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents CloseToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NoLinesLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NoUpdatedLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NoErrorLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintPreviewToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents FileRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparatorFour As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogFilesWatcher As System.IO.FileSystemWatcher
    Friend WithEvents TimeColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents FavoriteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
