Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.WebBrowserEx.Controls

Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents _viewDisplayViewRibbonGroupTriple As KryptonRibbonGroupTriple
    Friend WithEvents _viewViewThumbnailButton As KryptonRibbonGroupButton
    Friend WithEvents _viewViewDetailsButton As KryptonRibbonGroupButton
    Friend WithEvents _updateOptionsContextMenu As KryptonContextMenu
    Friend WithEvents _updateOptionsHeading As KryptonContextMenuHeading
    Friend WithEvents _updateNotifyRadioButton As KryptonContextMenuRadioButton
    Friend WithEvents _updateSilentRadioButton As KryptonContextMenuRadioButton
    Friend WithEvents _syncAllContextMenu As KryptonContextMenu
    Friend WithEvents _syncSocialBookmarksHeading As KryptonContextMenuHeading
    Friend WithEvents _syncSocialItems As KryptonContextMenuItems
    Friend WithEvents _syncUsbDrivesHeading As KryptonContextMenuHeading
    Friend WithEvents _syncUsbItems As KryptonContextMenuItems
    Friend WithEvents _syncConfigureHeading As KryptonContextMenuHeading
    Friend WithEvents _syncConfigureItems As KryptonContextMenuItems
    Friend WithEvents _syncEditSocialItem As KryptonContextMenuItem
    Friend WithEvents _notesPanel As KryptonPanel
    Friend WithEvents _notesHeader As KryptonHeader
    Friend WithEvents _notesSaveButton As ButtonSpecAny
    Friend WithEvents _notesUndoButton As ButtonSpecAny
    Friend WithEvents _utilitiesContextMenuItem As KryptonContextMenuItem
    Friend WithEvents _utilityItems As KryptonContextMenuItems
    Friend WithEvents _utilityBackupItem As KryptonContextMenuItem
    Friend WithEvents _utilityRestoreItem As KryptonContextMenuItem
    Friend WithEvents _utilitySeparator1 As KryptonContextMenuSeparator
    Friend WithEvents _utilitySyncUsbItem As KryptonContextMenuItem
    Friend WithEvents _thumbnailZoomSliderBar As SolroRa.ControlsV.KryptonSliderBar
    Friend WithEvents _remoteBookmarksRibbonGroup As KryptonRibbonGroup
    Friend WithEvents _communityUserRibbonGroup As KryptonRibbonGroup
    Friend WithEvents _communityStatsRibbonGroupLines As KryptonRibbonGroupLines
    Friend WithEvents _favoriteTotalLabel As KryptonRibbonGroupLabel
    Friend WithEvents _favoriteDateLabel As KryptonRibbonGroupLabel
    Friend WithEvents _communitySyncRibbonGroupTriple As KryptonRibbonGroupTriple
    Friend WithEvents _remoteSyncAccountButton As KryptonRibbonGroupButton
    Friend WithEvents _remoteAccountSelectButton As KryptonRibbonGroupButton
    Friend WithEvents _quickAccessFavoriteHideButton As KryptonRibbonQATButton
    Friend WithEvents _webBrowserSplitContainer As KryptonSplitContainer
    Friend WithEvents _previousWebBrowser As ExtendedWebBrowser
    Friend WithEvents _currentWebBrowserToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _currentWebHeadingLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _currentWebNormalButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebFitHeightButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _webSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _currentWebFitWidthButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebZoomInButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _webSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _currentWebZoomOutButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebPrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebPrintPreviewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _textLineColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textPreviousColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _webSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _currentWebBackButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebForwardButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _webSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _currentWebBookmarkPreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _currentWebBookmarkNextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _syncRemoteContextMenu As KryptonContextMenu
    Friend WithEvents _syncBookmarksHeading As KryptonContextMenuHeading
    Friend WithEvents _syncBookmarksItems As KryptonContextMenuItems

End Class
End Namespace
