Namespace Dialogs
Partial Public Class frmOptions
Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' This part of the partial dialog holds its control fields. They are declared WithEvents, so a
    ''' Handles clause elsewhere in the class follows a field when it is given a new instance, and
    ''' setting it to Nothing detaches it.
    ''' </summary>
    Friend WithEvents mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    ''' <summary>
    ''' Runs on the finalizer thread only if the dialog was never disposed. Dispose(False) tells the
    ''' disposal path that other managed objects may already be finalized and must not be touched.
    ''' </summary>
    Protected Overrides Sub Finalize()
        ' An exception that escapes a finalizer ends the process, so any failure here is swallowed
        ' and the dialog is dropped without notice.
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

    Friend WithEvents okButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents applyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents superToolTip As SolroRa.ControlsV.SuperToolTip
    ''' <summary>
    ''' These are two separate browser instances, so the backup folder and the file location each
    ''' keep their own last selected path between openings.
    ''' </summary>
    Friend WithEvents backupLocationDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents fileLocationDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents settingTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents updatesTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents searchTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents backupTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents advancedTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents servicesTab As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents settingsPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents line3Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents notificationCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents moveFileLocationButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents baseFileLocationText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents baseFileLocationLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents previewMenuImagesCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents recentListUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents recentListLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents changePercentUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents percentChangedLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents percentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents showMoveDialogCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents toolTipDelayUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents appearanceHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents startWindowsCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents line1Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents thumbnailViewCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents appearanceLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents thumbnailSizeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents themesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents defaultsPicture As System.Windows.Forms.PictureBox
    Friend WithEvents themesCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optionsPicture As System.Windows.Forms.PictureBox
    Friend WithEvents line2Edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents appearancePicture As System.Windows.Forms.PictureBox
    Friend WithEvents optionsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents folderViewCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents defaultsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents folderViewLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents toolTipsDelayLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents secondsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents updatesPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents searchPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents backupPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents advancedPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents servicesPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents logDetailedCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents intervalDisplayLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents maxWebPageUpdatesUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents maxConcurrentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents clearIeCacheCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents notifyTimeUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents line4aEdge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents purgeCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents scheduleHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
