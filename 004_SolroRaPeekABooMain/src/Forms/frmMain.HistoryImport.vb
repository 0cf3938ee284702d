' Imports visit dates from Chrome and Firefox history and the Internet Explorer URL cache into the
' in-memory bookmark table, and runs the main form's periodic schedule. For every history or cache
' URL, the matching bookmark rows are found. A row is changed and passed to InvokeBookmarkUpdate
' only when the visit is newer than its stored date. OnScheduleTick stops its timer, does
' housekeeping every fifth tick, starts background workers whose schedules are due, and restarts
' the timer last. The remaining handlers drive the tray balloon, column options, preview buttons
' and bookmark menu items.
#Region "Imports"

Imports System.IO
Imports System.Runtime.InteropServices
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Dialogs
Imports ComponentFactory.Krypton.Toolkit

#End Region

Namespace Forms

    Partial Public Class frmMain
        Inherits KryptonForm

#Region "Declarations"

        ''' <summary>
        ''' Counts schedule ticks since the last housekeeping pass. OnScheduleTick resets it to zero
        ''' when it reaches 5, so it only holds 1 to 4 between ticks.
        ''' </summary>
        Private _scheduleTickCount As Integer

#End Region

#Region " Profile update code "

        ''' <summary>
        ''' This method reads the History file on the user's PC, checks to see if the stored bookmark is older then the
        ''' history item, and if so updates the bookmark record with the new date and increments the vistis count.
        ''' </summary>
        Private Sub ImportChromeHistory()
            ' Any exception ends the whole import without a message. Rows already updated before
            ' the failure keep their changes.
            Try
                Dim dsChrome As history = BookmarkDB.ChromeLoadHistory()
                If dsChrome IsNot Nothing Then
                    For Each DrHistory As history.urlsRow In dsChrome.urls
                        ' Matching rows come from a DataTable filter built from a format string,
                        ' the history URL with one decoded substring removed, and the number 2.
                        ' The Firefox and IE imports pass 1 and 0 in that position.
                        Dim arrBookmark As Bookmarks.peek_bookmarksRow() = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118718051), DrHistory.url.Replace(ResourceStrings.DecodeString(118718389), String.Empty), 2)), Bookmarks.peek_bookmarksRow())
                        For Each Bm As Bookmarks.peek_bookmarksRow In arrBookmark
                            Dim dtHistory As DateTime
                            If Not DrHistory.last_visit_time = 0 Then
                                dtHistory = New DateTime(2010, 1, 1)
                            Else
                                dtHistory = ConvertChromeTime(CULng(DrHistory.last_visit_time))
                            End If
                            ' Only a strictly newer visit changes the row. Running the import
                            ' again over the same history finds equal dates and does not increment
                            ' count_visited a second time.
                            If Bm.date_last_visited < dtHistory Then
                                ' Update record with later visit date
                                With Bm
                                    ' The three flags are cleared and the visit is counted before
                                    ' the row is handed to InvokeBookmarkUpdate, so the update
                                    ' sees the final values.
                                    .is_updated = False
                                    .page_is_dead = False
                                    .page_soft_error = False
                                    .count_visited += 1
                                    .date_last_visited = dtHistory
                                End With
                                ' If the cache date is older then don't update the record.
                                InvokeBookmarkUpdate(Bm)
                            End If
                        Next
                    Next


                End If
            Catch ex As Exception
                ' do nothing for now
            End Try
        End Sub
        ''' <summary>
        ''' Adds the value as .NET ticks (100 ns units) to 1970-01-01. For example, 10,000,000 gives
        ''' 1970-01-01 00:00:01. The Firefox import uses it too.
        ''' </summary>
        Private Function ConvertChromeTime(ByVal ticks As ULong) As DateTime
            Dim dtEpoch As DateTime = New DateTime(1970, 1, 1)
            Return dtEpoch.AddTicks(CLng(ticks))
        End Function

        ''' <summary>
        ''' This method reads the History file on the user's PC, checks to see if the stored bookmark is older then the
        ''' history item, and if so updates the bookmark record with the new date and increments the vistis count.
        ''' </summary>
        Private Sub ImportFirefoxHistory()
            ' Failures are swallowed just as in the Chrome import.
            Try
                Dim dsFireFox As Places = BookmarkDB.FireFoxLoadDS()
                If dsFireFox IsNot Nothing Then
                    ' Walks every row of moz_places. Each URL is matched against the bookmark
                    ' table with the same filter format as the Chrome import.
                    For Each myRow As Places.moz_placesRow In dsFireFox.moz_places.Rows
                        Dim arrBookmark As Bookmarks.peek_bookmarksRow() = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118718051), myRow.url.Replace(ResourceStrings.DecodeString(118718389), String.Empty), 1)), Bookmarks.peek_bookmarksRow())
                        For Each Bm As Bookmarks.peek_bookmarksRow In arrBookmark
                            Dim dtHistory As DateTime
                            ' A null last_visit_date falls back to 2010-01-01. That only updates
                            ' bookmarks whose stored date is older than that.
                            If Not myRow.Islast_visit_dateNull Then
                                dtHistory = ConvertChromeTime(CULng(myRow.last_visit_date))
                            Else
                                dtHistory = New DateTime(2010, 1, 1)
                            End If
                            If Bm.date_last_visited < dtHistory Then
                                ' Update record with later visit date
                                With Bm
                                    .is_updated = False
                                    .page_is_dead = False
                                    .page_soft_error = False
                                    .count_visited += 1
                                    .date_last_visited = dtHistory
                                End With
                                ' If the cache date is older then don't update the record.
                                InvokeBookmarkUpdate(Bm)
                            End If
                        Next
                    Next


                End If
            Catch ex As Exception
                ' do nothing for now
            End Try
        End Sub

        ''' <summary>
        ''' This method reads the Cache file on the user's PC, checks to see if the stored bookmark is older then the
        ''' history item, and if so updates the bookmark record with the new date and increments the vistis count.
        ''' </summary>
        Private Sub ImportIECacheEntries()

            ' MyMaxBuffer tracks the size of the unmanaged block actually allocated. MyBuffer is
            ' the in/out size that WinInet reads and overwrites on every call.
            Dim MyMaxBuffer As Int32 = 0
            Dim MyBuffer As Int32 = 0

            Dim MyLong As Long = 0
            Dim MyBufferPointer As IntPtr = IntPtr.Zero, hFindCache As IntPtr = IntPtr.Zero
            Dim CacheResult As Boolean = False

            Dim ArrBookmark As Bookmarks.peek_bookmarksRow()
            Dim BookmarkRow As Bookmarks.peek_bookmarksRow

            ' 259 is the Win32 "no more items" code checked throughout. Here it ends the import
            ' before any buffer is allocated.
            hFindCache = WinInetNative.FindFirstUrlCacheGroup(0, 0, IntPtr.Zero, 0, MyLong, IntPtr.Zero)

            If Not hFindCache.Equals(IntPtr.Zero) And Marshal.GetLastWin32Error() = 259 Then
                Exit Sub
            End If

            ' The first call passes no buffer, so it only reports the required entry size in
            ' MyBuffer. The block is then allocated at that size and the call repeated to read the
            ' first entry.
            hFindCache = WinInetNative.FindFirstUrlCacheEntryA(CStr(1), IntPtr.Zero, MyBuffer)
            If Not hFindCache.Equals(IntPtr.Zero) And Marshal.GetLastWin32Error() = 259 Then
                Exit Sub
            End If
            MyMaxBuffer = MyBuffer
            MyBufferPointer = Marshal.AllocHGlobal(MyMaxBuffer)
            hFindCache = WinInetNative.FindFirstUrlCacheEntryA(CStr(1), MyBufferPointer, MyBuffer)

            ' Keep going until we find the last entry in the cache list.
            ' Its kind of like needing the size of an array before you resize it then getting it again
            Dim CacheEntry As WinInetNative.CacheEntryInfo
            Dim CachePtrStr As String
            While True
                ' The entry header is copied out of the unmanaged buffer. Its _sourceUrlName
                ' pointer refers into that same buffer, so it must be read before the buffer is
                ' reused or reallocated.
                CacheEntry = CType(Marshal.PtrToStructure(MyBufferPointer, GetType(WinInetNative.CacheEntryInfo)), WinInetNative.CacheEntryInfo)

                'Allocating more then we need would cause a memory leak
                MyBuffer = MyMaxBuffer

                ' Each entry is processed inside its own empty Try, so one unreadable or malformed
                ' entry is skipped and the enumeration continues.
                If Not IntPtr.Zero.Equals(CacheEntry._sourceUrlName) Then
                    Try
                        ' Convert the source URL to string and remove the baggage to just get the URL out of it
                        CachePtrStr = Marshal.PtrToStringAnsi(CacheEntry._sourceUrlName)

                        ' The URL is kept only when it starts with one decoded marker and contains
                        ' no occurrence of another. It also needs at least two dots, checked on
                        ' the next line.
                        If CachePtrStr.IndexOf(ResourceStrings.DecodeString(118717998), 0) = 0 AndAlso CachePtrStr.IndexOf(ResourceStrings.DecodeString(118718047), 0) = -1 Then
                            If CachePtrStr.Split("."c).Length >= 3 Then
                                ' Drops a fixed 10 characters plus the length of the part of
                                ' My.User.Name after a decoded separator. The remaining text is
                                ' then compared by its first five characters, lowercased.
                                CachePtrStr = CachePtrStr.Substring(10 + My.User.Name.Substring(My.User.Name.IndexOf(ResourceStrings.DecodeString(118718019)) + 1).Length)
                                Select Case CachePtrStr.Substring(0, 5).ToLower
                                    Case ResourceStrings.DecodeString(118718027), ResourceStrings.DecodeString(118718079)
                                        ' Compares calendar dates only. An entry last accessed 4
                                        ' days ago passes, one accessed 5 days ago does not,
                                        ' whatever the time of day.
                                        If (Now.Date - WinInetNative.FileTimeToDateTime(CacheEntry._lastAccessTime).Date).Days < 5 Then
                                            ArrBookmark = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118718051), CachePtrStr.Replace(ResourceStrings.DecodeString(118718389), String.Empty), 0)), Bookmarks.peek_bookmarksRow())

                                            For Each BookmarkRow In ArrBookmark
                                                ' Uses the same newer-than rule as the browser
                                                ' imports, with the cache entry's last access time
                                                ' converted from FILETIME as the visit date.
                                                If BookmarkRow.date_last_visited < WinInetNative.FileTimeToDateTime(CacheEntry._lastAccessTime) Then
                                                    ' Update record with later visit date
                                                    With BookmarkRow
                                                        .is_updated = False
                                                        .page_is_dead = False
                                                        .page_soft_error = False
                                                        .count_visited += 1
                                                        .date_last_visited = WinInetNative.FileTimeToDateTime(CacheEntry._lastAccessTime)
                                                    End With
                                                    ' If the cache date is older then don't update the record.
                                                    InvokeBookmarkUpdate(BookmarkRow)
                                                End If
                                            Next
                                        End If
                                End Select
                            End If
                        End If
                    Catch
                    End Try
                End If

                ' Reads the next entry into the current buffer. On failure, MyBuffer holds the
                ' size the entry needs.
                CacheResult = WinInetNative.FindNextUrlCacheEntryA(hFindCache, MyBufferPointer, MyBuffer)

                'Ran out of stuff so exit
                If Not CacheResult And Marshal.GetLastWin32Error() = 259 Then Exit While

                'Buffer wasn't big enough so try to allocate more
                If Not CacheResult And MyBuffer > MyMaxBuffer Then
                    ' The buffer only ever grows. MyMaxBuffer records the new size so later
                    ' iterations reset MyBuffer to it.
                    MyMaxBuffer = MyBuffer
                    Dim StructSizeNewBuffer As IntPtr = New IntPtr(MyMaxBuffer)
                    MyBufferPointer = Marshal.ReAllocHGlobal(MyBufferPointer, StructSizeNewBuffer)
                    CacheResult = WinInetNative.FindNextUrlCacheEntryA(hFindCache, MyBufferPointer, MyBuffer)
                    StructSizeNewBuffer = Nothing
                End If
            End While
            ' Frees the single unmanaged block used for all entries. This runs only when the loop
            ' ends through the no-more-items exit.
            Marshal.FreeHGlobal(MyBufferPointer)
        End Sub

        ''' <summary>
        ''' Deletes matching files in the top level of _appDataFolder whose creation date is more
        ''' than dayAge days before today.
        ''' </summary>
        Private Sub PurgeOldFiles(ByVal dayAge As Int32)
            For Each tmpFile As String In My.Computer.FileSystem.GetFiles(_appDataFolder, FileIO.SearchOption.SearchTopLevelOnly, ResourceStrings.DecodeString(118723048))
                Dim tmpFileInfo As New FileInfo(tmpFile)
                ' Counts whole calendar days. With dayAge 3, a file created 4 days ago is deleted
                ' and one created 3 days ago is kept.
                If DateDiff(DateInterval.Day, tmpFileInfo.CreationTime.Date, Now.Date) > dayAge Then File.Delete(tmpFile)
            Next
        End Sub

        Private Sub TrimWorkingSet()
            Try
                Dim tmpProc As Process = Nothing
                tmpProc = Process.GetCurrentProcess()
                ' Assigning the current value back makes the OS apply the working-set limits
                ' again. This can page out unused memory.
                tmpProc.MaxWorkingSet = tmpProc.MaxWorkingSet
                tmpProc.Dispose()
            Catch ex As Exception
                ' do nothing here. This error is the result of running or trying to run this outside of windows
                ' maxworkingset option is the windows responsibility and it's the windows this doesn't like
            Finally
                ' Runs a generation 0 collection whether or not the working-set call threw.
                GC.Collect(0)
            End Try
        End Sub

        Private Sub OnScheduleTick(ByVal sender As Object, ByVal e As EventArgs)
            Dim MyItem As New ScheduleItem
            ' The timer is stopped for the whole handler and restarted only at the end, so a slow
            ' pass cannot overlap the next tick.
            _scheduleUpdateTimer.Stop()

            Dim BookmarkRow As Bookmarks.peek_bookmarksRow

            _scheduleTickCount += 1

            ' Housekeeping runs on every fifth tick: trim memory, save settings, optionally purge
            ' logs, refresh the start page and reload bookmarks.
            If _scheduleTickCount = 5 Then
                TrimWorkingSet()

                _scheduleTickCount = 0
                Try
                    SettingsAccessor.GetSettings().Save()
                Catch ex As Exception
                    ' do nothing for now. it'll get saved on close

                End Try
                If SettingsAccessor.GetSettings().Option_Log_Schedule Then
                    ' VB cases do not fall through. Values 0 to 5 match an empty case, leave the
                    ' Select and reach PurgeOldFiles with that value as the day limit. Value 6 and
                    ' any other value jump past the purge. For example, 3 deletes files older than
                    ' 3 days, while 6 deletes nothing.
                    Select Case SettingsAccessor.GetSettings().Option_Log_Purge
                        Case 0
                        Case 1
                        Case 2
                        Case 3
                        Case 4
                        Case 5
                        Case 6
                            GoTo Time_To_Update_Display
                        Case Else
                            GoTo Time_To_Update_Display
                    End Select
                    PurgeOldFiles(SettingsAccessor.GetSettings().Option_Log_Purge)
                End If
