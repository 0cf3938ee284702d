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

      Friend WithEvents _utilityMenuItems As KryptonContextMenuItems
      Friend WithEvents _previewPage As KryptonPage
      Friend WithEvents _importMenuItem As KryptonContextMenuItem
      Friend WithEvents _exportMenuItem As KryptonContextMenuItem
      Friend WithEvents _menuSeparator18 As KryptonContextMenuSeparator
      Friend WithEvents _firstToolSeparator As ToolStripSeparator
      Friend WithEvents _browserFilterButton As ToolStripSplitButton
      Friend WithEvents _viewIeMenuItem As ToolStripMenuItem
      Friend WithEvents _entryNode As Node
      Friend WithEvents _viewFirefoxMenuItem As ToolStripMenuItem
      Friend WithEvents _viewChromeMenuItem As ToolStripMenuItem
      Friend WithEvents _browserOptionsGroup As KryptonRibbonGroup
      Friend WithEvents _browserOptionsTriple As KryptonRibbonGroupTriple
      Friend WithEvents _ieOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents _firefoxOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents _chromeOptionsButton As KryptonRibbonGroupButton
      Friend WithEvents _secondToolSeparator As ToolStripSeparator
      Friend WithEvents _adsenseHeaderGroup As KryptonHeaderGroup
      Friend WithEvents _removeAdSponsorsButton As ButtonSpecHeaderGroup
      Friend WithEvents _mainWebBrowser As ExtendedWebBrowser
      Friend WithEvents _socialBookmarkingHeading As KryptonContextMenuHeading
      Friend WithEvents _socialMenuItems As KryptonContextMenuItems
      Friend WithEvents _addRemoveSocialItem As KryptonContextMenuItem
      Friend WithEvents _contextSeparator3 As KryptonContextMenuSeparator
      Friend WithEvents _socialContextSeparator As KryptonContextMenuSeparator

#End Region

#Region " Private Variables "

      Private _isSyncing As Boolean

      Private _isActivating As Boolean

#End Region

#Region " Native Methods "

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
            Return binSerializer.Deserialize(stream)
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
         ' Install's Application.Exit closed every window, but under Mono the main loop took the dialog
         ' for its main window and waits for a quit message that went to it: the loop gets its own.
         If IsDisposed Then
            My.Application.ApplicationContext.MainForm = Nothing
            Application.Exit()
         End If
      End Sub

      ''' <summary>
      ''' Force the Exit of Peek-A-Boo
      ''' </summary>
      ''' <remarks></remarks>
      Private Sub Shutdown()

         Option_Closing()

         _menuPopup.Close()
         _contextPopup.Close()
         _activePopup.Close()
         Me.Hide()

         ' CancelAsync only requests cancellation, so a worker may still be finishing when
         ' Application.Exit runs.
         If _notificationWorker.IsBusy Then
            _notificationWorker.CancelAsync()
         End If

         If _searchWorker.IsBusy Then
            _searchWorker.CancelAsync()
         End If

         If _updateAllBookmarksWorker.IsBusy Then
            _updateAllBookmarksWorker.CancelAsync()
         End If

         If _updateBookmarkWorker.IsBusy Then
            _updateBookmarkWorker.CancelAsync()
         End If
         ' Hiding the tray icon and clearing its image before exit keeps a stale icon from staying
         ' in the notification area.
         _trayNotifyIcon.Visible = False
         _trayNotifyIcon.Icon = Nothing

         CloseThemeManager()

         ' The drive is disposed and set to Nothing, so a second Shutdown call skips it.
         If _driveDetector IsNot Nothing Then
            _driveDetector.Dispose()
            _driveDetector = Nothing
         End If

         ' Failures while removing the hooks are caught, so Application.Exit is still reached.
         Try
            _keyboardHook.RemoveHook(False)
            _mouseHook.RemoveHook(False)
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
            Data.BLL.BookmarkDB.BaseFileDirectory = My.Settings.Option_Base_File_Location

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

         _favoriteContextMenu.Close()

         ' Full screen is left here; ShowFromTray turns it back on when Option_FullScreen is set.
         If _viewFullScreenButton.Checked Then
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
            _trayNotifyIcon.BalloonTipText = String.Empty
            _menuPopup.Hide()

            'Reset The current Session Tab
            _mainRibbon.SelectedTab = _bookmarksRibbonTab

            With Me
               If My.Settings.Option_FullScreen Then
                  If Not _viewFullScreenButton.Checked Then
                     _viewFullScreenButton.PerformClick()
                  End If
               End If

               ' The saved state is applied before Show, so the window reappears directly
               ' maximized or normal.
               .WindowState = _savedWindowState
               .Show()
               ' SetForegroundWindow brings the window in front of whichever application has
               ' focus, which Activate alone may not do when coming from the tray.
               Try
                  SetForegroundWindow(Me.Handle)
               Catch ex As EntryPointNotFoundException
                  ' Mono's user32 has no SetForegroundWindow: Activate below brings the window forward.
               End Try
               .Activate()

               'First Instance Only
               If Not _isSyncing Then
                  ' Nothing here resets this flag, so tree selection and expansion run only on the
                  ' first reveal.
                  _isSyncing = True

                  ' The first node is selected only when nothing is selected yet, the tree has
                  ' nodes and _viewByTagsButton is unchecked.
                  If _bookmarksTreeView.SelectedNode Is Nothing AndAlso _bookmarksTreeView.Nodes.Count > 0 AndAlso Not _viewByTagsButton.Checked Then
                     _bookmarksTreeView.SelectedNode = _bookmarksTreeView.Nodes(0)
                     _bookmarksTreeView.Nodes(0).EnsureVisible()
                  End If

                  ' The node is keyed by the computer name and expands only when auto-expand is
                  ' checked and the node exists.
                  Dim ctlNode As Node = _bookmarksTreeView.GetNodeByKey(My.Computer.Name)
                  If _favoriteOptionsMenuItem.Checked AndAlso ctlNode IsNot Nothing Then

                     ctlNode.Expand()
                  End If
               End If
            End With

            _isActivating = False

            ' The timer may be Nothing, so it is checked before Stop.
            If _popupMenuFadeInTimer IsNot Nothing Then
               _popupMenuFadeInTimer.Stop()
            End If

            If _viewFullScreenButton.Checked Then
               UpdatePeekAboo()
            End If

            Me.Focus()
         End If
      End Sub

      ''' <summary>
      ''' Switches full screen on or off: a borderless, maximized window with the ribbon folded.
      ''' </summary>
      Private Sub FullScreen()
         Dim entering As Boolean = Me.FormBorderStyle <> Windows.Forms.FormBorderStyle.None
         _viewFullScreenButton.Checked = entering
         Me.FormBorderStyle = If(entering, Windows.Forms.FormBorderStyle.None, Windows.Forms.FormBorderStyle.Sizable)
         Me.WindowState = If(entering, FormWindowState.Maximized, FormWindowState.Normal)
         _mainRibbon.MinimizedMode = entering
      End Sub

      ''' <summary>
      ''' A window shown again in full screen covers the screen and is drawn afresh.
      ''' </summary>
      Private Sub UpdatePeekAboo()
         Me.WindowState = FormWindowState.Maximized
         Me.BringToFront()
         Me.Refresh()
      End Sub

      ''' <summary>
      ''' Releases the window's theme manager before the program ends.
      ''' </summary>
      Private Sub CloseThemeManager()
         If _kryptonManager IsNot Nothing Then _kryptonManager.Dispose()
      End Sub

#End Region

#End Region

   End Class
End Namespace
