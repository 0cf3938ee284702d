#Region " Imports namespaces "

Imports System.ComponentModel

Imports SolroRa.ControlsV.VDialog
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Workspace
Imports System.Management
Imports SolroRa.PeekABoo.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient
Imports SolroRa.Controls
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.IO
Imports SolroRa.PeekABoo.Common

#End Region

Namespace Forms

  Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Private variables "

#End Region

#Region " Import native functions "

#End Region

#Region " Device Notification Events "

    ''' <summary>
    ''' Handles a DeviceArrived event from the drive detector.
    ''' </summary>
    Private Sub OnDriveInserted(ByVal sender As Object, ByVal e As SolroRa.Controls.DriveDetection.DriveDetectorEventArgs)
      Try
        If _viewSettings = Defaults.CommunitySelectMode.BackupSynchronize OrElse _viewSettings = Defaults.CommunitySelectMode.Synchronize Then
          Dim d As String = String.Empty
          Dim s As IO.DriveInfo = Nothing
          For Each sDrive As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If sDrive.Name = e.Drive Then
              s = sDrive
              d = sDrive.VolumeLabel
              _activeDriveName = sDrive.Name
            End If
          Next
          If s IsNot Nothing Then
            Select Case s.DriveType
            Case IO.DriveType.Removable
              ' Removable, check label against the list of known USB drives
              '  then if it does not exist do something about it.
              '  We will remain to backup to the same drive unless its not
              '  connected and we need to say something.
              _optionsSyncUsbButton.Enabled = True
              _utilitySyncUsbItem.Enabled = True
              Dim bFound As Boolean = False
              For Each kcm As KryptonContextMenuItem In _syncUsbItems.Items
                If kcm.Text.StartsWith(_activeDriveName) Then
                  bFound = True
                End If
              Next
              ' If drive letter not found add it.
              If Not bFound Then
                Dim iNewItem As New KryptonContextMenuItem(String.Format(ResourceStrings.DecodeString(118718509), _activeDriveName, d))
                iNewItem.Checked = True
                iNewItem.Tag = _activeDriveName
                _syncUsbItems.Items.Add(iNewItem)
              End If
              UpdateDriveSizeLabel(s.TotalSize, s.AvailableFreeSpace)
              HandleNewUsbDrive(d, e.Drive)
            End Select
          End If
        End If
      Catch Ex As Exception
        MessageBoxHelper.ShowMessage(String.Format(ResourceStrings.DecodeString(118708605), Ex.Message), LocalizedResources.GetText356(), True)
      End Try
    End Sub

    ''' <summary>
    ''' Handles a DeviceRemoved event from the drive detector.
    ''' </summary>
    Private Sub OnDriveRemoved(ByVal sender As Object, ByVal e As SolroRa.Controls.DriveDetection.DriveDetectorEventArgs)
      Try
        If _viewSettings = Defaults.CommunitySelectMode.BackupSynchronize OrElse _viewSettings = Defaults.CommunitySelectMode.Synchronize Then
          For idx As Integer = _syncUsbItems.Items.Count - 1 To 0 Step -1
            Dim item As KryptonContextMenuItem = DirectCast(_syncUsbItems.Items(idx), KryptonContextMenuItem)
            If item.Text.StartsWith(_activeDriveName) Then
              _syncUsbItems.Items.Remove(item)
            End If
          Next
          If _syncUsbItems.Items.Count = 0 Then
            _optionsSyncUsbButton.Enabled = False
            _utilitySyncUsbItem.Enabled = False
          End If
          If _activeDriveName = e.Drive Then
            _activeDriveName = String.Empty
          End If
        End If
      Catch Ex As Exception
        MessageBoxHelper.ShowMessage(String.Format(ResourceStrings.DecodeString(118695565), Ex.Message), LocalizedResources.GetText356(), True)
      End Try
    End Sub

    ''' <summary>
    ''' Handles a QueryRemove event from the drive detector.
    ''' </summary>
    Private Sub OnDriveQueryRemove(ByVal sender As Object, ByVal e As SolroRa.Controls.DriveDetection.DriveDetectorEventArgs)
      Try
        If _viewSettings = Defaults.CommunitySelectMode.BackupSynchronize OrElse _viewSettings = Defaults.CommunitySelectMode.Synchronize Then
          If _usbSyncWorker.IsBusy Then
            _usbSyncWorker.CancelAsync()
          End If
        End If
      Catch Ex As Exception
        MessageBoxHelper.ShowMessage(String.Format(ResourceStrings.DecodeString(118695645), Ex.Message), LocalizedResources.GetText356(), True)
      End Try
    End Sub

#End Region

#Region " USB Synchronize "

    Private Sub ExportBookmarksToUsb(ByVal drive As String)
      Try
        Dim s As String = String.Format(ResourceStrings.DecodeString(118695659), drive, AppServices.Application.Info.ProductName, AppServices.Computer.Name)
        Dim i As Integer = 0
        Dim fDir As String = String.Format(ResourceStrings.DecodeString(118695432), drive, AppServices.Application.Info.ProductName, AppServices.Computer.Name)
        If File.Exists(s) Then File.Delete(s)
        If Not Directory.Exists(fDir) Then Directory.CreateDirectory(fDir)
        ' Create a new zip file.
        Dim z As New Zip.ZipFile(s)
        For x As Integer = 0 To BLL.BookmarkDB.ds.peek_bookmarks.Count - 1
          Dim bmDR As Bookmarks.peek_bookmarksRow = Nothing
          Try
            bmDR = BLL.BookmarkDB.ds.peek_bookmarks(x)
          Catch eErr As Exception
          End Try
          If bmDR IsNot Nothing AndAlso Not bmDR.do_not_sync Then
            i += 1
            Try
              Select Case bmDR.bookmark_type
              Case BookmarkType.Picture, BookmarkType.Program, BookmarkType.Folder
                ' We are no longer doing this
                Exit Try
              Case Else
                ' Save out image, first thing they will look at.
                If File.Exists(bmDR.HTMLImagePage(False)) Then
                  Dim iTemp As Image = bmDR.GetHTMLImage(512, 384, Nothing, True)
                  Dim sImageFile As String = bmDR.SafeFileName
                  Dim sOut As String = String.Format(ResourceStrings.DecodeString(118703142), bmDR.BookmarkApplicationPath(False), sImageFile)
                  iTemp.Save(sOut, Imaging.ImageFormat.Jpeg)
                  z.AddFile(sOut, True)
                End If
                If SettingsAccessor.GetSettings().Option_USB_Include_MHTFiles Then
                  If File.Exists(bmDR.MHTLMFilename(False)) Then
                    z.AddFile(bmDR.MHTLMFilename(False), True)
                  End If
                End If
              End Select
            Catch
            End Try
            If _ieCount + _firefoxCount + _chromeCount > 0 Then
              _usbSyncWorker.ReportProgress(CInt(((i) / (_ieCount + _firefoxCount + _chromeCount)) * 100))
            End If
            If _usbSyncWorker.CancellationPending Then
              ' The drive is being removed: nothing more is written to it.
              Exit Sub
            End If
          End If
        Next
        _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118695483))
        If File.Exists(DAL.BookMarkDB.DBFileName) Then
          File.Copy(DAL.BookMarkDB.DBFileName, String.Format(ResourceStrings.DecodeString(118695518), DAL.BookMarkDB.DBFileName), True)
          z.AddFile(String.Format(ResourceStrings.DecodeString(118695518), DAL.BookMarkDB.DBFileName), True)
        End If
        _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118695497))
        z.Save()
        Try
          If File.Exists(String.Format(ResourceStrings.DecodeString(118695518), DAL.BookMarkDB.DBFileName)) Then
            File.Delete(String.Format(ResourceStrings.DecodeString(118695518), DAL.BookMarkDB.DBFileName))
          End If
        Catch eErr As Exception
        End Try
        Dim sFiles(9) As String
        Try
          _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118695524))
          Dim s1 As String = String.Empty
          If Debugger.IsAttached AndAlso File.Exists(ResourceStrings.DecodeString(118695835)) Then
            s1 = ResourceStrings.DecodeString(118695835)
          Else
            s1 = AppServices.Application.Info.DirectoryPath
          End If
          sFiles(0) = String.Format(ResourceStrings.DecodeString(118695895), s1)
          sFiles(1) = String.Format(ResourceStrings.DecodeString(118695927), s1)
          sFiles(2) = String.Format(ResourceStrings.DecodeString(118695684), s1)
          sFiles(3) = String.Format(ResourceStrings.DecodeString(118695718), s1)
          sFiles(4) = String.Format(ResourceStrings.DecodeString(118695748), s1)
          sFiles(5) = String.Format(ResourceStrings.DecodeString(118695802), s1)
          sFiles(6) = String.Format(ResourceStrings.DecodeString(118695043), s1)
          sFiles(7) = String.Format(ResourceStrings.DecodeString(118695097), s1)
          sFiles(8) = String.Format(ResourceStrings.DecodeString(118695123), s1)
          For Each LocalUpdate As String In sFiles
            If LocalUpdate IsNot Nothing Then
              Try
                File.Copy(LocalUpdate, String.Format(ResourceStrings.DecodeString(118695154), drive, AppServices.Application.Info.ProductName, LocalUpdate.Replace(s1, String.Empty)), True)
              Catch
              End Try
            End If
          Next
          Dim sLang As String = SettingsAccessor.GetSettings().Option_Language
          Select Case sLang
          Case ResourceStrings.DecodeString(118730520)
            If Not Directory.Exists(String.Format(ResourceStrings.DecodeString(118695138), drive, AppServices.Application.Info.ProductName)) Then Directory.CreateDirectory(String.Format(ResourceStrings.DecodeString(118695138), drive, AppServices.Application.Info.ProductName))
            File.Copy(String.Format(ResourceStrings.DecodeString(118694930), s1), String.Format(ResourceStrings.DecodeString(118694945), drive, AppServices.Application.Info.ProductName), True)
          Case ResourceStrings.DecodeString(118730049)
            If Not Directory.Exists(String.Format(ResourceStrings.DecodeString(118695025), drive, AppServices.Application.Info.ProductName)) Then Directory.CreateDirectory(String.Format(ResourceStrings.DecodeString(118695025), drive, AppServices.Application.Info.ProductName))
            File.Copy(String.Format(ResourceStrings.DecodeString(118695009), s1), String.Format(ResourceStrings.DecodeString(118695348), drive, AppServices.Application.Info.ProductName), True)
          Case ResourceStrings.DecodeString(118729998)
            If Not Directory.Exists(String.Format(ResourceStrings.DecodeString(118695364), drive, AppServices.Application.Info.ProductName)) Then Directory.CreateDirectory(String.Format(ResourceStrings.DecodeString(118695364), drive, AppServices.Application.Info.ProductName))
            File.Copy(String.Format(ResourceStrings.DecodeString(118695412), s1), String.Format(ResourceStrings.DecodeString(118695195), drive, AppServices.Application.Info.ProductName), True)
          Case ResourceStrings.DecodeString(118730514)
            If Not Directory.Exists(String.Format(ResourceStrings.DecodeString(118695211), drive, AppServices.Application.Info.ProductName)) Then Directory.CreateDirectory(String.Format(ResourceStrings.DecodeString(118695211), drive, AppServices.Application.Info.ProductName))
            File.Copy(String.Format(ResourceStrings.DecodeString(118695259), s1), String.Format(ResourceStrings.DecodeString(118695278), drive, AppServices.Application.Info.ProductName), True)
          End Select
        Catch Ex As Exception
          _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118694590))
        End Try
      Catch eErr1 As IOException
        _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118694610))
      Catch eErr As Exception
        _usbSyncWorker.ReportProgress(-1, ResourceStrings.DecodeString(118694600))
        MessageBoxHelper.ShowMessage(String.Format(ResourceStrings.DecodeString(118694629), eErr.Message), LocalizedResources.GetText356(), True)
      End Try
    End Sub

    Private Sub HandleNewUsbDrive(ByVal volumeLabel As String, ByVal driveName As String)
      Dim bNotToUse As Boolean
      Dim bKnown As Boolean
      If SettingsAccessor.GetSettings().Known_USB_Drives IsNot Nothing Then
        For Each Drive As String In SettingsAccessor.GetSettings().Known_USB_Drives
          If volumeLabel = Drive Then
            bKnown = True
          End If
        Next
      End If
      If SettingsAccessor.GetSettings().Known_USB_Drives_NotToUse IsNot Nothing Then
        For Each DriveNot As String In SettingsAccessor.GetSettings().Known_USB_Drives_NotToUse
          If volumeLabel = DriveNot Then
            bNotToUse = True
          End If
        Next
      End If
      If Not bNotToUse Then
        If bKnown Then
          _usbBusyLoadingCircle.Visible = True
          _usbBusyLoadingCircle.LoadingCircleControl.Active = True
          With _syncBookmarksStatusLabel
            .Image = Nothing
            .Tag = driveName
            .Text = LocalizedResources.GetText1076()
          End With
          If Not _usbSyncWorker.IsBusy Then
            _usbSyncWorker.RunWorkerAsync(driveName)
          End If
        Else
          Dim DialogR As New VDialog
          With DialogR
            .TopMost = True
            .Buttons = New SolroRa.ControlsV.VDialogButton() {New SolroRa.ControlsV.VDialogButton(VDialogResult.Yes), New SolroRa.ControlsV.VDialogButton(VDialogResult.No)}
            .WindowTitle = LocalizedResources.GetText628()
            .MainInstruction = LocalizedResources.GetText628()
            .MainIcon = VDialogIcon.Question
            .Content = String.Format(ResourceStrings.DecodeString(118694411), driveName, volumeLabel, Environment.NewLine)
            If Me.Visible AndAlso Not Me.WindowState = FormWindowState.Minimized Then
              .Owner = Me
            End If
            Dim result As VDialogResult = .Show()
            If result = VDialogResult.Yes Then
              If SettingsAccessor.GetSettings().Known_USB_Drives Is Nothing Then
                SettingsAccessor.GetSettings().Known_USB_Drives = New System.Collections.Specialized.StringCollection
              End If
              SettingsAccessor.GetSettings().Known_USB_Drives.Add(volumeLabel)
              Try
                SettingsAccessor.GetSettings().Save()
              Catch eErr As Exception
              End Try
              _usbBusyLoadingCircle.Visible = True
              With _syncBookmarksStatusLabel
                .Image = Nothing
                .Tag = driveName
                .Text = LocalizedResources.GetText1076()
              End With
              If Not _usbSyncWorker.IsBusy Then
                _usbSyncWorker.RunWorkerAsync(driveName)
              End If
            Else
              If SettingsAccessor.GetSettings().Known_USB_Drives_NotToUse Is Nothing Then
                SettingsAccessor.GetSettings().Known_USB_Drives_NotToUse = New System.Collections.Specialized.StringCollection
              End If
              SettingsAccessor.GetSettings().Known_USB_Drives_NotToUse.Add(volumeLabel)
              Try
                SettingsAccessor.GetSettings().Save()
              Catch eErr As Exception
              End Try
            End If

          End With
        End If
      End If
    End Sub

    Private Sub UpdateDriveSizeLabel(ByVal eQty As Long, ByVal eFree As Long)
      Dim dTotal As Double
      Dim sFree As String
      Dim sTotal As String
      Select Case eQty
      Case Is > 999999999L
        dTotal = eQty / 1000000000
        sTotal = dTotal.ToString(ResourceStrings.DecodeString(118694904))
      Case Is > 999999L
        dTotal = eQty / 1000000
        sTotal = dTotal.ToString(ResourceStrings.DecodeString(118694892))
      Case Else
        dTotal = (eQty / 1000)
        sTotal = dTotal.ToString(ResourceStrings.DecodeString(118694672))
      End Select
      Select Case eFree
      Case Is > 999999999L
        dTotal = eFree / 1000000000
        sFree = dTotal.ToString(ResourceStrings.DecodeString(118694904))
      Case Is > 999999L
        dTotal = eFree / 1000000
        sFree = dTotal.ToString(ResourceStrings.DecodeString(118694892))
      Case Else
        dTotal = (eFree / 1000)
        sFree = dTotal.ToString(ResourceStrings.DecodeString(118694672))
      End Select
      With _syncBookmarksStatusLabel
        .Text = String.Format(ResourceStrings.DecodeString(118694660), sFree, sTotal)
      End With
    End Sub

#End Region

#Region " BackgroundWorker "

    Private Sub OnExportProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
      Try
        If e.ProgressPercentage = -1 Then
          _syncBookmarksStatusLabel.Text = e.UserState.ToString
          Exit Sub
        End If
        _syncBookmarksStatusLabel.Text = String.Format(LocalizedResources.GetText1082(), e.ProgressPercentage)
      Catch eErr As Exception
      End Try
    End Sub


    Private Sub OnExportCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
      Try
        Dim s As IO.DriveInfo
        For Each s In IO.DriveInfo.GetDrives()
          If s.Name = _syncBookmarksStatusLabel.Tag Then
            UpdateDriveSizeLabel(s.TotalSize, s.AvailableFreeSpace)
          End If
        Next
      Catch Ex As Exception
      End Try
      _optionsSyncUsbButton.Enabled = True
      _utilitySyncUsbItem.Enabled = True
      _syncBookmarksStatusLabel.Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.SocialSync16
      _syncBookmarksStatusLabel.Text = LocalizedResources.GetText1081()
      _usbBusyLoadingCircle.Visible = False
    End Sub

    Private Sub OnExportDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
      Try
        If TypeOf e.Argument Is String Then
          Call ExportBookmarksToUsb(CStr(e.Argument))
          Exit Sub
        End If

        For Each item As KryptonContextMenuItem In CType(e.Argument, IEnumerable)
          If item.Checked AndAlso Not _usbSyncWorker.CancellationPending Then
            ' Backup all chosen computers.
            Call ExportBookmarksToUsb(CStr(item.Tag))
          End If
        Next
      Catch eErr As Exception
        MessageBoxHelper.ShowMessage(String.Format(ResourceStrings.DecodeString(118694719), eErr.Message), LocalizedResources.GetText356(), False)
      End Try
    End Sub

#End Region

#Region " WSCommunityProxy Callbacks "

    Private Sub RemoveBookmarksForKey(ByVal sender As Object, ByVal e As MessageEventArgs)
      Dim s As String = String.Format(ResourceStrings.DecodeString(118726336), Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), AppServices.Application.Info.ProductName)
      If Not e.GetMessage() = AppServices.Computer.Name Then
        For Each DR As Bookmarks.peek_bookmarksRow In CType(BLL.BookmarkDB.ds.peek_bookmarks, DataTable).Select(String.Format(ResourceStrings.DecodeString(118694721), e.GetMessage()))
          DR.Delete(True)
          Dim node As SolroRa.EntrySet.Lists.Node = _bookmarksTreeView.GetNodeByKey(DR.Key)
          If node IsNot Nothing Then
            node.Visible = False
            node.Remove()
          End If
        Next
        BLL.BookmarkDB.UpdateDS(False)
        Try
          Dim sBase As String = Path.GetFullPath(s).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
          Dim sTarget As String = Path.GetFullPath(String.Format(ResourceStrings.DecodeString(118726336), s, e.GetMessage()))
          If sTarget.StartsWith(sBase, StringComparison.OrdinalIgnoreCase) AndAlso Directory.Exists(sTarget) Then
            Directory.Delete(sTarget, True)
          End If
        Catch eErr As Exception
        End Try
        RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
      End If
    End Sub

    Private Sub RemoveAccountEntry(ByVal sender As Object, ByVal e As MessageEventArgs)
      For idx As Integer = _syncBookmarksItems.Items.Count - 1 To 0 Step -1
        Dim item As KryptonContextMenuItem = DirectCast(_syncBookmarksItems.Items(idx), KryptonContextMenuItem)
        If item.Tag = CObj(e.GetMessage()) Then
          _syncBookmarksItems.Items.Remove(item)
          Exit For
        End If
      Next
      _communityProxy.AccountRemoveAll(CInt(GetCommunityValue(Defaults.AccountType.Community)), e.GetMessage())
      _communityProxy.AccountSummaryListAsync(CInt(GetCommunityValue(Defaults.AccountType.Community)), _accountFilter)
    End Sub

#End Region

  End Class

End Namespace
