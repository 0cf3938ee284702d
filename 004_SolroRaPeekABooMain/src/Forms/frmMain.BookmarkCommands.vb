' Carries out the bookmark commands of the main window: zooming the page preview, showing property
' dialogs, renaming, scheduling, exporting, reloading, and starting background page updates. Most
' commands take keys and branch on the key's prefix: one prefix is looked up with
' BookmarkDB.GetBookmarkByKey, another with GetFolderByKey, and any other key is skipped. Renames
' and schedule edits write through the bookmark or folder row and then call BookmarkDB.UpdateDS,
' after which the tree, grid, thumbnails, menu and recent list are patched by hand. Page updates
' run on two background workers, each handed a list of bookmark rows; the Start, Stop and reindex
' buttons are toggled around them.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Threading
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Docking
Imports System.Collections.ObjectModel
Imports System.Text.Encoding
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Data
Imports SolroRa.WebBrowser
Imports System.Management
Imports System.Drawing.Imaging
Imports System.Web.UI
Imports SolroRa.Controls.ThumbnailViewer
Imports PeekABoo.Common
Imports SolroRa.EntrySet
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Dialogs
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.Bookmarks

Namespace Forms
    Partial Public Class frmMain
        Inherits KryptonForm

#Region "PInvoke"

#Region "Signatures imported from user32.DLL"

#End Region

#Region "Signatures imported from winspool.drv (Print Spooler API)"

#End Region

#Region "Kernel32.DLL"
#End Region

#End Region

#Region "Private Variables"

#End Region

