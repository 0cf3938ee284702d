Namespace Forms
Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents notesTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents dockingManager As ComponentFactory.Krypton.Docking.KryptonDockingManager
    Friend WithEvents dockableWorkspace As ComponentFactory.Krypton.Docking.KryptonDockableWorkspace
    Friend WithEvents mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents bookmarksTreeToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents viewByFolderButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents viewByAtoZButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents viewByWebSiteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents bookmarkTreePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents sortByLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bookmarkDetailsPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents nameHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents searchComboButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents searchAdvancedButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents ribbonSeparator1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupSeparator
    Friend WithEvents layoutRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents viewResetLayoutButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents nameTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents starRatingPanel As System.Windows.Forms.Panel
    Friend WithEvents detailsTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents notesTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bookmarksTreeView As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents remoteRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents remoteUserRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents remoteRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents remoteUserCreateButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents remoteUserLoginButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents remoteDeleteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents viewByTagsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents viewByMultiSelectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sortByTagsRadioButton As SolroRa.ControlsV.ToolStripRadioButtonMenuItem
    Friend WithEvents sortByRibbonGroupTriple2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents favoriteSortByTagsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents tagsPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tagsTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tagsHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents tagsSaveButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tagsUndoButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents cloudTags As PageListControl
    Friend WithEvents carouselPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents carouselElementHost As System.Windows.Forms.Integration.ElementHost
    Friend WithEvents viewViewCarouselButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents syncWithMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents syncWithIeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents syncWithFirefoxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents syncWithChromeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents favoriteSyncWithButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents separator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents syncWithAccountItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
