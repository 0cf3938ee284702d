Namespace Forms
Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
#Region " Windows Form Designer generated code "

    Friend WithEvents _printingRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _printingRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteEmailButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _printingRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents _favoritePrintButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoritePreviewButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _clipboardRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _editRibbonGroupTriple1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteEditPasteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _editRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents _favoriteEditCutButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteEditCopyButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _sortByRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _sortByRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteSortByFolderButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteSortByAtoZButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteSortByWebSiteButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _displayRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _updateRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _updateRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteStartButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteUpdateButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _helpRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents _favoriteHelpButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteQuickStartButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _applicationRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _applicationRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _favoriteWorkOfflineButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _favoriteHideButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents _viewViewRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewViewRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _viewTreeviewPanelButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewDetailsPanelButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewDisplayRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewPreviewByRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewPreviewByRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents _previewByImageRadioButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupRadioButton
    Friend WithEvents _previewByWebArchiveRadioButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupRadioButton
    Friend WithEvents _viewPopupRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewThumbnailHalfButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewThumbnailThirdButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewThumbnailQuarterButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _viewThemeRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewDisplayColumnRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _viewDisplayRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _viewColumnsButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _communityRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents _communityBookmarksRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _communityJoinRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _communityJoinButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _communityActionsRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents _communityInterestButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _communitySyncLibraryButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents _optionsRibbonTab As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents _optionsShowRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents _optionsShowRibbonGroupLines As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
#End Region


End Class
End Namespace
