Namespace Dialogs
Partial Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents updateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents updatePicture As System.Windows.Forms.PictureBox
    Friend WithEvents pixels2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pixelsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents intervalCheckButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents line4Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents intervalCheckText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents maxHeightLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents maxWidthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents sizesPicture As System.Windows.Forms.PictureBox
    Friend WithEvents autoSizeCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents logFilesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents line3bEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents line6Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents minutesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents notificationsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents notifyTimeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents notifyPicture As System.Windows.Forms.PictureBox
    Friend WithEvents maxHeightUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents maxWidthUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents searchTitleCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents wildcardsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents searchChangeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents line5Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents useRegExCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents searchLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents searchSectionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents searchHtmlCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents searchPicture As System.Windows.Forms.PictureBox
    Friend WithEvents searchNotesCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents searchCaseCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents searchWholeWordCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents backupProLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents backupScheduleButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents backupFolderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents backupIntervalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents backupScheduleText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents backupScheduleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents backupLocationText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents backupLocationLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents backupRestoreButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents backupRestoreLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents line9Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents restorePicture As System.Windows.Forms.PictureBox
    Friend WithEvents backupWebArchiveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents backupPreviewsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents enableBackupLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents backupEnableCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents line8Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents backupPicture As System.Windows.Forms.PictureBox
    Friend WithEvents captureMhtlmCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents siteNamesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents siteNamesGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents webSiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents windowsUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents windowLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents line7Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents advancedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents useArchiveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
