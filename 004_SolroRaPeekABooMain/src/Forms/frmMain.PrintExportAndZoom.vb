' Declares the controls and components of the main Krypton form as Friend WithEvents fields:
' ribbon groups and buttons for community, bookmarks, tools, help and thumbnail zoom, print and
' export option menus, a file-system watcher, a background worker and a toolbar for viewing and
' printing a previous web page. Because they are WithEvents, any method in the partial class can
' handle their events with a Handles clause. Each field is Nothing until an instance is assigned,
' so those handlers run only after assignment. Assigning a new instance moves the handlers from
' the old object to the new one.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.Controls.DataViewColumns

Namespace Forms
	Partial Public Class frmMain
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

        Friend WithEvents _communityAddButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _favoriteNewFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' Going by the field types, the new-bookmark and new-folder actions exist as three kinds
        ''' of control: these menu items, the ribbon buttons below, and the quick access toolbar
        ''' buttons after them.
        ''' </summary>
        Friend WithEvents _favoriteNewBookmarkMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents _bookmarksRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents _favoriteNewBookmarkButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _favoriteNewFolderButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        ''' <summary>
        ''' KryptonRibbonQATButton places an item in the ribbon's quick access toolbar rather than
        ''' inside a ribbon group.
        ''' </summary>
        Friend WithEvents _quickAccessFavoriteNewBookmarkButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
        Friend WithEvents _quickAccessFavoriteNewFolderButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonQATButton
        Friend WithEvents _optionsToolsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents _optionsToolsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents _optionsToolsReindexButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        ''' <summary>
        ''' FileSystemWatcher raises its events on a thread-pool thread unless SynchronizingObject
        ''' is set, so handlers that touch controls may need to marshal back to the form's thread.
        ''' </summary>
        Friend WithEvents _imageFilesWatcher As System.IO.FileSystemWatcher
        Friend WithEvents _optionsMhtMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents _recentListUpdatedContextMenuItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Friend WithEvents _utilityReIndexItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Friend WithEvents _contextSeparator2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
        Friend WithEvents _communityTopWebSitesRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents _topWebSitesRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
        Friend WithEvents _communityTopWebSitesButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _helpPurchaseRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        Friend WithEvents _helpUpgradeButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _communityLearnMoreButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _notesGetButton As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Friend WithEvents _webSeparator7 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents _currentWebSearchLabel As System.Windows.Forms.ToolStripLabel
        Friend WithEvents _currentWebSearchComboBox As System.Windows.Forms.ToolStripComboBox
        Friend WithEvents _currentWebFindButton As System.Windows.Forms.ToolStripButton
        ''' <summary>
        ''' The print and export buttons sit alongside the two Krypton context menus declared below,
        ''' each of which opens with a heading followed by radio-button choices.
        ''' </summary>
        Friend WithEvents _favoritePrintOptionsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _favoriteExportButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
        Friend WithEvents _printOptionsContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Friend WithEvents _printOptionsHeading As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
        ''' <summary>
        ''' The print menu offers two radio choices, standard and detail, under one heading.
        ''' </summary>
        Friend WithEvents _printOptionStandardRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        Friend WithEvents _printOptionDetailRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        ''' <summary>
        ''' RatingColumn comes from the imported SolroRa.Controls.DataViewColumns namespace rather
        ''' than from Krypton.
        ''' </summary>
        Friend WithEvents _starRatingColumn As SolroRa.Controls.DataViewColumns.RatingColumn
        Friend WithEvents _exportOptionsContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Friend WithEvents _exportOptionsHeading As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
        ''' <summary>
        ''' The export menu holds only one radio option, HTML.
        ''' </summary>
        Friend WithEvents _exportOptionHtmlRadioButton As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
        Friend WithEvents _favoriteEditContextMenu As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents _editPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' BackgroundWorker runs DoWork on a thread-pool thread. ProgressChanged and
        ''' RunWorkerCompleted are raised through the synchronization context of the thread that
        ''' called RunWorkerAsync. Calling RunWorkerAsync while IsBusy is true throws
        ''' InvalidOperationException.
        ''' </summary>
        Friend WithEvents _syncServicesWorker As System.ComponentModel.BackgroundWorker
        Friend WithEvents _viewThumbnailZoomRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
        ''' <summary>
        ''' The custom-control group item lets the ribbon host an ordinary control, here the zoom
        ''' slider declared next, with the label beside it.
        ''' </summary>
        Friend WithEvents _zoomLevelRibbonGroupCustomControl As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupCustomControl
        Friend WithEvents _thumbnailZoomBSlider As SolroRa.ControlsV.KryptonSlider
        Friend WithEvents _zoomLabel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel
        Friend WithEvents _viewThumbnailRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
        ''' <summary>
        ''' This is a standard Windows Forms ToolStrip, not a Krypton control. Separators split its
        ''' buttons into three sets: view modes (normal, fit height, fit width), zoom in and out,
        ''' and print and print preview.
        ''' </summary>
        Friend WithEvents _previousWebBrowserToolStrip As System.Windows.Forms.ToolStrip
        Friend WithEvents _previousWebHeadingLabel As System.Windows.Forms.ToolStripLabel
        Friend WithEvents _previousWebNormalButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _previousWebFitHeightButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _previousWebFitWidthButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _webSeparator3 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents _previousWebZoomInButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _previousWebZoomOutButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _webSeparator4 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents _previousWebPrintButton As System.Windows.Forms.ToolStripButton
        Friend WithEvents _previousWebPrintPreviewButton As System.Windows.Forms.ToolStripButton
    End Class
End Namespace
