Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' These fields are WithEvents so handlers can bind with Handles clauses. Assigning a new
    ''' control to one moves those handlers onto the new instance and off the old one. Renaming a
    ''' field means updating every Handles clause that names it.
    ''' </summary>
    Friend WithEvents starPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents starPictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents starPictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents starPictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents thumbPreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents previewPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents gridListPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents browserPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents thumbnailViewerPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents mainRightPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Windows Forms controls are not thread-safe. These Friend fields are reachable from anywhere
    ''' in the assembly, but must only be touched on the UI thread.
    ''' </summary>
    Friend WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents superToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents deadLinksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents duplicatesStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bookmarksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents syncBookmarksStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents currentWebBrowser As SolroRa.WebBrowserEx.Controls.ExtendedWebBrowser
    Friend WithEvents linksDataGridView As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    ''' <summary>
    ''' The HelpProvider shows help for a control on F1 only after a help string or topic is set for
    ''' that control.
    ''' </summary>
    Friend WithEvents helpProvider As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' The column menu items show in the menu only once they are added to the Items of
    ''' columnsContextMenu.
    ''' </summary>
    Friend WithEvents columnsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents columnsNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsIconMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsWebSiteNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsUrlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsVisitedCountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsLastVisitedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsLastUpdatedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsCreatedOnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsDirectoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsStarRatingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsUpdatedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsSiteLocationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsPageIsDeadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents folderHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents noImageLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents thumbnailFlowPanel As SolroRa.Controls.ThumbnailViewer.ThumbnailFlowLayoutPanel
    Friend WithEvents networkStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents columnsSecurityRequiredMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnsSoftErrorMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ribbon nests tab, then group, then triple, then buttons. A KryptonRibbonGroupTriple
    ''' holds at most three items, so a fourth command in a group needs another triple.
    ''' </summary>
    Friend WithEvents mainRibbon As ComponentFactory.Krypton.Ribbon.KryptonRibbon
    Friend WithEvents bookmarksRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents commandsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents commandsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents favoriteOpenButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents favoriteDeleteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents favoriteRenameButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents actionsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents actionsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents favoriteUpdatePageButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents optionsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents optionsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents favoriteScheduleButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents favoriteAddNotesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents printingRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
End Class
End Namespace
