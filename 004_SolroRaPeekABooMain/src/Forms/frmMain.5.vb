Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.Controls.PopupControl
Imports SolroRa.EntrySet.Lists
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Main.Dialogs
Imports SolroRa.PeekABoo.Resources
Imports SolroRa.WebBrowserEx.Controls

Namespace Forms
   Partial Public Class frmMain
      Inherits KryptonForm

#Region " Controls "

      Friend WithEvents utilityMenuItems As KryptonContextMenuItems
      Friend WithEvents previewPage As KryptonPage
      Friend WithEvents importMenuItem As KryptonContextMenuItem
      Friend WithEvents exportMenuItem As KryptonContextMenuItem
      Friend WithEvents menuSeparator18 As KryptonContextMenuSeparator
      Friend WithEvents firstToolSeparator As ToolStripSeparator
      Friend WithEvents browserFilterButton As ToolStripSplitButton
      Friend WithEvents viewIeMenuItem As ToolStripMenuItem
      Friend WithEvents entryNode As Node
      Friend WithEvents viewFirefoxMenuItem As ToolStripMenuItem
      Friend WithEvents viewChromeMenuItem As ToolStripMenuItem
      Friend WithEvents browserOptionsGroup As KryptonRibbonGroup
      Friend WithEvents browserOptionsTriple As KryptonRibbonGroupTriple
      Friend WithEvents ieOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents firefoxOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents chromeOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents secondToolSeparator As ToolStripSeparator
      Friend WithEvents adsenseHeaderGroup As KryptonHeaderGroup
      Friend WithEvents removeAdSponsorsButton As ButtonSpecHeaderGroup
      Friend WithEvents mainWebBrowser As ExtendedWebBrowser
      Friend WithEvents socialBookmarkingHeading As KryptonContextMenuHeading
      Friend WithEvents socialMenuItems As KryptonContextMenuItems
      Friend WithEvents addRemoveSocialItem As KryptonContextMenuItem
      Friend WithEvents contextSeparator3 As KryptonContextMenuSeparator
      Friend WithEvents socialContextSeparator As KryptonContextMenuSeparator

#End Region

#Region " Private Variables "

      Private _isSyncing As Boolean

      Private _isActivating As Boolean

#End Region

#Region " Native Methods "

      Friend Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

      Friend Declare Function SetFocus Lib "user32" (ByVal hWnd As IntPtr) As IntPtr

      <DllImport("user32.dll", EntryPoint:="SetForegroundWindow")>
      Friend Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
      End Function

      Private Declare Auto Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean

      Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hWnd As IntPtr, ByVal hPrinter As IntPtr, ByRef pDeviceName As String, ByVal pDevModeOutput As IntPtr, ByVal pDevModeInput As IntPtr, ByVal fMode As Integer) As Integer

      Private Declare Auto Function GlobalFree Lib "kernel32.dll" (ByVal hMem As IntPtr) As IntPtr

      Private Declare Auto Function GlobalLock Lib "kernel32.dll" (ByVal hMem As IntPtr) As IntPtr

      Private Declare Auto Function GlobalUnlock Lib "kernel32.dll" (ByVal hMem As IntPtr) As Integer

#End Region

