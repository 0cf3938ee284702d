Namespace Forms
Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents _searchWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _usbSyncWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _updateAllBookmarksWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _updateBookmarkWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _columnsButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _previewDefaultButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _previewHeightButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _previewWidthButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _optionsCheckSet As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents _deadDateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _deadNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _searchNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _favoriteContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _testSyncFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _shortCutsWatcher As System.IO.FileSystemWatcher
    Friend WithEvents _bookmarkContentsGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents _trayNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents _kryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents _lastUpdatedHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lastVisitedHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pageUpdateStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _savedOnHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _siteLocationLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _statusHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _changeStatusLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _timesVisitedHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _urlHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _webSiteHeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _busyLoadingCircle As SolroRa.Controls.LoadingCircleToolStripMenuItem
    Friend WithEvents _usbBusyLoadingCircle As SolroRa.Controls.LoadingCircleToolStripMenuItem
    Friend WithEvents _scheduleLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _favoriteAddNotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _closeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoriteDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoriteEditCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoriteEditCutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoriteEditPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoriteOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _favoritePropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _favoriteScheduleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sortByMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sortByAtoZRadioButton As SolroRa.ControlsV.ToolStripRadioButtonMenuItem
    Friend WithEvents _sortByFolderRadioButton As SolroRa.ControlsV.ToolStripRadioButtonMenuItem
    Friend WithEvents _sortBySiteNameRadioButton As SolroRa.ControlsV.ToolStripRadioButtonMenuItem
    Friend WithEvents _favoriteUpdatePageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _updatesProgressBar As SolroRa.ControlsV.ProgressBarEx
    Friend WithEvents _previewPictureBox As PictureBox
    Friend WithEvents _starPictureBox1 As PictureBox
    ''' <summary>
    ''' These fields are WithEvents so handlers can bind with Handles clauses. Assigning a new
    ''' control to one moves those handlers onto the new instance and off the old one. Renaming a
    ''' field means updating every Handles clause that names it.
    ''' </summary>
    Friend WithEvents _starPictureBox2 As PictureBox
End Class
End Namespace
