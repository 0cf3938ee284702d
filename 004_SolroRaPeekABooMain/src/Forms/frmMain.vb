' Holds the main window's state as one part of a partial class. It declares component references,
' counters, flags, colours, view and popup references, timers, hooks and search positions that the
' class's members read and write. Fields declared WithEvents let handlers bind through Handles
' clauses, so assigning a new object to one of those fields moves its handlers to that object.
' Every field starts at its type's default: zero for counters, False for flags, Color.Empty for
' colours, and Nothing for object references until code assigns them. The final region declares
' user32, winspool and kernel32 functions for platform invoke.
#Region " Imports "

Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports Solrora.SHDocVw
Imports SolroRa.Controls
Imports SolroRa.Controls.DataViewColumns
Imports SolroRa.Controls.ThumbnailViewer
Imports SolroRa.EntrySet.Lists
Imports SolroRa.WebBrowserEx.Controls
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

#End Region

Namespace Forms

	<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
	Partial Public Class frmMain
		Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Designer Generate Codes "

		Private _components As System.ComponentModel.IContainer
		Friend WithEvents _notifyIcon As System.Windows.Forms.NotifyIcon
		Friend WithEvents _starRatingLabel As KryptonLabel
		Friend WithEvents _favoriteRenameMenuItem As ToolStripMenuItem
		Friend WithEvents _favoriteStopButton As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
		Friend CarouselView As Carousel

#End Region

#Region " Declares "

#Region " WebService Proxies "

		Private _updaterProxy As WSUpdaterProxy
		Private _communityProxy As WSCommunityProxy

#End Region

#Region " Tab Pages "

		Private _listPage As ComponentFactory.Krypton.Navigator.KryptonPage
		Private _foldersPage As ComponentFactory.Krypton.Navigator.KryptonPage
		Private _detailsPage As ComponentFactory.Krypton.Navigator.KryptonPage

#End Region

		Private _dialogMode As DialogMode

#Region " Colours "

		Friend HighlightColor As System.Drawing.Color
		Friend SecondaryBackColor As System.Drawing.Color
		Private _borderColor As System.Drawing.Color
		Private _bookmarkMenu As System.Windows.Forms.ContextMenuStrip
		Private _colorScheme As SolroRa.ControlsV.SuperToolTip.ColorSchemes

#End Region

#Region " Variables "

		''' <summary>
		''' This field is Shared, so one value serves every frmMain instance in the process rather
		''' than each form holding its own.
		''' </summary>
		Private Shared _appDataFolder As String

		''' <summary>
		''' Each tally is an Integer. Under Visual Basic's default checked arithmetic, counting past
		''' Integer.MaxValue raises an OverflowException instead of wrapping around.
		''' </summary>
		Private _ieCount As Integer
		Private _firefoxCount As Integer
		Private _chromeCount As Integer
		Private _deadCount As Integer
		Private _securityRequiredCount As Integer
		Private _softErrorCount As Integer
		Private _columnWidth As Integer
		Private _columnHeight As Integer
		Private _dragOffset As Integer

		Private _currentViewer As SolroRa.Controls.ThumbnailViewer.ImageViewer
		Private _previousViewer As SolroRa.Controls.ThumbnailViewer.ImageViewer

		Private _bookmarkView As BookmarkRowHandler
		Private _searchView As FolderRowHandler
		Private _updateView As TextHandler

		Private _isUpdating As Boolean
		Private _isSearching As Boolean
		Private _isDialogOpen As Boolean
		Private _ignoreEvents As Boolean
		Private _isClosing As Boolean
		Private _isLocked As Boolean

		Private _communityProxy2 As WSCommunityProxy
		Private _searchModel As BookmarkLoader
		Private _notificationPanel As BookmarkPopup
		Private _bookmarkTooltip As SolroRa.ControlsV.TooltipPopup
		''' <summary>
		''' A Microsoft.VisualBasic.Collection indexes from 1, while the List(Of String) in
		''' _pendingPaths indexes from 0, so loops over the two need different bounds.
		''' </summary>
		Private _pendingItems As Collection

		Friend WithEvents _driveDetector As SolroRa.Controls.DriveDetection.DriveDetector
		Private _isDriveScanning As Boolean
		Private _isShuttingDown As Boolean

		Private _menuPopup As frmMenuPopup

