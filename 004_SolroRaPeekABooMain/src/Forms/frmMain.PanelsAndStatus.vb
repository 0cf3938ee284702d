Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents _starPictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents _starPictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents _starPictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents _thumbPreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _previewPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _gridListPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _browserPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _thumbnailViewerPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _mainRightPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Windows Forms controls are not thread-safe. These Friend fields are reachable from anywhere
    ''' in the assembly, but must only be touched on the UI thread.
    ''' </summary>
    Friend WithEvents _statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents _superToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents _deadLinksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _duplicatesStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _bookmarksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _syncBookmarksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _currentWebBrowser As SolroRa.WebBrowserEx.Controls.ExtendedWebBrowser
    Friend WithEvents _linksDataGridView As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    ''' <summary>
    ''' The HelpProvider shows help for a control on F1 only after a help string or topic is set for
    ''' that control.
    ''' </summary>
    Friend WithEvents _helpProvider As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' The column menu items show in the menu only once they are added to the Items of
    ''' columnsContextMenu.
    ''' </summary>
    Friend WithEvents _columnsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _columnsNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsIconMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsWebSiteNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsUrlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsVisitedCountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsLastVisitedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsLastUpdatedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsCreatedOnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsDirectoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsStarRatingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsUpdatedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsSiteLocationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsPageIsDeadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _folderHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _noImageLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _thumbnailFlowPanel As SolroRa.Controls.ThumbnailViewer.ThumbnailFlowLayoutPanel
    Friend WithEvents _networkStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _columnsSecurityRequiredMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _columnsSoftErrorMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ribbon nests tab, then group, then triple, then buttons. A KryptonRibbonGroupTriple
    ''' holds at most three items, so a fourth command in a group needs another triple.
    ''' </summary>
    Friend WithEvents _mainRibbon As ComponentFactory.Krypton.Ribbon.KryptonRibbon
    Friend WithEvents _bookmarksRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents _commandsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _commandsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteOpenButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteDeleteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteRenameButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _actionsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _actionsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteUpdatePageButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _optionsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _optionsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteScheduleButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteAddNotesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
End Class
End Namespace
