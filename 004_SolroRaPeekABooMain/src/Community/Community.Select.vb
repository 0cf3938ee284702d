Namespace Community


Partial Class frmCommunitySelect
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Each control is declared WithEvents so that methods whose Handles clauses name it are wired
    ''' up. Assigning a new instance to one of these fields detaches those handlers from the old
    ''' control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents _hostPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _mainToolTip As SolroRa.ControlsV.SuperToolTip
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _mainNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents _libraryPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _librarySearchHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents _librarySelectionHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents _topSitesPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _personalPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _personalSelectHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents _selectAllButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _selectNoneButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _viewFolderButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _viewAtoZButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _viewWebSiteButton As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents _stopUpdateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _descriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _headingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents _cancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _updateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _topWsLinksColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents _topWsCountryColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents _topWsCategoriesColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents _topWsSelectColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents _librarySelectedContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents _librarySearchRegionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _libraryDisplayColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _librarySearchCriteriaColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents _librarySearchNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _librarySearchContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents _allRegionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _librarySearchGrid As SolroRa.Controls.OutlookStyleControls.OutlookGrid
    Friend WithEvents _librarySearchToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _librarySearchTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents _librarySearchButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _libraryRegionSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents _toolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _criteriaAddButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _searchBusyMenuItem As SolroRa.Controls.LoadingCircleToolStripMenuItem
    Friend WithEvents _librarySelectedGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents _librarySelectedToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _libraryRemoveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _topWebsitesHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents _instructionsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _topWebSiteGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents _bookmarksTreeView As SolroRa.EntrySet.Lists.TreeView
    Friend WithEvents _treeViewImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' This runs on the finalizer thread only if the form was never disposed. Passing False tells
    ''' the Dispose override it is not being called from Dispose(), so it must not touch other
    ''' managed objects such as the controls above.
    ''' </summary>
    Protected Overrides Sub Finalize()
        ' Any exception from the cleanup is caught here so that the base finalizer still runs. An
        ' exception escaping a finalizer would end the process.
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
        ' This is called last, after this class has released its own resources, which is the usual
        ' finalizer order.
        MyBase.Finalize()
    End Sub
End Class

End Namespace
