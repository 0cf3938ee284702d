Namespace Forms
Partial Public Class frmMain
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	#Region " Component Designer Generated Code "
	''' <summary>
	''' This is a separate worker from syncServicesWorker, so a backup and a sync can run at the
	''' same time. Any state both of them touch must allow for that.
	''' </summary>
	Friend WithEvents _backupWorker As System.ComponentModel.BackgroundWorker
	Friend WithEvents _utilitySyncLibraryItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
	Friend WithEvents _utilitySyncAccountItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
	Friend WithEvents _mhtmlFilesWatcher As System.IO.FileSystemWatcher
	Friend WithEvents _previewByUrlRadioButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupRadioButton
	Friend WithEvents _selectedColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
	Friend WithEvents _pageIconColumn As System.Windows.Forms.DataGridViewImageColumn
	Friend WithEvents _pageNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageWebSiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageUrlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageContentChangedColumn As SolroRa.ControlsV.DataGridViewProgressColumn
	Friend WithEvents _pageVisitedCountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageLastVisitedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageLastUpdatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageCreatedOnColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageDirectoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageStarRatingColumn As SolroRa.Controls.DataViewColumns.RatingColumn
	Friend WithEvents _pageIsUpdatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageSiteLocationColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageIsDeadColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageRequiredSecurityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageSoftErrorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _pageOrderColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _columnsSelectMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents _selectAllButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
	Friend WithEvents _selectDuplicatesButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
	Friend WithEvents _contextMenuSeparator3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
	Friend WithEvents _utilityViewLogsItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
	Friend WithEvents _contextMenuSeparator2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
	Friend WithEvents _remoteSyncWorker As System.ComponentModel.BackgroundWorker
	Friend WithEvents _communityStatsRibbonGroup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
	Friend WithEvents _communityUserGroupRibbonGroupTriple As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
	Friend WithEvents _communityUserCreateButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
	Friend WithEvents _communityUserLoginButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
	Friend WithEvents _browserStopTimer As System.Windows.Forms.Timer
	Friend WithEvents _mainNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
	Friend WithEvents _managePage As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents _duplicatesPage As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents _deadPage As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents _searchPage As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents _searchDataGridView As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
	Friend WithEvents _searchColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _matchesColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _urlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents _searchPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents _searchComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
	Friend WithEvents _indexedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents _searchTitleCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _useRegExCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _wildcardsCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _searchHtmlCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _searchNotesCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _searchWholeWordCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _searchCaseCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents _bookmarkSettingsNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
	Friend WithEvents _notesPage As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents _favoriteNotificationButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
	Friend WithEvents _office2010GalleryRange As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
	Friend WithEvents _appMenuHideButton As ComponentFactory.Krypton.Ribbon.ButtonSpecAppMenu
	Friend WithEvents _notesTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	#End Region
End Class
End Namespace