#Region "Private Methods"
        ''' <summary>
        ''' Sizes the preview picture to the selected zoom button.
        ''' </summary>
        ''' <param name="sender">The text of the selected zoom button.</param>
        Private Sub SetImageZoom(ByVal sender As String)

            ' Natural image size, read after AutoSize below, is the base for the aspect-ratio
            ' arithmetic in the Height and Width cases.
            Dim image_height, image_width As Integer
            Dim p As New Point(0, 0)

            ' Scrolls the panel back to its origin so that the box placed at (0, 0) lines up with
            ' the visible top-left corner.
            _previewPanel.AutoScrollPosition = p
            _previewPanel.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink

            With _previewPictureBox
                ' AutoSize has to come first: it makes the box take the image's own size, so Width
                ' and Height read next are the picture's pixels rather than the last zoom.
                .SizeMode = PictureBoxSizeMode.AutoSize
                .Location = New Point(0, 0)
                image_width = .Width
                image_height = .Height
            End With

            Select Case sender

                ' Default zoom gives a square as tall as the panel, whatever the image's shape,
                ' and keeps AutoSize mode.
                Case _previewDefaultButton.Text

                    With _previewPictureBox
                        .Width = _previewPanel.Height
                        .Height = _previewPanel.Height

                    End With

                Case _previewHeightButton.Text

                    With _previewPictureBox
                        .SizeMode = PictureBoxSizeMode.StretchImage

                        If (image_height > 0) AndAlso (image_width > 0) Then
                            ' Keeps the aspect ratio at the panel's height; for example, a
                            ' 600-high, 800-wide image in a 400-high panel gets Width = 400 / 600
                            ' * 800 ≈ 533. A zero size leaves the width as AutoSize set it.
                            .Width = CInt((_previewPanel.Height / image_height) * image_width)
                        End If
                        .Height = _previewPanel.Height

                    End With

                Case _previewWidthButton.Text

                    With _previewPictureBox
                        .SizeMode = PictureBoxSizeMode.StretchImage

                        ' The box is 20 less than the panel's width, while the height below is
                        ' scaled by the full panel width: a panel 520 wide and an 800 × 600 image
                        ' give Width 500 and Height 520 / 800 * 600 = 390.
                        .Width = _previewPanel.Width - 20

                        If image_width > 0 Then
                            .Height = CInt((_previewPanel.Width / image_width) * image_height)
                        End If


                    End With

            End Select

        End Sub

        ''' <summary>
        ''' Shows the properties.
        ''' </summary>
        ''' <param name="key">The key.</param>
        ''' <param name="selectDetails">if set to <c>true</c> [select details].</param>
        Private Sub ShowProperties(ByRef key As String, ByVal selectDetails As Boolean)

            ' Keys with this prefix are the ones the other commands look up as bookmarks; the
            ' ElseIf prefix is the folder one. A key with neither prefix opens nothing.
            If key.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                Dim frmproperties = New frmProperties(key)

                With frmproperties
                    ' When the main window is hidden, there is no parent to center on, so the
                    ' dialog becomes top-level and is centered on the screen, and the popup menu
                    ' fade-out timer is started first.
                    If Me.Visible = True Then
                        .StartPosition = FormStartPosition.CenterParent
                    Else
                        _popupMenuFadeOutTimer.Start()
                        .TopLevel = True
                        .StartPosition = FormStartPosition.CenterScreen
                    End If

                    ' Lets a schedule change made in the dialog call SetNewItemEnabled while the
                    ' dialog is still open.
                    AddHandler .ScheduleUpdated, AddressOf SetNewItemEnabled

                    ' selectDetails only opens the details tab; the folder dialog below has no
                    ' such option.
                    If selectDetails = True Then .tabProperties.SelectedPage = (.tabDetails)
                    .ShowDialog(Me)
                End With

            ElseIf key.StartsWith(ResourceStrings.DecodeString(118735197)) Then

                ' Same placement and ScheduleUpdated wiring as the bookmark dialog, but with the
                ' folder properties form.
                Dim frmproperties = New frmFolderProperties(key)

                With frmproperties
                    If Me.Visible = True Then
                        .StartPosition = FormStartPosition.CenterParent
                    Else
                        _popupMenuFadeOutTimer.Start()
                        .TopLevel = True
                        .StartPosition = FormStartPosition.CenterScreen
                    End If

                    AddHandler .ScheduleUpdated, AddressOf SetNewItemEnabled

                    .ShowDialog(Me)
                End With

            End If
        End Sub

        ''' <summary>
        ''' Renames the bookmarks and folders for the given keys
        ''' </summary>
        ''' <param name="keys">The search keys of the bookmarks and folders</param>
        Private Sub RenameBookmarks(ByVal keys As List(Of String))

            'load the bookmark information
            Dim frmRenameDialog As frmBookmarkRename = Nothing
            Dim bookmark As peek_bookmarksRow = Nothing
            Dim folder As peek_foldersRow = Nothing
            Dim strnewname As String

            ' Asks once before renaming several items; with a single key the rename dialog opens
            ' straight away.
            If keys.Count > 1 Then
                Dim response = KryptonMessageBox.Show(Me, LocalizedResources.GetText060(), LocalizedResources.GetText864(), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If response = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            'Cycle for each bookmark or folder selected to be renamed
            For Each eachKey In keys
                ' IsParentFolder marks keys that are not renamed: keys with neither prefix, and
                ' any key whose tree node sits at the top level.
                Dim IsParentFolder As Boolean = False
                bookmark = Nothing
                folder = Nothing

                If eachKey.StartsWith(ResourceStrings.DecodeString(118743483)) Then
                    bookmark = BookmarkDB.GetBookmarkByKey(eachKey)
                    If bookmark IsNot Nothing Then
                        'Instantiate the rename dialog
                        frmRenameDialog = New frmBookmarkRename(bookmark)
                    Else
                        ' A key whose bookmark is not found ends the whole command, not just this
                        ' item; the folder branch below does the same.
                        Exit Sub
                    End If
                ElseIf eachKey.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                    'Ok get the folder obj
                    folder = BookmarkDB.GetFolderByKey(eachKey)
                    If folder IsNot Nothing Then
                        'Instantiate the rename dialog
                        frmRenameDialog = New frmBookmarkRename(folder)
                    Else
                        Exit Sub
                    End If
                Else
                    IsParentFolder = True
                End If

                Dim tvnode = _bookmarksTreeView.GetNodeByKey(eachKey)

                ' Top-level tree nodes (IndentLevel 0) are skipped even when their key has a
                ' bookmark or folder prefix.
                If tvnode IsNot Nothing AndAlso tvnode.IndentLevel = 0 Then IsParentFolder = True

                If IsParentFolder = False Then
                    'The menu item that shows this bookmark or folder
                    Dim menu = _bookmarkMenu.Items.Find(eachKey, True)

                    'Open the rename dialog
                    If frmRenameDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit For

                    strnewname = frmRenameDialog.NewNameBox.Text

                    If bookmark IsNot Nothing Then
                        ' The compare ignores case, so a name that only changes case (for example
                        ' "news" to "News") skips the data rename but still reaches the tree, grid
                        ' and menu updates below with the new text.
                        If strnewname.ToLower <> bookmark.bookmark_name.ToLower Then

                            ' A True result means the name is refused; a message is shown and the
                            ' whole command ends, leaving the remaining keys unrenamed.
                            Dim result = bookmark.RenameCheck(frmRenameDialog.NewNameBox.Text)

                            If result = True Then

                                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1127(), Environment.NewLine), LocalizedResources.GetText364(),
                                                MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Exit Sub

                            End If

                            _isClosing = True

                            ' The preview image and the matching thumbnail's image are disposed
                            ' and cleared before bookmark.Rename runs; only the first thumbnail
                            ' whose Tag equals the key is touched.
                            If _previewPictureBox.Image IsNot Nothing Then
                                _previewPictureBox.Image.Dispose()
                                _previewPictureBox.Image = Nothing
                            End If

                            'Dispose of the image.
                            For Each vImage As ImageViewer In _thumbnailFlowPanel.Controls
                                If MessageBoxHelper.ToSafeString(vImage.Tag) = eachKey Then
                                    vImage.Image.Dispose()
                                    vImage.Image = Nothing
                                    Exit For
                                End If
                            Next


                            bookmark.Rename(strnewname)

                            ' The tooltip is rebuilt after Rename so it reflects the row's new
                            ' values.
                            If tvnode IsNot Nothing Then tvnode.Tooltip = MakeTooltip(bookmark)

                            TrimWorkingSet()

                        End If


                    ElseIf folder IsNot Nothing Then

                        'Check if folder name for rename already exists
                        If strnewname.ToLower <> folder.folder_name.ToLower Then

                            Dim result = folder.RenameCheck(strnewname)

                            ' Unlike bookmarks, a refused folder name only shows a message and the
                            ' loop goes on with the next item; the tree, list and menu keep the old name.
                            If result = True Then

                                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1128(), Environment.NewLine), LocalizedResources.GetText365(),
                                                MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Continue For

                            Else
                                folder.Rename(strnewname, True)

                                If tvnode IsNot Nothing Then tvnode.Tooltip = MakeTooltip(folder)
                            End If

                        End If
                    End If

                    If tvnode IsNot Nothing Then
                        tvnode.Text = strnewname
                        ' The node keeps the same key; only its visible text changes, so later
                        ' lookups by key still find it.
                        tvnode.Key = eachKey

                    End If

                    ' Grid rows are matched on their Tag holding the key; the first match gets the
                    ' new name in the page-name column.
                    Dim rows = From r As DataGridViewRow In _linksDataGridView.Rows Select r

                    For Each SelRow In rows
                        If SelRow.Tag IsNot Nothing AndAlso MessageBoxHelper.ToSafeString(SelRow.Tag) = eachKey Then
                            SelRow.Cells(_pageNameColumn.Name).Value = strnewname
                            Exit For
                        End If
                    Next

                    'Give the matching thumbnail the new name
                    For Each TVMainthumbnail As ImageViewer In _thumbnailFlowPanel.Controls
                        If MessageBoxHelper.ToSafeString(TVMainthumbnail.Tag) = eachKey Then

                            ' TitleName is set to the typed name, then replaced by the bookmark's
                            ' MenuName(0) in either branch below; an HTML image page on disk is
                            ' loaded at 512 × 512, otherwise the image is produced by GetHTMLImage
                            ' at the same size.
                            TVMainthumbnail.TitleName = strnewname
                            ' Check if html thumbnail exists to get image from there.
                            If File.Exists(bookmark.HTMLImagePage(False)) Then
                                TVMainthumbnail.TitleName = bookmark.MenuName(0)
                                TVMainthumbnail.LoadImage(bookmark.HTMLImagePage(False), 512, 512)
                            Else
                                TVMainthumbnail.lblName.Text = bookmark.MenuName(0)
                                TVMainthumbnail.Image = bookmark.GetHTMLImage(512, 512, Nothing, True)
                            End If

                            Exit For
                        End If
                    Next

                    ' Saves the dataset after each item, so earlier renames are already stored if
                    ' a later item stops the loop.
                    BookmarkDB.UpdateDS(True)


                    ' Find searched all menu levels for an item named by the key; only the first
                    ' match is renamed.
                    If menu.Length > 0 Then
                        menu(0).Text = strnewname
                    End If

                    ' Updates the matching entry in the ribbon's recent list; keys that are not
                    ' bookmarks leave that list as it is.
                    Rename(eachKey)
                End If
            Next

        End Sub

        ''' <summary>
        ''' Lets the user set the schedule of each selected bookmark.
        ''' </summary>
        ''' <param name="keys">The keys of the bookmarks.</param>
        Private Sub EditSchedules(ByRef keys As List(Of String))

            Dim eachKey As String
            Dim bookmark As peek_bookmarksRow
            Dim frmSchedule As frmSetSchedule
            Dim schedule As ScheduleItem

            ' Only the Registered and Premium modes may edit schedules; any other mode gets a
            ' Yes/No prompt, and Yes opens a document instead.
            If _viewSettings = Defaults.CommunitySelectMode.Registered OrElse _viewSettings = Defaults.CommunitySelectMode.Premium Then

                For Each eachKey In keys
                    If Not String.IsNullOrEmpty(eachKey) Then
                        frmSchedule = New frmSetSchedule()
                        bookmark = BookmarkDB.GetBookmarkByKey(eachKey)
                        ' TopMost keeps each schedule dialog above other windows while the keys
                        ' are walked one at a time.
                        frmSchedule.TopMost = True

                        ' A bookmark with no stored schedule starts from a new ScheduleItem;
                        ' otherwise a fresh item is filled from the stored data with SetData, so
                        ' the dialog edits a copy.
                        If bookmark.schedule Is Nothing Then
                            frmSchedule.Schedule = New ScheduleItem()
                        Else
                            schedule = New ScheduleItem()
                            schedule.SetData(bookmark.schedule)
                            frmSchedule.Schedule = schedule
                        End If

                        ' Cancelling any dialog stops the loop; schedules already accepted for
                        ' earlier keys were saved by UpdateDS.
                        If frmSchedule.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit For

                        schedule = frmSchedule.Schedule

                        ' A dialog that returns no schedule clears the stored schedule to an empty
                        ' string and sets the link to its "no schedule" text.
                        If schedule Is Nothing Then
                            _scheduleLink.Text = LocalizedResources.GetText974()
                            bookmark.schedule = String.Empty
                        Else
                            _scheduleLink.Text = LocalizedResources.GetText062()

                            ' An unset start date (Date.MinValue) is replaced by the current time
                            ' before the schedule is serialized with GetData.
                            If schedule.StartedProcessingDate = Date.MinValue Then
                                schedule.StartedProcessingDate = Now
                            End If

                            bookmark.schedule = schedule.GetData()
                        End If

                        BookmarkDB.UpdateDS(False)
                    End If
                Next

            ElseIf KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText502(), Environment.NewLine), LocalizedResources.GetText1212(), MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
                Windows.Forms.DialogResult.Yes Then

                OpenDocument(ResourceStrings.DecodeString(118714566), False)
            End If

        End Sub

        ''' <summary>
        ''' This function is used when we want to export a bookmark
        ''' or a folder of bookmarks to a file that the user chooses.
        ''' </summary>
        ''' <param name="key">The key.</param>
        Private Sub ExportBookmark(ByVal key As String)

            Dim webPageText As String
            ' Filled by CreateSnapshotOfFolder with one key per exported bookmark; its Count goes
            ' into the final message.
            Dim itemsExported As New Collection 'This collection will hold the items being exported

            Dim exportbookmark As peek_bookmarksRow = Nothing
            Dim folderObj As peek_foldersRow = Nothing
            Dim lName As String

            ' This is the WPF dialog from Microsoft.Win32, whose ShowDialog returns a nullable
            ' Boolean.
            Dim vDialog = New Microsoft.Win32.SaveFileDialog

            ' Unlike the other commands, the folder prefix is tested on the lower-cased key, so
            ' the prefix matches regardless of case.
            If key.ToLower.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                'Ok get the folder obj
                folderObj = BookmarkDB.GetFolderByKey(key)
                If folderObj IsNot Nothing Then
                    lName = folderObj.folder_name
                Else
                    ' A folder key that finds no folder still exports, under a default name
                    ' followed by today's long date.
                    lName = LocalizedResources.GetText089() & Now.ToLongDateString
                End If

            Else
                exportbookmark = BookmarkDB.GetBookmarkByKey(key)
                lName = exportbookmark.bookmark_name

            End If

            ' Only the HTML export option does anything; with it unchecked the method returns
            ' without showing a dialog.
            Select Case True
                Case _exportOptionHtmlRadioButton.Checked

                    With vDialog
                        .Title = LocalizedResources.GetText405()
                        .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                        .Filter = LocalizedResources.GetText484()
                        .FileName = lName

                        ' A cancelled or closed dialog returns False or Nothing, and both skip the
                        ' export.
                        If .ShowDialog Then

                            Try

                                ' Bookmark images are copied into the folder of the chosen file,
                                ' so the image names written in the page resolve beside it.
                                Dim vPath As String = New System.IO.FileInfo(.FileName).DirectoryName


                                'Populate the items to be exported
                                webPageText = CreateSnapshotOfFolder(key, itemsExported, True, vPath)

                                'Use the save file dialogue as the export file path
                                My.Computer.FileSystem.WriteAllText(vDialog.FileName, webPageText, False)

                                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1304(), itemsExported.Count), LocalizedResources.GetText401(), MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Catch ex As Exception
                                ' Any failure while copying images or writing the page is shown
                                ' with its message instead of being thrown.
                                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1041(), Environment.NewLine, ex.Message), LocalizedResources.GetText368(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If
                    End With

            End Select

        End Sub


        ''' <summary>
        ''' Reloads the bookmark collection after the user confirms it.
        ''' </summary>
        Private Sub ReloadBookmarks()

            If KryptonMessageBox.Show(Me, LocalizedResources.GetText058(), LocalizedResources.GetText849(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then

                ' The update and reindex controls stay disabled while the collection is rebuilt,
                ' and are enabled again once every step below has finished.
                _optionsToolsReindexButton.Enabled = False
                _optionsStartButton.Enabled = False
                _favoriteStartButton.Enabled = False
                _favoriteUpdatePageMenuItem.Enabled = False
                ' Closes whatever child form is in the right-hand panel and empties the grid and
                ' thumbnails before the data is loaded again.
                ShowChildForm(Nothing)
                delList()

                BookmarkDB.LoadBookmarks(True)
                ' The folder tree is rebuilt with the grouping stored in the settings.
                RefreshFolderView(CType(My.Settings.Option_Folder_View, Defaults.FolderGrouping), True)
                LoadBookmarks()
                RefreshAfterChange()
                _optionsToolsReindexButton.Enabled = True
                _optionsStartButton.Enabled = True
                _favoriteStartButton.Enabled = True
                _favoriteUpdatePageMenuItem.Enabled = True
            End If

        End Sub

        ''' <summary>
        ''' Checks the free disk space and starts the background scan of the
        ''' given bookmarks, or of the bookmarks of the selected browsers.
        ''' </summary>
        Private Sub LoadThumbnails(ByVal useParam As Boolean, ByVal bookmarks As List(Of peek_bookmarksRow))

            Dim bookmarkCount As Integer
            Dim TotalFileSize As Long

            Try

                ' Adds up the size of the program's files under the base location, in all
                ' subfolders, skipping one file extension; the result lowers the space the scan is
                ' expected to need.
                Dim ProgramDir As New DirectoryInfo(String.Format(ResourceStrings.DecodeString(118726336), My.Settings.Option_Base_File_Location, My.Application.Info.ProductName))
                Dim PeekABooFiles() As FileInfo = ProgramDir.GetFiles(ResourceStrings.DecodeString(118717800), SearchOption.AllDirectories)

                For Each file1 As FileInfo In PeekABooFiles
                    Select Case file1.Extension
                        Case ResourceStrings.DecodeString(118717074)
                            Continue For
                    End Select
                    TotalFileSize += file1.Length
                Next

                ' The drive is named by the first two characters of the base location, which for a
                ' local path is the drive letter and colon.
                Dim BaseDrive As New DriveInfo(My.Settings.Option_Base_File_Location.Substring(0, 2))

                ' Holds a count of bookmarks, not bytes: every bookmark row when bookmarks is
                ' Nothing, otherwise only the given ones.
                bookmarkCount = If(bookmarks Is Nothing, BookmarkDB.ds.peek_bookmarks.Rows.Count, bookmarks.Count)

                ' About 200,000 bytes are budgeted per bookmark, minus what is already on disk:
                ' 100 bookmarks with 5,000,000 bytes of files need 20,000,000 − 5,000,000 =
                ' 15,000,000 bytes free. When space is short, Cancel on the warning ends the
                ' command.
                If BaseDrive.AvailableFreeSpace < ((bookmarkCount * 200000) - TotalFileSize) Then
                    If KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1334(), Environment.NewLine), LocalizedResources.GetText1279(),
                                       MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If

                End If
            Catch ex As Exception
            End Try


            _favoriteStartButton.Enabled = False
            _optionsStartButton.Enabled = False
            _optionsToolsReindexButton.Enabled = False

            _updatesProgressBar.Value = 0

            _updatesProgressBar.Visible = True

            ' The useParam flag is kept in _isShuttingDown for as long as the scan runs.
            _isShuttingDown = useParam

            'Load only specific bookmarks.
            If bookmarks IsNot Nothing Then
                SetProgressBarValue()
                ' Given rows go to the worker as they are; without them the rows are chosen below
                ' by which browser views are checked.
                _updateAllBookmarksWorker.RunWorkerAsync(bookmarks)
            Else
                ' Each checked browser view puts its number (0, 1 or 2) into the filter; an
                ' unchecked one passes -1 in its place.
                Dim rows = CType(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118718313),
                        If(_viewIeMenuItem.Checked, 0, -1),
                        If(_viewFirefoxMenuItem.Checked, 1, -1),
                        If(_viewChromeMenuItem.Checked, 2, -1))), peek_bookmarksRow())

                _updateAllBookmarksWorker.RunWorkerAsync(rows.ToList())
            End If


            With _menuPopup.MenuControl
                ' The popup menu copies the Start and Stop states as they are here, before Stop is
                ' enabled on the lines below.
                .SetPreviewUpdateEnabled(_optionsStartButton.Enabled)
                .SetPreviewStopEnabled(_optionsStopButton.Enabled)
            End With

            _optionsStopButton.Enabled = True
            _favoriteStopButton.Enabled = True

        End Sub

        ''' <summary>
        ''' Collects the bookmarks for the given keys and starts browsing them in the background.
        ''' </summary>
        ''' <param name="keys">The keys of the bookmarks and folders.</param>
        Private Sub QueueBookmarkLoad(ByVal keys As List(Of String))

            Dim folder As peek_foldersRow = Nothing
            Dim bookmark As peek_bookmarksRow = Nothing
            Dim folderBookmarks() As peek_bookmarksRow = Nothing

            'Load all the bookmarks based on the key
            'value passed to this function
            Dim bookmarks As New List(Of peek_bookmarksRow)

            ' A second request while the single-page worker runs is dropped before any control is
            ' disabled or any row is gathered.
            If _updateBookmarkWorker.IsBusy = True Then Exit Sub
            _favoriteUpdatePageMenuItem.Enabled = False
            _favoriteUpdatePageButton.Enabled = False
            _favoriteWorkOfflineButton.Enabled = False
            _optionsToolsReindexButton.Enabled = False

            SetProgressBarValue()

            With _busyLoadingCircle
                .Visible = True
                .LoadingCircleControl.Active = True
            End With

            For Each eachKey In keys
                folder = Nothing
                bookmark = Nothing

                If eachKey.StartsWith(ResourceStrings.DecodeString(118743483)) Then

                    bookmark = BookmarkDB.GetBookmarkByKey(eachKey)
                    Me._statusHeaderLabel.Values.Text = String.Format(LocalizedResources.GetText1207(), bookmark.bookmark_name)

                    _statusHeaderLabel.Invalidate()

                    ' The page-update label is written only when the all-bookmarks worker is idle,
                    ' so its own progress text is not replaced.
                    If _updateAllBookmarksWorker.IsBusy = False Then
                        _pageUpdateStatusLabel.Text = String.Format(LocalizedResources.GetText1207(), bookmark.bookmark_name)
                    End If

                ElseIf eachKey.StartsWith(ResourceStrings.DecodeString(118735197)) Then

                    folder = BookmarkDB.GetFolderByKey(eachKey)

                End If

                'Evaluate if we need to return one bookmark
                'or evaluate the entire folder
                If folder IsNot Nothing Then
                    'This is a folder of bookmarks.
                    Select Case folder.folder_type
                        ' Top-website and library folders contribute only their own bookmark rows;
                        ' other folders are searched recursively, subfolders included.
                        Case TypeOfBookmark.TopWebSite, TypeOfBookmark.Library

                            folderBookmarks = folder.Getpeek_bookmarksRows()

                        Case Else

                            folderBookmarks = GetAllBookmarks(eachKey)

                    End Select

                    ' Rows are appended in key order without removing duplicates, so a bookmark
                    ' selected alongside its folder is queued twice.
                    bookmarks.AddRange(folderBookmarks)

                ElseIf bookmark IsNot Nothing Then
                    'We are only evaluating a single bookmark
                    bookmarks.Add(bookmark)
                    ' Queueing a single bookmark remembers the current viewer as the previous one.
                    _previousViewer = _currentViewer

                End If

            Next

            ' The tray icon switches to the update image while the worker runs.
            _trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Update_Refresh

            'Start the browsing of bookmarks
            _updateBookmarkWorker.RunWorkerAsync(bookmarks)

        End Sub

        ''' <summary>
        ''' The bookmark of key, or every bookmark of the folder of key and of its subfolders.
        ''' </summary>
        Private Function GetAllBookmarks(ByVal key As String) As peek_bookmarksRow()
            ' Bookmark keys are tried first and give a one-element array; a key that is neither a
            ' bookmark nor a folder gives an empty array.
            Dim bookmark As peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If bookmark IsNot Nothing Then Return New peek_bookmarksRow() {bookmark}
            Dim folder As peek_foldersRow = BookmarkDB.GetFolderByKey(key)
            If folder Is Nothing Then Return New peek_bookmarksRow() {}
            ' A folder's own bookmarks come first, then each subfolder's, depth first: folder A
            ' with 2 bookmarks and subfolder B with 3 gives 5 rows, A's two first.
            Dim bookmarks As New List(Of peek_bookmarksRow)(folder.Getpeek_bookmarksRows())
            For Each subFolder As peek_foldersRow In BookmarkDB.GetFoldersByKey(folder.Key)
                bookmarks.AddRange(GetAllBookmarks(subFolder.Key))
            Next
            Return bookmarks.ToArray()
        End Function

        ''' <summary>
        ''' A web page listing the bookmarks of key with links, each with its page image copied
        ''' beside the page when images are wanted. Each bookmark's key is added to itemsExported.
        ''' </summary>
        Private Function CreateSnapshotOfFolder(ByVal key As String, ByVal itemsExported As Collection, ByVal withImages As Boolean, ByVal imagePath As String) As String
            Dim page As New System.Text.StringBuilder("<html><body><dl>")
            For Each bookmark As peek_bookmarksRow In GetAllBookmarks(key)
                ' The URL is encoded as an attribute and the name as text, so quotes or angle
                ' brackets in either cannot break the page markup.
                page.AppendFormat("<dt><a href=""{0}"">{1}</a></dt>", Web.HttpUtility.HtmlAttributeEncode(bookmark.url), Web.HttpUtility.HtmlEncode(bookmark.bookmark_name))
                If withImages AndAlso File.Exists(bookmark.HTMLImagePage(False)) Then
                    Dim imageName As String = Path.GetFileName(bookmark.HTMLImagePage(False))
                    ' Only the file name is kept, and existing files are overwritten, so two
                    ' bookmarks whose image pages share a file name leave one image that both
                    ' entries point to.
                    File.Copy(bookmark.HTMLImagePage(False), Path.Combine(imagePath, imageName), True)
                    page.AppendFormat("<dd><img src=""{0}""/></dd>", Web.HttpUtility.HtmlAttributeEncode(imageName))
                End If
                ' Every bookmark counts as exported, whether or not it has an image.
                itemsExported.Add(bookmark.Key)
            Next
            Return page.Append("</dl></body></html>").ToString()
        End Function

        ''' <summary>
        ''' Shows form inside the right-hand panel in place of the one there; Nothing just closes
        ''' that one.
        ''' </summary>
        Private Sub ShowChildForm(ByVal form As Form)
            ' ToList takes a copy first because closing a form can remove it from the panel's
            ' controls while they are being walked.
            For Each child As Form In _mainRightPanel.Controls.OfType(Of Form)().ToList()
                child.Close()
            Next
            If form Is Nothing Then Exit Sub
            ' A form can be added to a control only when it is not top-level; without a border and
            ' docked to fill, it looks like part of the panel.
            form.TopLevel = False
            form.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            form.Dock = DockStyle.Fill
            _mainRightPanel.Controls.Add(form)
            form.BringToFront()
            form.Show()
        End Sub

        ''' <summary>
        ''' Empties the bookmark list and the thumbnails.
        ''' </summary>
        Private Sub delList()
            _linksDataGridView.Rows.Clear()
            _linksDataGridView.Tag = Nothing
            ' Works on a copied list because RemoveImageViewer may change the panel's controls;
            ' each viewer is removed by the key kept in its Tag.
            For Each viewer As ImageViewer In _thumbnailFlowPanel.Controls.OfType(Of ImageViewer)().ToList()
                RemoveImageViewer(MessageBoxHelper.ToSafeString(viewer.Tag))
            Next
            _thumbnailFlowPanel.Tag = Nothing
        End Sub

        ''' <summary>
        ''' Starts the progress bar from zero for a new run of page updates.
        ''' </summary>
        Private Sub SetProgressBarValue()
            ' Value is reset before showing the bar, so a new run never starts from the end of the
            ' last one.
            _updatesProgressBar.Value = 0
            _updatesProgressBar.Visible = True
        End Sub

        ''' <summary>
        ''' Gives the renamed bookmark's entry in the recent list of the application menu its new name.
        ''' </summary>
        Private Sub Rename(ByVal key As String)
            ' Folder keys and keys with no bookmark leave the list as it is; each recent entry
            ' whose Tag equals the key takes the bookmark's current MenuName(0).
            Dim bookmark As peek_bookmarksRow = BookmarkDB.GetBookmarkByKey(key)
            If bookmark Is Nothing Then Exit Sub
            For Each recent As KryptonRibbonRecentDoc In _mainRibbon.RibbonAppButton.AppButtonRecentDocs
                If MessageBoxHelper.ToSafeString(recent.Tag) = key Then recent.Text = bookmark.MenuName(0)
            Next
        End Sub

#End Region

    End Class

End Namespace
