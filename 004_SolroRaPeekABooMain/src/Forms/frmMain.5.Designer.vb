Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.WebBrowserEx.Controls

Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents viewDisplayViewRibbonGroupTriple As KryptonRibbonGroupTriple
    Friend WithEvents viewViewThumbnailButton As KryptonRibbonGroupButton
    Friend WithEvents viewViewDetailsButton As KryptonRibbonGroupButton
    Friend WithEvents updateOptionsContextMenu As KryptonContextMenu
    Friend WithEvents updateOptionsHeading As KryptonContextMenuHeading
    Friend WithEvents updateNotifyRadioButton As KryptonContextMenuRadioButton
    Friend WithEvents updateSilentRadioButton As KryptonContextMenuRadioButton
    Friend WithEvents syncAllContextMenu As KryptonContextMenu
    Friend WithEvents syncSocialBookmarksHeading As KryptonContextMenuHeading
    Friend WithEvents syncSocialItems As KryptonContextMenuItems
    Friend WithEvents syncUsbDrivesHeading As KryptonContextMenuHeading
    Friend WithEvents syncUsbItems As KryptonContextMenuItems
    Friend WithEvents syncConfigureHeading As KryptonContextMenuHeading
    Friend WithEvents syncConfigureItems As KryptonContextMenuItems
    Friend WithEvents syncEditSocialItem As KryptonContextMenuItem
    Friend WithEvents notesPanel As KryptonPanel
    Friend WithEvents notesHeader As KryptonHeader
    Friend WithEvents notesSaveButton As ButtonSpecAny
    Friend WithEvents notesUndoButton As ButtonSpecAny
    Friend WithEvents utilitiesContextMenuItem As KryptonContextMenuItem
    Friend WithEvents utilityItems As KryptonContextMenuItems
    Friend WithEvents utilityBackupItem As KryptonContextMenuItem
    Friend WithEvents utilityRestoreItem As KryptonContextMenuItem
    Friend WithEvents utilitySeparator1 As KryptonContextMenuSeparator
    Friend WithEvents utilitySyncUsbItem As KryptonContextMenuItem
    Friend WithEvents thumbnailZoomSliderBar As SolroRa.ControlsV.KryptonSliderBar
    Friend WithEvents remoteBookmarksRibbonGroup As KryptonRibbonGroup
    Friend WithEvents communityUserRibbonGroup As KryptonRibbonGroup
    Friend WithEvents communityStatsRibbonGroupLines As KryptonRibbonGroupLines
    Friend WithEvents favoriteTotalLabel As KryptonRibbonGroupLabel
    Friend WithEvents favoriteDateLabel As KryptonRibbonGroupLabel
    Friend WithEvents communitySyncRibbonGroupTriple As KryptonRibbonGroupTriple
    Friend WithEvents remoteSyncAccountButton As KryptonRibbonGroupButton
    Friend WithEvents remoteAccountSelectButton As KryptonRibbonGroupButton
    Friend WithEvents quickAccessFavoriteHideButton As KryptonRibbonQATButton
    Friend WithEvents webBrowserSplitContainer As KryptonSplitContainer
    Friend WithEvents previousWebBrowser As ExtendedWebBrowser
    Friend WithEvents currentWebBrowserToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents currentWebHeadingLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents currentWebNormalButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebFitHeightButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents webSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents currentWebFitWidthButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebZoomInButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents webSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents currentWebZoomOutButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebPrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebPrintPreviewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents textLineColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents textPreviousColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents webSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents currentWebBackButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebForwardButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents webSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents currentWebBookmarkPreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents currentWebBookmarkNextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents syncRemoteContextMenu As KryptonContextMenu
    Friend WithEvents syncBookmarksHeading As KryptonContextMenuHeading
    Friend WithEvents syncBookmarksItems As KryptonContextMenuItems

End Class
End Namespace
