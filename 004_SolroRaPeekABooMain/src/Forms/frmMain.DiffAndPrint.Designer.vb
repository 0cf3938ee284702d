Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.ControlsV

Namespace Forms
Partial Class frmMain
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Friend WithEvents _browserMainSplitContainer As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
	Friend WithEvents _textDiffDataGridView As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
	Friend WithEvents _textFilterToolStrip As System.Windows.Forms.ToolStrip
	Friend WithEvents _filtersLabel As System.Windows.Forms.ToolStripLabel
	Friend WithEvents _filterDeleteButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents _filterAddToButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents _filterReplacedButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents _filterNoChangeButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _differenceTotalLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _favoritePageChangesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoritePageChangesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _closeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _communityRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents _communityTotalLabel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel
    Friend WithEvents _communityMembersLabel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel
    Friend WithEvents _notificationWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _office2003Palette As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents _printToContextMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents _printToItemContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _printToPreviewContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _communitySitesLabel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel
    Friend WithEvents _quickAccessFavoriteUpdateButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
    Friend WithEvents _quickAccessFavoriteChangesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
    Friend WithEvents _separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _printDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents _printDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents _contextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents _recentListContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _recentListContextMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents _recentListChangedContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _recentListPopularContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _recentListHistoryContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _viewFullScreenButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _themeRibbonGroupGallery As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupGallery
    Friend WithEvents _themesImageList As System.Windows.Forms.ImageList
    Friend WithEvents _office2007GalleryRange As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents _vistaGalleryRange As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents _otherGalleryRange As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents _testErrorsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _columnsContentChangeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _changeColumn As SolroRa.ControlsV.DataGridViewProgressColumn
    Friend WithEvents _optionsDialogsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _showOptionDialogButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _favoriteOptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsUpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsNotifyChangesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsSyncMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsTextChangeComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents _separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _optionsDeadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsSecurityRequiredMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsSoftErrorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _displayRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteViewThumbnailButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteViewDetailsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteViewCarouselButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
End Class
End Namespace