#End Region

#Region " Hooks - Keyboard & Mouse "

		Friend WithEvents _keyboardHook As SolroRa.ControlsV.Hook.LLKeyboardHook
		Friend WithEvents _mouseHook As SolroRa.ControlsV.LLMouseHook

#End Region

#Region " HDocSW "

		Private _internetExplorer As Solrora.SHDocVw.InternetExplorer

#End Region

#Region " Search "

		''' <summary>
		''' Both search values start at 0, so a count of 0 paired with an index of 0 is the state
		''' before any match has been recorded.
		''' </summary>
		Private _currentMatchCount As Integer
		Private _currentMatchIndex As Integer
		Private _lastFilterText As String

#End Region

#Region " Mouse "

		Private _isMouseDown As Boolean
		Private _isPreviewVisible As Boolean
		''' <summary>
		''' Point is a structure, so this field, _dragStartLocation and _clickPoint start at (0,0).
		''' They cannot be compared with Nothing to tell whether they were ever set.
		''' </summary>
		Private _hoverAnchor As Point
		Private _pressedButton As System.Windows.Forms.MouseButtons
		Private _isDragActive As Boolean
		Private _dragStartLocation As Point
		Private _hoverColor As System.Drawing.Color

#End Region

#Region " Node Types "

		Private _selectedBookmarkNode As Node
		Private _previousBookmarkNode As Node

#End Region

		Private _isEvaluationForced As Boolean
		Private _isRegisteredBuild As Boolean
		Private _isFiltering As Boolean

		Private _anchorPoint As Point
		Private _previewSize As Size
		Private _currentPageIndex As Integer
		Private _lastFolderView As Integer
		Private _viewSettings As Defaults.CommunitySelectMode
		Private _isCarouselRunning As Boolean
		Private _isFormLoaded As Boolean

#Region " PopupControls "

		Private _popupLocation As Point
		Private _activePopup As SolroRa.Controls.PopupControl.Popup
		Private _tooltipLocation As Point
		Private _tooltipSize As Size

#End Region

		''' <summary>
		''' FormWindowState defaults to Normal, whose value is 0, so restoring from this field
		''' before it is assigned gives a normal window.
		''' </summary>
		Private _savedWindowState As System.Windows.Forms.FormWindowState
		Private _restoreIndex As Integer

#Region " DataGridPrinter "

		Private _gridPrinter As DataGridViewPrinter

#End Region

		Private _lastEventTime As Date
		Private _accountFilter As String
		Private _pendingPaths As List(Of String)
		Private _currentRow As DataGridViewRow
		Private _noImageViewer As SolroRa.Controls.ThumbnailViewer.ImageViewer
		Private _filterState As WmiEventWatcher
		Private _filterStateBackup As WmiEventWatcher

		Friend WithEvents _systemEvents As Microsoft.Win32.SystemEvents

#Region " Preload "

		''' <summary>
		''' Like _appDataFolder, this flag is Shared, so once set it stays set for any later frmMain
		''' instance in the same process.
		''' </summary>
		Private Shared _isStartupComplete As Boolean

#End Region

#Region " Constants "

		''' <summary>
		''' Each constant's value is spelled exactly like its name, so the name and the string
		''' literal refer to the same key.
		''' </summary>
		Protected Const WebSite_description As String = "WebSite_description"
		Protected Const WebSite_count As String = "WebSite_count"
		Protected Const WebSite As String = "WebSite"
		Protected Const WebSite_Ranking As String = "WebSite_Ranking"
		Protected Const WebSite_name As String = "WebSite_name"
		Protected Const WebSite_URL As String = "WebSite_URL"

#End Region ' Constants