#Region " Main Form Methods "
#Region " Public Window Invokes "

      ''' <summary>
      ''' Given a Serialized Data Value (Byte Array) Convert back to Object
      ''' </summary>
      ''' <param name="data">Serialized Data (String) to Convert back</param>
      ''' <returns>Object if Conversion is Successful</returns>
      ''' <remarks></remarks>
      Private Function DeserializeFromBase64(ByVal data As String) As Object
         ' Null or empty input returns Nothing without touching the formatter, so a missing saved
         ' value reads back as no object rather than an error.
         If Not String.IsNullOrEmpty(data) Then
            Dim binSerializer As New BinaryFormatter
            ' The string must be valid Base64; anything else throws FormatException to the caller,
            ' because this method catches nothing.
            Dim bytes() As Byte = Convert.FromBase64String(data)
            Dim stream As MemoryStream = New MemoryStream(bytes)
            ' The object graph comes back as stored, and the caller casts it to the type it
            ' expects.
            Dim record As Object = binSerializer.Deserialize(stream)
            Return record
         End If
         Return Nothing
      End Function

      ''' <summary>
      ''' Version Check Form Display
      ''' </summary>
      ''' <remarks></remarks>
      Private Sub ShowVersionCheck()
         Dim ver As New frmVersionCheck With {.RegistrationCode = _accountFilter}
         ver.ShowDialog(Me)
      End Sub

      ''' <summary>
      ''' Force the Exit of Peek-A-Boo
      ''' </summary>
      ''' <remarks></remarks>
      Private Sub Shutdown()

         UnpackStub(True)

         _menuPopup.Close()
         _contextPopup.Close()
         _activePopup.Close()
         Me.Hide()

         ' CancelAsync only requests cancellation, so a worker may still be finishing when
         ' Application.Exit runs.
         If prvNotification.IsBusy Then
            prvNotification.CancelAsync()
         End If

         If prvPreview.IsBusy Then
            prvPreview.CancelAsync()
         End If

         If ScanWorker.IsBusy Then
            ScanWorker.CancelAsync()
         End If

         If LoadWorker.IsBusy Then
            LoadWorker.CancelAsync()
         End If
         ' Hiding the tray icon and clearing its image before exit keeps a stale icon from staying
         ' in the notification area.
         TrayIcon.Visible = False
         TrayIcon.Icon = Nothing

         CloseThemeManager()

         ' The drive is disposed and set to Nothing, so a second Shutdown call skips it.
         If CurrentUSBDrive IsNot Nothing Then
            CurrentUSBDrive.Dispose()
            CurrentUSBDrive = Nothing
         End If

         ' Failures while removing the hooks are caught, so Application.Exit is still reached.
         Try
            KeyboardHook1.RemoveHook(False)
            MouseHook1.RemoveHook(False)
         Catch ex As Exception

         End Try

         ' This runs last, after the popups, tray icon and hooks have been released.
         Application.Exit()
      End Sub

      ''' <summary>
      ''' Create Startup Folder if one does not exist
      ''' </summary>
      ''' <remarks></remarks>
      Private Sub EnsureAppDataFolders()
         Try
            ' An empty setting falls back to the roaming AppData folder and is saved at once, so
            ' later starts see a set value.
            If String.IsNullOrEmpty(My.Settings.Option_Base_File_Location) Then
               My.Settings.Option_Base_File_Location = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
               My.Settings.Save()
            End If

            If Not Directory.Exists(My.Settings.Option_Base_File_Location) Then
               Directory.CreateDirectory(My.Settings.Option_Base_File_Location)
            End If

            'Peek-A-Boo Base File Location
            _appDataFolder = String.Format("{0}\{1}\", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            ' CreateDirectory also creates any missing parent folders.
            If Not Directory.Exists(_appDataFolder) Then
               Directory.CreateDirectory(_appDataFolder)
            End If

            Dim IconCacheFolder As String
            Dim PeekABooFolder As String = String.Format("{0}\ProgramFiles\", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            If Not Directory.Exists(PeekABooFolder) Then
               Directory.CreateDirectory(PeekABooFolder)
            End If

            Dim TempFilesFolder As String = String.Format("{0}\Temp\", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            If Not Directory.Exists(TempFilesFolder) Then
               Directory.CreateDirectory(TempFilesFolder)
            End If

            IconCacheFolder = String.Format("{0}\ImagesCache\", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName, My.Computer.Name.ToLower())
            If Not Directory.Exists(IconCacheFolder) Then
               Directory.CreateDirectory(IconCacheFolder)
            End If

         Catch ex As Exception
            ' Any failure during folder setup is shown in a message box and not rethrown, so
            ' startup goes on even if a folder could not be created.
            KryptonMessageBox.Show(String.Format(LocalizedResources.GetText1121(), Environment.NewLine, ex.Message), Compatibility.Main_Compatability_Initialize, MessageBoxButtons.OK, MessageBoxIcon.Error)
         End Try
      End Sub

#End Region

#Region " Main Form Operations "

      ''' <summary>
      ''' Minimize Peek-A-Boo
      ''' </summary>
      ''' <remarks></remarks>
      Private Sub SaveWindowState()

         ' Location and size are read before Hide, while they still describe the visible window.
         _savedWindowState = Me.WindowState
         My.Settings.Option_Window_Location = Me.Location
         My.Settings.Option_Window_Size = Me.Size

         Me.Hide()
         ' DoEvents lets the hide be processed before the popups close and full screen is left.
         Application.DoEvents()

         _contextPopup.Close()
         _menuPopup.Hide()

         ListContextMenu.Close()

         ' Full screen is left here; ShowFromTray turns it back on when Option_FullScreen is set.
         If mnu_Options_FullScreen.Checked Then
            FullScreen()
         End If
         TrimWorkingSet()

      End Sub

      ''' <summary>
      ''' Reveal Main Form back to Peek-A-Boo
      ''' </summary>
      ''' <remarks></remarks>
      Friend Sub ShowFromTray()
         'Only one reveal event is allowed
         If Not _isActivating Then
            ' This flag blocks a second reveal while one is running. It is cleared once the window
            ' has been shown.
            _isActivating = True
            TrayIcon.BalloonTipText = String.Empty
            _menuPopup.Hide()

            'Reset The current Session Tab
            GetRibbon.SelectedTab = GetRibbonTab

            With Me
               If My.Settings.Option_FullScreen Then
                  If Not mnu_Options_FullScreen.Checked Then
                     mnu_Options_FullScreen.PerformClick()
                  End If
               End If

               ' The saved state is applied before Show, so the window reappears directly
               ' maximized or normal.
               .WindowState = _savedWindowState
               .Show()
               ' SetForegroundWindow brings the window in front of whichever application has
               ' focus, which Activate alone may not do when coming from the tray.
               SetForegroundWindow(Me.Handle)
               .Activate()

               'First Instance Only
               If Not _isSyncing Then
                  ' Nothing here resets this flag, so tree selection and expansion run only on the
                  ' first reveal.
                  _isSyncing = True

                  ' The first node is selected only when nothing is selected yet, the tree has
                  ' nodes and GetToolStripButtonFourth is unchecked.
                  If GetEntryTree.SelectedNode Is Nothing AndAlso GetEntryTree.Nodes.Count > 0 AndAlso Not GetToolStripButtonFourth.Checked Then
                     GetEntryTree.SelectedNode = GetEntryTree.Nodes(0)
                     GetEntryTree.Nodes(0).EnsureVisible()
                  End If

                  ' The node is keyed by the computer name and expands only when auto-expand is
                  ' checked and the node exists.
                  Dim ctlNode As Node = GetEntryTree.GetNodeByKey(My.Computer.Name)
                  If mnu_Options_AccountsAutoExpand.Checked AndAlso ctlNode IsNot Nothing Then

                     ctlNode.Expand()
                  End If
               End If
            End With

            _isActivating = False

            ' The timer may be Nothing, so it is checked before Stop.
            If PreviewImageTimer IsNot Nothing Then
               PreviewImageTimer.Stop()
            End If

            If mnu_Options_FullScreen.Checked Then
               UpdatePeekAboo()
            End If

            Me.Focus()
         End If
      End Sub

#End Region

#End Region

   End Class
End Namespace
