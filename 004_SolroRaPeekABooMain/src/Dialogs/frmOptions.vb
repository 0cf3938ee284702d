Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Friend WithEvents fields are assigned by the designer code. Renaming one means also
    ''' renaming every Handles clause that refers to it, or those handlers silently stop being
    ''' attached.
    ''' </summary>
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _okButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _cancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _applyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _superToolTip As SolroRa.ControlsV.SuperToolTip
    ''' <summary>
    ''' Kept as a separate instance from _fileLocationDialog, so each dialog keeps its own
    ''' SelectedPath between openings instead of one overwriting the other.
    ''' </summary>
    Friend WithEvents _backupLocationDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _fileLocationDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _settingTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _updatesTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _searchTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _backupTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _advancedTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _servicesTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _settingsPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _line3Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _notificationCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _moveFileLocationButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _baseFileLocationText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblFileLocation As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _previewMenuImagesCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _recentListUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblRecentList As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _changePercentUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _percentChangedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _percentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _showMoveDialogCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _toolTipDelayUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _appearanceHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _startWindowsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _line1Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _thumbnailViewCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _appearanceLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _thumbnailSizeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _themesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _defaultsPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _themesCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _optionsPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _line2Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _appearancePicture As System.Windows.Forms.PictureBox
    Friend WithEvents _optionsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _folderViewCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _defaultsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _folderViewLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _toolTipsDelayLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _secondsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _updatesPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _searchPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _backupPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _advancedPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pnlServices As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _logDetailedCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _intervalDisplayLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _maxWebPageUpdatesUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _maxConcurrentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _clearIeCacheCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _notifyTimeUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _line4aEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _purgeCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _scheduleHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _updateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _updatePicture As System.Windows.Forms.PictureBox
    Friend WithEvents _pixels2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pixelsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _intervalCheckButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _line4Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _intervalCheckText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _maxHeightLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _maxWidthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _sizesPicture As System.Windows.Forms.PictureBox
    Friend WithEvents chkLogUpdate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _sizeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _logFilesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _line3bEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _line6Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _minutesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _notificationsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _notifyTimeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _notifyPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _maxHeightUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _maxWidthUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _searchTitleCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _wildcardsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _searchChangeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _line5Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _useRegExCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _searchLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchSectionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchHtmlCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _searchPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _searchNotesCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _searchCaseCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _searchWholeWordCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _backupProLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupScheduleButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _backupFolderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _backupIntervalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupScheduleText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _backupScheduleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupLocationText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _backupLocationLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupRestoreButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _backupRestoreLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _line9Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _restoreLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _restorePicture As System.Windows.Forms.PictureBox
    Friend WithEvents _backupWebArchiveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _backupPreviewsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _enableBackupLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupEnableCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _line8Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _backupLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _backupPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _captureMhtlmCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _siteNamesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _siteNamesGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents _webSiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _windowsUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _windowLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _line7Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _advancedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _useArchiveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cdoCaptureCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _borderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _advancedOptionsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _advancedSettingPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _servicesBorderEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _servicesIntervalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _servicesHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _servicesScheduleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _servicesPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _servicesCheckButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _servicesIntervalText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _mainNavigator As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents _searchMaxUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _searchHistoryLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchMaxLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchHeadLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _borderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _searchClearLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _searchClearButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _tagsDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _autoTagCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _borderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _tagsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _maxTagWordsUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _maxTagWordsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _moveDialogCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _maxTagsUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _maxTagsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _includeMthInUsbCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _languageTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents _languagePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _languageCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _languageBorderEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _languageLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Dim _optionsState As ControlEventHandler
    ''' <summary>
    ''' Declared WithEvents, so any Handles clause naming this field is attached when the field is
    ''' assigned and detached when it is replaced or set to Nothing. Assigning a new instance later
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents _copyFiles As FolderCopier

    ''' <summary>
    ''' Fields set here run before InitializeComponent, so no control on this form exists yet.
    ''' Anything built in this constructor must not read or change a control until after
    ''' InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Created before InitializeComponent, so it exists, with its Handles-based handlers
        ' attached, before any control in this form is built.
        _copyFiles = New FolderCopier

        ' The wait form is built together with this dialog and kept in _waitForm for reuse rather
        ' than being created on each use.
        _waitForm = New frmWait

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects may
        ' already be finalized, so they are left alone. _components stays Nothing unless the
        ' designer code registers a component, hence the check.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Always reached, so the form's window handle and child controls are released whether or
        ' not _components was ever created.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Class-level Dim declares a Private field. Windows Forms controls belong to the thread that
    ''' created them, so code running on this thread must marshal through Invoke or BeginInvoke
    ''' before touching any control on this form.
    ''' </summary>
    Dim _workerThread As System.Threading.Thread
    Dim _fadingIn As Boolean
    ''' <summary>
    ''' Held apart from the form's own DialogResult property, which closes a modal form as soon as
    ''' it is set to any value but None.
    ''' </summary>
    Dim _dialogResult As System.Windows.Forms.DialogResult
    Dim _backupSchedule As SolroRa.PeekABoo.Data.ScheduleItem
    Dim _defaultSchedule As SolroRa.PeekABoo.Data.ScheduleItem
    Dim _servicesSchedule As SolroRa.PeekABoo.Data.ScheduleItem

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. Its handler may
    ''' change form properties such as Opacity directly, but ticks stop while that thread is
    ''' blocked.
    ''' </summary>
    Dim _fadeTimer As System.Windows.Forms.Timer
    Dim _waitForm As frmWait
    Dim _handler As Defaults.CommunitySelectMode

    ''' <summary>
    ''' Starts False, like every Boolean field, until code in this class sets it.
    ''' </summary>
    Dim _initialized As Boolean

End Class
End Namespace
