Namespace Forms
Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents _dockingManager As ComponentFactory.Krypton.Docking.KryptonDockingManager
    Friend WithEvents _dockableWorkspace As ComponentFactory.Krypton.Docking.KryptonDockableWorkspace
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _bookmarksTreeToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _viewByFolderButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _viewByAtoZButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _viewByWebSiteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _bookmarkTreePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _sortByLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _bookmarkDetailsPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _nameHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchComboButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _searchAdvancedButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _ribbonSeparator1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupSeparator
    Friend WithEvents _layoutRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _viewResetLayoutButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _nameTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents _starRatingPanel As System.Windows.Forms.Panel
    Friend WithEvents _detailsTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents _notesTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents _bookmarksTreeView As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents _remoteRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents _remoteUserRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _remoteRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _remoteUserCreateButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _remoteUserLoginButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _remoteDeleteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewByTagsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _viewByMultiSelectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _sortByTagsRadioButton As SolroRa.ControlsV.ToolStripRadioButtonMenuItem
    Friend WithEvents _sortByRibbonGroupTriple2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteSortByTagsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _tagsPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _tagsTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _tagsHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents _tagsSaveButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _tagsUndoButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cloudTags As PageListControl
    Friend WithEvents _carouselPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _carouselElementHost As System.Windows.Forms.Integration.ElementHost
    Friend WithEvents _viewViewCarouselButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _syncWithMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _syncWithIeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _syncWithFirefoxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _syncWithChromeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _favoriteSyncWithButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _separator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _syncWithAccountItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