Time_To_Update_Display:
                ' The start page is re-navigated to the home URL and refreshed only while it is
                ' the view in front.
                If GetCurrentSelectedStartView() = Defaults.CommunitySelectMode.icWelcome Then
                    SetHelpDocument(Nothing)
                    _mainWebBrowser.Refresh()
                End If
                LoadBookmarks()
            End If

            Dim dueBookmarks As List(Of Bookmarks.peek_bookmarksRow)
            ' Per-bookmark schedules are checked only in the search or bookmark views. Each row
            ' with a non-empty schedule is asked whether it is due based on its own
            ' date_last_updated.
            If GetCurrentSelectedStartView() = Defaults.CommunitySelectMode.icSearch _
              OrElse GetCurrentSelectedStartView() = Defaults.CommunitySelectMode.icDownload Then
                dueBookmarks = New List(Of Bookmarks.peek_bookmarksRow)
                For intI As Integer = 0 To BookmarkDB.ds.peek_bookmarks.Count - 1
                    BookmarkRow = BookmarkDB.ds.peek_bookmarks.Item(intI)
                    If Not BookmarkRow.IsscheduleNull() AndAlso BookmarkRow.schedule <> String.Empty Then
                        Dim RowItem As New ScheduleItem
                        RowItem.SetData(BookmarkRow.schedule)
                        RowItem.StartedProcessingDate = Now
                        If RowItem.RunUpdateNow(BookmarkRow.date_last_updated) Then
                            dueBookmarks.Add(BookmarkRow)
                        End If
                    End If
                Next
                If dueBookmarks.Count > 0 Then
                    ' Due bookmarks are handed to LoadThumbnails only when the update worker is
                    ' idle. Otherwise they are simply found again on a later tick.
                    If _updateAllBookmarksWorker.IsBusy = False Then
                        LoadThumbnails(False, dueBookmarks)
                        _trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Update_Refresh
                    End If
                End If
            End If

            If Not _updateAllBookmarksWorker.IsBusy Then
                MyItem = New ScheduleItem
                ' The global update schedule is judged from the stored last run date rather than
                ' the argument. The date is set to Now before starting, so the next tick does not
                ' start it again.
                MyItem.LastUpdateDate = SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate
                MyItem.StartedProcessingDate = Now
                MyItem.SetData(SettingsAccessor.GetSettings().Update_Default_Schedule_Check)
                If MyItem.RunUpdateNow(Date.MinValue) Then
                    SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate = Now
                    MessageBoxHelper.ErrorLogDebug(ResourceStrings.DecodeString(118705105), ResourceStrings.DecodeString(118722900), False)

                    LoadThumbnails(False, Nothing)
                    _trayNotifyIcon.Icon = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Update_Refresh
                End If
            End If

            If Not _syncServicesWorker.IsBusy Then
                MyItem = New ScheduleItem
                MyItem.LastUpdateDate = SettingsAccessor.GetSettings().Update_Services_Last_RunDate
                MyItem.StartedProcessingDate = Now
                MyItem.SetData(SettingsAccessor.GetSettings().Update_Default_Services_Check)
                If MyItem.RunUpdateNow(Date.MinValue) Then
                    SettingsAccessor.GetSettings().Update_Services_Last_RunDate = Now
                    MessageBoxHelper.ErrorLogDebug(ResourceStrings.DecodeString(118705124), ResourceStrings.DecodeString(118722900), False)
                    ' Both controls are disabled before the worker starts and are left disabled
                    ' here. Re-enabling them must happen elsewhere.
                    _communityAddButton.Enabled = False
                    _utilitySyncLibraryItem.Enabled = False
                    _syncServicesWorker.RunWorkerAsync()
                End If
            End If
            MyItem = Nothing

            ' Backup only runs from the search or bookmark views, when enabled and not already
            ' running. Backup_Last_Time is stamped before the worker starts, the same way as the
            ' global update.
            If GetCurrentSelectedStartView() = Defaults.CommunitySelectMode.icDownload OrElse GetCurrentSelectedStartView() = Defaults.CommunitySelectMode.icSearch Then
                ' Do backup if it's enabled, the schedule is ready, and we're not checking for any bookmark updates.
                If SettingsAccessor.GetSettings().Backup_Enabled AndAlso Not _backupWorker.IsBusy Then
                    Dim BackupItem As New ScheduleItem
                    BackupItem.SetData(SettingsAccessor.GetSettings().Backup_Schedule)
                    BackupItem.StartedProcessingDate = Now
                    If BackupItem.RunUpdateNow(SettingsAccessor.GetSettings().Backup_Last_Time) Then
                        SettingsAccessor.GetSettings().Backup_Last_Time = Now
                        MessageBoxHelper.ErrorLogDebug(ResourceStrings.DecodeString(118704959), ResourceStrings.DecodeString(118722900), False)

                        _utilityBackupItem.Enabled = False
                        _utilityRestoreItem.Enabled = False
                        _backupWorker.RunWorkerAsync()
                    End If
                End If
            End If

            Try
                ' Kills processes with a decoded name that have run longer than 180 seconds. The
                ' Catch swallows errors such as processes that cannot be queried or have already
                ' exited.
                Dim procList() As Process = Process.GetProcessesByName(ResourceStrings.DecodeString(118704966))
                For x As Int32 = UBound(procList) To 0 Step -1
                    If DateDiff(DateInterval.Second, procList(x).StartTime, Now) > 180 Then
                        ' Process is over 3 minute old so try to kill it. Looks like it may already have zombied
                        procList(x).Kill()
                    End If
                Next
            Catch
            End Try
            Try
                Dim procList() As Process = Process.GetProcessesByName(ResourceStrings.DecodeString(118744049))
                For x As Int32 = UBound(procList) To 0 Step -1
                    If DateDiff(DateInterval.Second, procList(x).StartTime, Now) > 180 Then
                        ' Process is over 3 minute old so try to kill it. Looks like it may already have zombied
                        procList(x).Kill()
                    End If
                Next
            Catch
            End Try
            ' The running flags are refreshed only for a browser that currently has bookmarks
            ' counted. With a zero count, the last stored flag stays as it was.
            If _firefoxCount > 0 Then
                Try
                    BookmarkDB.FirefoxRunning = (Process.GetProcessesByName(ResourceStrings.DecodeString(118705079)).Length > 0)
                Catch
                End Try
            End If
            If _chromeCount > 0 Then
                Try
                    BookmarkDB.ChromeRunning = (Process.GetProcessesByName(ResourceStrings.DecodeString(118705018)).Length > 0)
                Catch
                End Try
            End If

            ' Restarting here means an exception that escapes before this line leaves the schedule
            ' stopped.
            _scheduleUpdateTimer.Start()
        End Sub

        Private Sub ShowStatusBalloon(ByVal sender As Object, ByVal e As EventArgs)
            ' Need to make sure that this mouse hasn't left the area while we were sleeping
            _toolTipNotifyTimer.Stop()
            Dim tmpScreenPos As Point = Cursor.Position
            ' Shows the balloon only if the cursor is still near the hover anchor: X strictly
            ' within 10 pixels either side, and Y from 15 above to 10 below. With the anchor at
            ' (100,200), the cursor at (105,188) passes, and (100,185) does not.
            If tmpScreenPos.X + 10 > _hoverAnchor.X AndAlso tmpScreenPos.X - 10 < _hoverAnchor.X AndAlso _
                tmpScreenPos.Y + 15 > _hoverAnchor.Y AndAlso tmpScreenPos.Y - 10 < _hoverAnchor.Y Then
                Dim formatstr As String = LocalizedResources.GetText1167()
                ' The format receives twelve arguments in order. They are the total count, a
                ' newline, the dead, security and soft-error counts, the last-check text, column
                ' width, column height, drag offset, then one optional line each for IE, Firefox
                ' and Chrome. Counts are padded to three characters, so 7 becomes "  7".
                formatstr = String.Format(formatstr, _
                                          (_ieCount + _firefoxCount + _chromeCount).ToString.PadLeft(3), _
                                          Environment.NewLine, _
                                          _deadCount.ToString.PadLeft(3), _
                                          _securityRequiredCount.ToString.PadLeft(3), _
                                          _softErrorCount.ToString.PadLeft(3), _
                                          MessageBoxHelper.FormatBookmarkLastCheckedTooltip(SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate, LocalizedResources.GetText543(), LocalizedResources.GetText1319(), Nothing), _
                                          _columnWidth.ToString.PadLeft(3), _
                                          _columnHeight.ToString.PadLeft(3), _
                                          _dragOffset.ToString.PadLeft(3), _
                                          If(_viewIeMenuItem.Checked, _
                                             String.Format(ResourceStrings.DecodeString(118705001), _
                                                           _ieCount.ToString.PadLeft(3), _
                                                           Environment.NewLine), _
                                             String.Empty), _
                                          If(BookmarkDB.FirefoxInstalled _
                                           AndAlso _viewFirefoxMenuItem.Checked, _
                                             String.Format(LocalizedResources.GetText434(), _
                                                           _firefoxCount.ToString.PadLeft(3), _
                                                           Environment.NewLine), _
                                             String.Empty), _
                                          If(BookmarkDB.ChromeInstalled AndAlso _
                                           _viewChromeMenuItem.Checked, _
                                             String.Format(ResourceStrings.DecodeString(118729927) & LocalizedResources.GetText147() & ResourceStrings.DecodeString(118704281), _
                                                           _chromeCount.ToString.PadLeft(3), _
                                                           Environment.NewLine), _
                                             String.Empty))

                ' If an update is now in progress with the cache manger then shove this message into that dialog
                If _updateAllBookmarksWorker.IsBusy Then
                    ' The built text is wrapped again. While the update worker runs, the progress
                    ' bar value is appended; otherwise the last-check text is.
                    formatstr = String.Format(LocalizedResources.GetText651(), formatstr, Environment.NewLine, _updatesProgressBar.Value)
                Else
                    formatstr = String.Format(LocalizedResources.GetText652(), formatstr, Environment.NewLine, _
                     MessageBoxHelper.FormatBookmarkLastCheckedTooltip(SettingsAccessor.GetSettings().Update_Schedule_Last_RunDate, String.Empty, LocalizedResources.GetText1319(), Nothing))
                End If
                ' The title combines the application title with the Major.Minor.Build parts of its
                ' version.
                _trayNotifyIcon.ShowBalloonTip(10, String.Format(LocalizedResources.GetText650(), My.Application.Info.Title, String.Format(ResourceStrings.DecodeString(118704259), My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)), formatstr, ToolTipIcon.Info)
            End If
            tmpScreenPos = Nothing
        End Sub

        Private Sub OnOptionsClicked(ByVal sender As Object, ByVal e As EventArgs)
            ShowColumnOptions()
        End Sub


        Private Sub ShowColumnOptions()
            ' The dialog starts from the stored column bit mask. After OK, the new mask is saved
            ' before the grid is brought in line with it.
            Dim tmpListColumns As New frmListColumns(SettingsAccessor.GetSettings().Option_Column_List_Display)
            With tmpListColumns
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    SettingsAccessor.GetSettings().Option_Column_List_Display = .GetSelectedMask()
                    ' Column 0 and the last column are never touched. Only columns 1 to
                    ' ColumnCount - 2 are affected.
                    For intI As Integer = 0 To _linksDataGridView.ColumnCount - 2
                        If intI = 0 Then Continue For
                        If _linksDataGridView.Columns(intI).Visible = False Then
                            ' A hidden column becomes visible when bit 2^index is set in the mask.
                            ' With mask 10 (binary 1010), hidden columns 1 and 3 are shown.
                            _linksDataGridView.Columns(intI).Visible = _
                             (SettingsAccessor.GetSettings().Option_Column_List_Display And _
                               CInt(2 ^ intI)) <> 0
                            CType(_columnsContextMenu.Items(intI), ToolStripMenuItem).Checked = _linksDataGridView.Columns(intI).Visible
                        ElseIf _
                         Not .lstColumns.Items(intI - 1).Checked Then
                            _linksDataGridView.Columns(intI).Visible = False
                            CType(_columnsContextMenu.Items(intI), ToolStripMenuItem).Checked = False
                        End If
                    Next

                    ' Persists the current widths and saves settings once the visibility changes
                    ' are applied.
                    SaveColumnSettings()
                End If
            End With
        End Sub

        Private Sub OnPreviewSizeButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim itm As ButtonSpecHeaderGroup = DirectCast(sender, ButtonSpecHeaderGroup)
            SetImageZoom(itm.Text)
            ' Buttons are matched by text, so the three preview buttons need distinct texts. If
            ' two shared a text, the first matching Case would always win.
            Select Case itm.Text
                Case _previewDefaultButton.Text
                    _previewHeightButton.Checked = ButtonCheckState.Checked
                    _previewWidthButton.Checked = ButtonCheckState.Checked
                Case _previewHeightButton.Text
                    _previewDefaultButton.Checked = ButtonCheckState.Checked
                    _previewWidthButton.Checked = ButtonCheckState.Checked
                Case _previewWidthButton.Text
                    _previewDefaultButton.Checked = ButtonCheckState.Checked
                    _previewHeightButton.Checked = ButtonCheckState.Checked
            End Select
        End Sub

        Private Sub OnChangesFilterClick(ByVal sender As Object, ByVal e As EventArgs)
            ' The current browser's Tag holds the key of the bookmark it shows. Without a Tag,
            ' there is nothing to compare.
            If _currentWebBrowser.Tag IsNot Nothing Then
                ShowBookmarkDiff(MessageBoxHelper.ToSafeString(_currentWebBrowser.Tag))
            End If
        End Sub

        Private Sub OnItemMouseUp(ByVal sender As Object, ByVal e As EventArgs)

            ' Clicks are ignored while a dialog is open.
            If _isDialogOpen Then Exit Sub

            ' The key comes from the sender's Tag through late binding. An empty key does nothing.
            Dim key As String = MessageBoxHelper.ToSafeString(sender.Tag)
            Dim keys As New List(Of String)(New String() {key})

            If Not String.IsNullOrEmpty(key) Then

                ' Left and any unlisted button close the menu, fade it out and open the bookmark.
                ' Right shows its tooltip, and Middle only starts the fade-in timer.
                Select Case _pressedButton
                    Case Windows.Forms.MouseButtons.Left
                        _bookmarkMenu.Close()
                        _popupMenuFadeOutTimer.Start()
                        OpenBookmarks(keys)
                    Case Windows.Forms.MouseButtons.Right
                        ShowBookmarkTooltip(key)
                    Case Windows.Forms.MouseButtons.Middle
                        _popupMenuFadeInTimer.Start()
                    Case Else
                        _bookmarkMenu.Close()
                        _popupMenuFadeOutTimer.Start()
                        OpenBookmarks(keys)
                End Select

            End If
        End Sub

        Private Sub StopTooltipTimer(ByVal sender As Object, ByVal e As EventArgs)
            _toolTipTimer.Stop()
        End Sub

        Private Sub OnMenuItemMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
            Dim key As String = MessageBoxHelper.ToSafeString(sender.Tag)
            If Not String.IsNullOrEmpty(key) Then
                ' _pendingPaths is reset so it holds just the key under the mouse.
                _pendingPaths.Clear()
                _pendingPaths.Add(key)
                ' Keys starting with a decoded prefix open a submenu through the fade-in timer.
                ' All others show their tooltip at once through Invoke on the form's thread, after
                ' the tooltip timer interval is set to 10.
                If key.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                    _popupMenuFadeInTimer.Start()
                Else
                    _toolTipTimer.Interval = 10
                    Invoke(New NavigateInvoker(AddressOf ShowBookmarkTooltip), key)
                End If

            End If
        End Sub


        ''' <summary>
        ''' The view the main window shows: the start page while its browser is in front outside
        ''' the bookmarks (beside them, in the Sponsors panel, it is no start page), the search
        ''' page while that is selected, otherwise the bookmarks.
        ''' </summary>
        Private Function GetCurrentSelectedStartView() As Defaults.CommunitySelectMode
            ' The start page check comes first, so a visible browser outside the manage page wins
            ' over any navigator selection.
            If _mainWebBrowser IsNot Nothing AndAlso _mainWebBrowser.Visible AndAlso Not _managePage.Contains(_mainWebBrowser) Then Return Defaults.CommunitySelectMode.icWelcome
            If _mainNavigator IsNot Nothing AndAlso _mainNavigator.SelectedPage Is _searchPage Then Return Defaults.CommunitySelectMode.icSearch
            Return Defaults.CommunitySelectMode.icDownload
        End Function

        ''' <summary>
        ''' Shows a page in the start page browser; Nothing shows the program's home page.
        ''' </summary>
        Private Sub SetHelpDocument(ByVal url As String)
            ' An empty or missing URL falls back to HostIPUrl. If that is empty too, the browser
            ' is left where it is.
            If String.IsNullOrEmpty(url) Then url = SettingsAccessor.GetSettings().HostIPUrl
            If Not String.IsNullOrEmpty(url) Then _mainWebBrowser.Navigate(url)
        End Sub

        ''' <summary>
        ''' Keeps the widths of the bookmark list's columns with the shown columns already kept.
        ''' </summary>
        Private Sub SaveColumnSettings()
            ' Widths are stored in column order, each followed by a comma, for example
            ' "40,120,80,". A failed save is logged and does not reach the caller.
            Dim widths As New System.Text.StringBuilder
            For Each column As DataGridViewColumn In _linksDataGridView.Columns
                widths.Append(column.Width).Append(","c)
            Next
            SettingsAccessor.GetSettings().Option_Column_List_Widths = widths.ToString()
            Try
                SettingsAccessor.GetSettings().Save()
            Catch ex As Exception
                MessageBoxHelper.LogEntry(ex)
            End Try
        End Sub

#End Region

    End Class

End Namespace
