Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.Controls.DataViewColumns

Namespace Forms
	Partial Public Class frmMain
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

        Friend WithEvents communityAddButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents favoriteNewFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents favoriteNewBookmarkMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents bookmarksRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents favoriteNewBookmarkButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents favoriteNewFolderButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        ''' <summary>
        ''' The quick access buttons are separate objects from the ribbon buttons. A handler must
        ''' list both in its Handles clause to respond to either one.
        ''' </summary>
        Friend WithEvents quickAccessFavoriteNewBookmarkButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
        Friend WithEvents quickAccessFavoriteNewFolderButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
        Friend WithEvents optionsToolsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents optionsToolsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents optionsToolsReindexButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        ''' <summary>
        ''' FileSystemWatcher raises its events on a thread-pool thread unless SynchronizingObject
        ''' is set, so handlers must marshal back to the UI thread before touching controls. One
        ''' change to a file can also arrive as several separate events.
        ''' </summary>
        Friend WithEvents imageFilesWatcher As System.IO.FileSystemWatcher
        Friend WithEvents optionsMhtMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents recentListUpdatedContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Friend WithEvents utilityReIndexItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Friend WithEvents contextSeparator2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
        Friend WithEvents communityTopWebSitesRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents topWebSitesRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents communityTopWebSitesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents helpPurchaseRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents helpUpgradeButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents communityLearnMoreButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents notesGetButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Friend WithEvents webSeparator7 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents currentWebSearchLabel As System.Windows.Forms.ToolStripLabel
        Friend WithEvents currentWebSearchComboBox As System.Windows.Forms.ToolStripComboBox
        Friend WithEvents currentWebFindButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents favoritePrintOptionsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents favoriteExportButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents printOptionsContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Friend WithEvents printOptionsHeading As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
        Friend WithEvents printOptionStandardRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        Friend WithEvents printOptionDetailRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        Friend WithEvents starRatingColumn As SolroRa.Controls.DataViewColumns.RatingColumn
        Friend WithEvents exportOptionsContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Friend WithEvents exportOptionsHeading As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
        Friend WithEvents exportOptionHtmlRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        Friend WithEvents favoriteEditContextMenu As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents editPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' BackgroundWorker runs DoWork on a thread-pool thread. Calling RunWorkerAsync while
        ''' IsBusy is True throws InvalidOperationException, so every start must be guarded.
        ''' ProgressChanged and RunWorkerCompleted return on the UI thread only when RunWorkerAsync
        ''' was called from it.
        ''' </summary>
        Friend WithEvents syncServicesWorker As System.ComponentModel.BackgroundWorker
        Friend WithEvents viewThumbnailZoomRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
        Friend WithEvents zoomLevelRibbonGroupCustomControl As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupCustomControl
        Friend WithEvents thumbnailZoomBSlider As SolroRa.ControlsV.KryptonSlider
        Friend WithEvents zoomLabel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel
        Friend WithEvents viewThumbnailRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents previousWebBrowserToolStrip As System.Windows.Forms.ToolStrip
        Friend WithEvents previousWebHeadingLabel As System.Windows.Forms.ToolStripLabel
        Friend WithEvents previousWebNormalButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents previousWebFitHeightButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents previousWebFitWidthButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents webSeparator3 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents previousWebZoomInButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents previousWebZoomOutButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents webSeparator4 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents previousWebPrintButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents previousWebPrintPreviewButton As System.Windows.Forms.ToolStripButton
        ''' <summary>
        ''' This is a separate worker from syncServicesWorker, so a backup and a sync can run at the
        ''' same time. Any state both of them touch must allow for that.
        ''' </summary>
        Friend WithEvents backupWorker As System.ComponentModel.BackgroundWorker
    End Class
End Namespace