#Region " Timers "

		''' <summary>
		''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
		''' without marshalling through Invoke.
		''' </summary>
		Friend WithEvents _notifyFadeInTimer As System.Windows.Forms.Timer

		Friend WithEvents _notifyFadeOutTimer As System.Windows.Forms.Timer

		Friend WithEvents _popupMenuFadeInTimer As System.Windows.Forms.Timer

		Friend WithEvents _popupMenuFadeOutTimer As System.Windows.Forms.Timer

		Friend WithEvents _scheduleUpdateTimer As System.Windows.Forms.Timer

		Friend WithEvents _toolTipTimer As System.Windows.Forms.Timer

		Friend WithEvents _toolTipFadeInTimer As System.Windows.Forms.Timer

		Friend WithEvents _toolTipFadeOutTimer As System.Windows.Forms.Timer

		Friend WithEvents _toolTipNotifyTimer As System.Windows.Forms.Timer

#End Region

		Private _contextPopup As SolroRa.Controls.PopupControl.Popup

#Region " Controls "

		Private _focusedControl As Control

#End Region

#Region " Strings "

		Private _activeDriveName As String

#End Region

#Region " Forms "

		Private _waitDialog As SolroRa.PeekABoo.Main.Dialogs.frmWait

#End Region

#Region " Integers "

		Private _primaryZoomPercent As Integer
		Private _secondaryZoomPercent As Integer
		Private _menuNameWidth As Integer

#End Region

#Region " Booleans "

		Private _isWaitVisible As Boolean

#End Region

		Private _importedCount As Integer

#Region " Enumerations "

		Private _bookmarkType As SolroRa.PeekABoo.Data.BLL.TypeOfBookmark

#End Region

#Region " Colours "

		Friend TextColor As System.Drawing.Color
		Friend ErrorColor As System.Drawing.Color
		Friend HighlightColor2 As System.Drawing.Color
		Friend ThemeHighlightColor As System.Drawing.Color
		Friend ThemeBackColor As System.Drawing.Color
		Friend CriticalColor As System.Drawing.Color

#End Region

#Region " Browser "

#End Region

#Region " Point "

		Private _clickPoint As Point

#End Region

#End Region

#Region " Windows APIs "

		''' <summary>
		''' SetLastError lets Marshal.GetLastWin32Error report the cause of a failure. FindWindow
		''' returns IntPtr.Zero when no top-level window matches, and passing Nothing for either
		''' argument matches any value for that argument.
		''' </summary>
		<DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
		Friend Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
		End Function

		Friend Declare Function SetFocus Lib "user32" (ByVal hWnd As IntPtr) As IntPtr

		''' <summary>
		''' Returns False when Windows declines to bring the window to the front, so a caller cannot
		''' assume activation took effect.
		''' </summary>
		<DllImport("user32.dll")>
		Friend Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
		End Function

		''' <summary>
		''' Declare Auto selects the Unicode or ANSI entry point for the platform. uFlags is a bit
		''' mask of SWP_ values that decides whether position, size or z-order is applied.
		''' </summary>
		Private Declare Auto Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal cx As Int32, ByVal cy As Int32, ByVal uFlags As Int32) As Boolean

		''' <summary>
		''' With fMode 0 this returns the DEVMODE buffer size in bytes. With output flags it fills
		''' the buffer at pDevModeOutput, and a negative result signals failure.
		''' </summary>
		Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hwnd As IntPtr, ByVal hPrinter As IntPtr, ByVal pDeviceName As String, ByVal pDevModeOutput As IntPtr, ByVal pDevModeInput As IntPtr, ByVal fMode As Int32) As Int32

		''' <summary>
		''' GlobalFree returns IntPtr.Zero on success and the original handle on failure. The memory
		''' should be unlocked before it is freed.
		''' </summary>
		Private Declare Auto Function GlobalFree Lib "kernel32.dll" (ByVal pDevMode As IntPtr) As IntPtr
		''' <summary>
		''' GlobalLock turns a movable global handle into a usable pointer and must be balanced by
		''' GlobalUnlock, which returns 0 once the lock count reaches zero.
		''' </summary>
		Private Declare Auto Function GlobalLock Lib "kernel32.dll" (ByVal hMem As IntPtr) As IntPtr
		Private Declare Auto Function GlobalUnlock Lib "kernel32.dll" (ByVal hMem As IntPtr) As Int32

#End Region

	End Class

End Namespace
