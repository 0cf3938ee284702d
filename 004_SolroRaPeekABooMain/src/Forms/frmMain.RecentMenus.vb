' Fills the main form's popup submenus and the ribbon application button's recent-documents list
' from the bookmark rows in BookmarkDB.ds.peek_bookmarks, and keeps two View buttons in step with
' docked pages. Each Rebuild method takes bLoadMenu: True clears a popup submenu, adds a grey
' header item and fills it; False retitles and clears the ribbon recent list and adds
' KryptonRibbonRecentDoc entries whose Tag holds the bookmark Key for OnRecentItemClick. The
' day-of-week variant walks the WinInet URL cache, matches cache entries to bookmark rows, and
' files them under seven weekday submenus or at the head of the ribbon list. The two type menus
' group bookmarks into one submenu per type_name. The recent lists are capped by
' Option_RecentList_Items, which is read from the settings on every check.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Threading
Imports ComponentFactory.Krypton.Docking
Imports ComponentFactory.Krypton.Ribbon
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.ControlsV
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data.Bookmarks

Namespace Forms

Partial Public Class frmMain
    Inherits KryptonForm

    ''' <summary>
    ''' Logs an exception passed with Application.ThreadException arguments; if logging itself
    ''' throws, that logging failure's message is shown in an error box, so the logging failure does
    ''' not propagate out of the handler.
    ''' </summary>
    Private Shared Sub OnThreadException(ByVal sender As Object, ByVal args As ThreadExceptionEventArgs)
        Try
            MessageBoxHelper.LogEntry(args.Exception)

            ' Resets the VB Err object after logging so later Err checks do not see this
            ' exception.
            Err.Clear()
        Catch ex As Exception
            KryptonMessageBox.Show(LocalizedResources.GetText409() & ex.Message,
                                   LocalizedResources.GetText408(),
                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern for AppDomain.UnhandledException arguments. ExceptionObject is
    ''' typed Object, so a value that is not an Exception makes the CType throw
    ''' InvalidCastException, which the Catch reports through the message box.
    ''' </summary>
    Private Shared Sub OnUnhandledException(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
        Try
            MessageBoxHelper.LogEntry(CType(args.ExceptionObject, Exception))

            Err.Clear()
        Catch ex As Exception
            KryptonMessageBox.Show(LocalizedResources.GetText409() & ex.Message,
                                   LocalizedResources.GetText408(),
                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Unchecks the View button that corresponds to the docked page named in e.UniqueName;
    ''' CheckDockedWindowItem is its counterpart, and both compare against the same decoded names,
    ''' so these must equal the pages' UniqueNames or the buttons drift out of step.
    ''' </summary>
    Private Sub UncheckDockedWindowItem(sender As Object, e As CancelUniqueNameEventArgs)

        Select Case e.UniqueName
            Case ResourceStrings.DecodeString(118714755)
                _viewDetailsPanelButton.Checked = False
            Case ResourceStrings.DecodeString(118718093)
                _viewTreeviewPanelButton.Checked = False
        End Select

    End Sub
    ''' <summary>
    ''' Sets the matching button back to checked; any other UniqueName leaves both buttons
    ''' unchanged.
    ''' </summary>
    Private Sub CheckDockedWindowItem(sender As Object, e As CancelUniqueNameEventArgs)

        Select Case e.UniqueName
            Case ResourceStrings.DecodeString(118714755)
                _viewDetailsPanelButton.Checked = True
            Case ResourceStrings.DecodeString(118718093)
                _viewTreeviewPanelButton.Checked = True
        End Select

    End Sub

    ' Recent Documents
    Friend Sub RebuildRecentDocuments(ByVal bLoadMenu As Boolean)

        ' Lists bookmarks chosen by a decoded filter and sort, either in the popup
        ' recent-documents submenu (bLoadMenu True) or in the ribbon application button's recent
        ' list (False), with html_changed_percent as each entry's secondary text.
        Dim drBookmarkProducts() As peek_bookmarksRow

        ' Counts the rows added, and is compared against Option_RecentList_Items to cap the list.
        Dim iBookmark As Integer = 0

        ' Product Menu Item
        Dim iniToolStripMenuItemEx As ToolStripMenuItemEx

        ' Each target is emptied first so that repeated calls rebuild rather than append. The
        ' popup gets a grey header item, while the ribbon gets a new title string instead.
        If bLoadMenu Then

            ' Populate Recent Documents Dialog ************************************************************

            _menuPopup.MenuControl.GetRecentDocumentsMenu().Items.Clear()

            iniToolStripMenuItemEx = New ToolStripMenuItemEx(LocalizedResources.GetText604())
            iniToolStripMenuItemEx.Header = True
            iniToolStripMenuItemEx.ForeColor = Color.White
            iniToolStripMenuItemEx.BackColor = Color.Gray

            _menuPopup.MenuControl.GetRecentDocumentsMenu().Items.Add(iniToolStripMenuItemEx)

        Else

            ' Populate Recent Documents Ribbon Menu ********************************************************

            Me._mainRibbon.RibbonStrings.RecentDocuments = LocalizedResources.GetText604()

            Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Clear()

        End If

        ' The filter is a decoded pattern with 5 substituted in, and the second argument is a
        ' decoded sort order; that order decides which rows survive the cap below.
        drBookmarkProducts = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(
            String.Format(ResourceStrings.DecodeString(118718137), 5), ResourceStrings.DecodeString(118718192)),
            peek_bookmarksRow())

        For Each drBookmarkProduct As peek_bookmarksRow In drBookmarkProducts

            ' The test runs before adding, so the loop stops only once iBookmark passes the limit.
            ' With a setting of 10, rows at counts 0 through 10 are added, eleven in all; a
            ' negative setting stops before any row.
            If iBookmark > SettingsAccessor.GetSettings().Option_RecentList_Items Then
                Exit For
            End If

            If bLoadMenu Then
                iniToolStripMenuItemEx = Me.AddToolStripMenuItemEx(
                    _menuPopup.MenuControl.GetRecentDocumentsMenu().Items,
                    drBookmarkProduct, False, False)

                ' Keeps popup captions at a uniform width. A caption of 60 or more characters is
                ' cut to its first 58 and passed through a decoded format, while a 20-character
                ' caption is padded with 40 spaces to reach 60.
                If iniToolStripMenuItemEx.Text.Length >= 60 Then
                    iniToolStripMenuItemEx.Text = String.Format(ResourceStrings.DecodeString(118717968),
                        iniToolStripMenuItemEx.Text.Substring(0, 58))
                Else
                    iniToolStripMenuItemEx.Text = iniToolStripMenuItemEx.Text.PadRight(60, " "c)
                End If

                ' The percent is formatted with a decoded numeric format and then placed into a
                ' decoded wrapper string.
                iniToolStripMenuItemEx.ExtraText = String.Format(ResourceStrings.DecodeString(118717956),
                                        drBookmarkProduct.html_changed_percent.ToString(ResourceStrings.DecodeString(118737174)))
            Else
                ' Ribbon entries use MenuName(0) directly rather than the popup caption, so they
                ' are neither truncated nor padded.
                Dim kbrdRecentDoc As New KryptonRibbonRecentDoc

                With kbrdRecentDoc
                    .Text = drBookmarkProduct.MenuName(0)
                    .ExtraText = String.Format(ResourceStrings.DecodeString(118717956),
                        drBookmarkProduct.html_changed_percent.ToString(ResourceStrings.DecodeString(118737174)))
                    ' OnRecentItemClick uses the Tag key to find the bookmark row.
                    .Tag = drBookmarkProduct.Key
                End With

                AddHandler kbrdRecentDoc.Click, AddressOf OnRecentItemClick

                Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Add(kbrdRecentDoc)
            End If

            iBookmark += 1

        Next

    End Sub
    ''' <summary>
    ''' Builds a recent list from the WinInet URL cache rather than from bookmark order. Each cache
    ''' entry whose source URL passes the decoded checks is trimmed to a key and looked up in
    ''' peek_bookmarks. If it was last accessed under five days ago, it is added either to the popup
    ''' submenu for its access weekday or to the top of the ribbon list. The cache buffer is grown
    ''' on demand and freed at the end, and the wait cursor is reset on the normal exit path.
    ''' </summary>
    Friend Sub RebuildRecentByDayOfWeek(ByVal bLoadMenu As Boolean)

        ' Counts the entries added. In the ribbon branch it caps the list; in the popup branch it
        ' is only incremented.
        Dim intTotal As Integer
        Dim iBytesNeeded As Integer = 0
        Dim iTotalBytes As Integer = 0
        Dim hBuffer As IntPtr = IntPtr.Zero
        Dim hEnum As IntPtr = IntPtr.Zero
        Dim hSize As IntPtr
        Dim bSuccess As Boolean = False
        Dim bAdd As Boolean
        Dim lGroupId As Long = 0
        Dim lpEntry As WinInetNative.CacheEntryInfo
        Dim strFilename As String
        Dim iniToolStripMenuItem As ToolStripMenuItemEx
        Dim iniDayMenuItem As ToolStripMenuItemEx

        _menuPopup.MenuControl.Cursor = Cursors.WaitCursor

        If bLoadMenu Then

            ' Populate Recent Documents Dialog ************************************************************

            _menuPopup.MenuControl.GetRecentByDayMenu().Items.Clear()

            iniToolStripMenuItem = New ToolStripMenuItemEx(LocalizedResources.GetText830())
            iniToolStripMenuItem.Header = True
            iniToolStripMenuItem.ForeColor = Color.White
            iniToolStripMenuItem.BackColor = Color.Gray

            _menuPopup.MenuControl.GetRecentByDayMenu().Items.Add(iniToolStripMenuItem)

            ' Build the interface in reverse visited date
            For iIndex As Integer = 6 To 0 Step -1
                ' Runs from six days ago to today so the day submenus appear oldest first. Each
                ' item's Name is the GetText209 pattern around the DayOfWeek enum name, which is
                ' the key later used to find the submenu for a cache entry.
                iniDayMenuItem = New ToolStripMenuItemEx(Now.Subtract(New TimeSpan(iIndex, 0, 0, 0)).DayOfWeek.ToString())
                iniDayMenuItem.Name = String.Format(LocalizedResources.GetText209(), iniDayMenuItem.Text)
                ' The secondary text is the date in a decoded format followed by a decoded suffix.
                iniDayMenuItem.ExtraText = Now.Subtract(New TimeSpan(iIndex, 0, 0, 0)).Date.ToString(ResourceStrings.DecodeString(118717963)) &
                    ResourceStrings.DecodeString(118718014)
                _menuPopup.MenuControl.GetRecentByDayMenu().Items.Add(iniDayMenuItem)
            Next

        Else

            Me._mainRibbon.RibbonStrings.RecentDocuments = LocalizedResources.GetText830()

            Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Clear()

        End If

        Try
            hEnum = WinInetNative.FindFirstUrlCacheGroup(0, 0, IntPtr.Zero, 0, lGroupId, IntPtr.Zero)
        Catch ex As DllNotFoundException
            ' No wininet outside Windows (Mono): there is no IE cache, so the list stays empty.
            Exit Sub
        End Try

        ' A non-zero group handle together with last error 259 ends the method early; both
        ' operands of And are evaluated here.
        If Not hEnum.Equals(IntPtr.Zero) And Marshal.GetLastWin32Error() = 259 Then
            Exit Sub
        End If

        ' Get the amount of memory we'll need to store all our data into a buffer
        hEnum = WinInetNative.FindFirstUrlCacheEntryA(CStr(1), IntPtr.Zero, iBytesNeeded)

        ' The size query leaves the needed size in iBytesNeeded, and only a non-zero handle with
        ' error 259 leaves early.
        If Not hEnum.Equals(IntPtr.Zero) And Marshal.GetLastWin32Error() = 259 Then
            Exit Sub
        End If

        ' The buffer is sized from that query and the first entry is read into it; hEnum then
        ' holds the enumeration handle used by FindNextUrlCacheEntryA.
        iTotalBytes = iBytesNeeded
        hBuffer = Marshal.AllocHGlobal(iTotalBytes)
        hEnum = WinInetNative.FindFirstUrlCacheEntryA(CStr(1), hBuffer, iBytesNeeded)

        Do

            ' Copies the fixed CacheEntryInfo header out of the unmanaged buffer. Its
            ' _sourceUrlName pointer refers into that same buffer, so it is read before the next
            ' call overwrites the buffer.
            lpEntry = CType(Marshal.PtrToStructure(hBuffer, GetType(WinInetNative.CacheEntryInfo)), WinInetNative.CacheEntryInfo)

            ' iBytesNeeded is passed by reference to the next API call, so it is reset to the real
            ' buffer size on each pass instead of keeping the size reported for the last entry.
            iBytesNeeded = iTotalBytes

            If Not IntPtr.Zero.Equals(lpEntry._sourceUrlName) Then

                Try

                    strFilename = Marshal.PtrToStringAnsi(lpEntry._sourceUrlName)

                    ' Keeps URLs that start with one decoded prefix, do not contain a second
                    ' decoded string, and split into three or more parts on dots.
                    If strFilename.IndexOf(ResourceStrings.DecodeString(118717998), 0) = 0 _
                       AndAlso strFilename.IndexOf(ResourceStrings.DecodeString(118718047), 0) = -1 _
                       AndAlso strFilename.Split(New Char() {"."c}).Length >= 3 Then

                        ' Drops a 10-character prefix plus as many characters as the current user
                        ' name has after its first decoded separator. For example, if that part of
                        ' the name is 5 characters long, the first 15 characters are removed.
                        strFilename = strFilename.Substring(10 + AppServices.GetCurrentUser().Name.
                                                  Substring(AppServices.GetCurrentUser().Name.IndexOf(ResourceStrings.DecodeString(118718019)) + 1).Length)

                        ' The first five characters, lowercased, select the entry kind, and only
                        ' the two decoded values go on. A string shorter than five characters
                        ' throws here and is caught by the empty Catch below.
                        Select Case strFilename.Substring(0, 5).ToLower

                            ' Dates are compared by calendar day: an entry accessed four days ago
                            ' gives 4 and is kept, while one from five days ago gives 5 and is
                            ' skipped. As a result, the submenus for five and six days ago receive
                            ' no entries from this loop.
                            Case ResourceStrings.DecodeString(118718027), ResourceStrings.DecodeString(118718079)

                                ' Only look at recent documents from the past 5 days
                                If (Now.Date - WinInetNative.ConvertFileTimeToTime(lpEntry._lastAccessTime).Date).Days < 5 Then

                                    ' The trimmed name, with a decoded substring removed, goes
                                    ' into a decoded filter with 0 as the second argument. One
                                    ' cache entry can match several bookmark rows, and each
                                    ' matching row is added.
                                    Dim drBookmarkProducts() As peek_bookmarksRow = DirectCast(
                                        BookmarkDB.ds.peek_bookmarks.Select(
                                            String.Format(ResourceStrings.DecodeString(118718051),
                                            strFilename.Replace(ResourceStrings.DecodeString(118718389), String.Empty), 0)),
                                        peek_bookmarksRow())

                                    For Each drBookmarkProduct As peek_bookmarksRow In drBookmarkProducts

                                        ' In the popup branch, the submenu for the access weekday
                                        ' is found by the same GetText209-formatted name given to
                                        ' the day items above, and the bookmark is added under it;
                                        ' no cap is applied here.
                                        If bLoadMenu Then

                                            ' Find the day's menu displaying recent entries
                                            iniDayMenuItem =
                                                CType(_menuPopup.MenuControl.GetRecentByDayMenu().
                                                      Items(String.Format(LocalizedResources.GetText209(), WinInetNative.ConvertFileTimeToTime(lpEntry._lastAccessTime).DayOfWeek)),
                                                      ToolStripMenuItemEx)

                                            iniToolStripMenuItem = Me.AddToolStripMenuItemEx(iniDayMenuItem.DropDownItems, drBookmarkProduct, False, False)

                                            ' Applies the same 60-character width rule as the
                                            ' other popup lists.
                                            If iniToolStripMenuItem.Text.Length >= 60 Then
                                                iniToolStripMenuItem.Text = String.Format(ResourceStrings.DecodeString(118717968),
                                                              iniToolStripMenuItem.Text.Substring(0, 58))
                                            Else
                                                iniToolStripMenuItem.Text = iniToolStripMenuItem.Text.PadRight(60, " "c)
                                            End If

                                            ' The secondary text is the last access time in a
                                            ' decoded format, formatted with the invariant
                                            ' culture.
                                            iniToolStripMenuItem.ExtraText = String.Format(
                                                CultureInfo.InvariantCulture, ResourceStrings.DecodeString(118718397),
                                                WinInetNative.ConvertFileTimeToTime(lpEntry._lastAccessTime).ToString(ResourceStrings.DecodeString(118718368)))

                                            intTotal += 1

                                        ElseIf intTotal <= SettingsAccessor.GetSettings().Option_RecentList_Items Then

                                            ' In the ribbon branch, the intTotal test admits
                                            ' entries while the count is at most the setting. A
                                            ' bookmark whose MenuName(0) already appears is
                                            ' skipped, so repeated cache hits for the same caption
                                            ' add it once.
                                            bAdd = True

                                            For Each item As KryptonRibbonRecentDoc In _mainRibbon.RibbonAppButton.AppButtonRecentDocs
                                                If item.Text = drBookmarkProduct.MenuName(0) Then
                                                    bAdd = False
                                                    Exit For
                                                End If
                                            Next

                                            If bAdd Then

                                                Using kbrdRecentDoc As New KryptonRibbonRecentDoc

                                                    With kbrdRecentDoc
                                                        .Text = drBookmarkProduct.MenuName(0)
                                                        .ExtraText = String.Format(CultureInfo.InvariantCulture,
                                                            ResourceStrings.DecodeString(118718397),
                                                            WinInetNative.ConvertFileTimeToTime(lpEntry._lastAccessTime).ToString(ResourceStrings.DecodeString(118718376)))
                                                        .Tag = drBookmarkProduct.Key
                                                    End With

                                                    AddHandler kbrdRecentDoc.Click, AddressOf OnRecentItemClick

                                                    ' Inserting at index 0 puts later-enumerated cache
                                                    ' entries above earlier ones.
                                                    _mainRibbon.RibbonAppButton.AppButtonRecentDocs.Insert(0, kbrdRecentDoc)
                                                End Using

                                                ' Only entries actually added count toward the cap;
                                                ' skipped duplicates do not.
                                                intTotal += 1
                                            End If
                                        End If
                                    Next

                                End If

                        End Select

                    End If

                    ' Lets the UI process pending messages between cache entries while the walk
                    ' runs.
                    Application.DoEvents()

                Catch

                End Try

            End If

            ' Advances to the next entry. A failure with last error 259 is treated as the end of
            ' enumeration and is the loop's only Exit Do.
            bSuccess = WinInetNative.FindNextUrlCacheEntryA(hEnum, hBuffer, iBytesNeeded)

            If Not bSuccess And Marshal.GetLastWin32Error() = 259 Then

                Exit Do

            End If

            ' On output iBytesNeeded contains the actual size of the buffer needed
            If Not bSuccess And iBytesNeeded > iTotalBytes Then

                ' When the next entry did not fit, the buffer is reallocated to the reported size
                ' and the same call is retried, so the next pass reads that entry from the larger
                ' buffer.
                iTotalBytes = iBytesNeeded
                hSize = New IntPtr(iTotalBytes)
                hBuffer = Marshal.ReAllocHGlobal(hBuffer, hSize)
                bSuccess = WinInetNative.FindNextUrlCacheEntryA(hEnum, hBuffer, iBytesNeeded)
                hSize = IntPtr.Zero

            End If

        Loop

        ' Releases the buffer obtained from AllocHGlobal or ReAllocHGlobal once the walk ends.
        Marshal.FreeHGlobal(hBuffer)

        ' Asks the ribbon application button to repaint so the rebuilt list is shown.
        _mainRibbon.RibbonAppButton.PerformNeedPaint(True)

        _menuPopup.MenuControl.Cursor = Cursors.Default

    End Sub

    ' Recent Documents
    Friend Sub RebuildRecentByUpdated(ByVal bLoadMenu As Boolean)

        ' Follows the same structure as RebuildRecentDocuments with its own decoded sort, showing
        ' date_last_updated as secondary text. Today's updates and older ones use two different
        ' decoded time formats inside the same decoded wrapper.
        Dim drBookmarkProducts() As peek_bookmarksRow

        Dim iBookmark As Integer = 0

        ' Product Menu Item
        Dim iniToolStripMenuItemEx As ToolStripMenuItemEx

        If bLoadMenu Then

            ' Populate Recent Documents Dialog ************************************************************

            _menuPopup.MenuControl.GetRecentUpdatedMenu().Items.Clear()

            iniToolStripMenuItemEx = New ToolStripMenuItemEx(LocalizedResources.GetText606())
            iniToolStripMenuItemEx.Header = True
            iniToolStripMenuItemEx.ForeColor = Color.White
            iniToolStripMenuItemEx.BackColor = Color.Gray

            _menuPopup.MenuControl.GetRecentUpdatedMenu().Items.Add(iniToolStripMenuItemEx)

        Else

            ' Populate Recent Documents Ribbon Menu ********************************************************

            Me._mainRibbon.RibbonStrings.RecentDocuments = LocalizedResources.GetText606()

            Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Clear()

        End If

        drBookmarkProducts = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(
            String.Format(ResourceStrings.DecodeString(118751050), 5), ResourceStrings.DecodeString(118718406)),
            peek_bookmarksRow())

        For Each drBookmarkProduct As peek_bookmarksRow In drBookmarkProducts

            ' Uses the same cap rule, tested before each row is added.
            If iBookmark > SettingsAccessor.GetSettings().Option_RecentList_Items Then
                Exit For
            End If

            If bLoadMenu Then

                ' The popup list keeps only rows with a positive html_changed_percent; the ribbon
                ' branch has no such test and lists every row up to the cap.
                If drBookmarkProduct.html_changed_percent > 0 Then

                    iniToolStripMenuItemEx = Me.AddToolStripMenuItemEx(
                        _menuPopup.MenuControl.GetRecentUpdatedMenu().Items,
                        drBookmarkProduct, False, False)

                    If iniToolStripMenuItemEx.Text.Length >= 60 Then
                        iniToolStripMenuItemEx.Text = String.Format(ResourceStrings.DecodeString(118717968),
                            iniToolStripMenuItemEx.Text.Substring(0, 58))
                    Else
                        iniToolStripMenuItemEx.Text = iniToolStripMenuItemEx.Text.PadRight(60, " "c)
                    End If

                    If drBookmarkProduct.date_last_updated.Date = Now.Date Then
                        iniToolStripMenuItemEx.ExtraText = String.Format(ResourceStrings.DecodeString(118718397),
                            drBookmarkProduct.date_last_updated.ToString(ResourceStrings.DecodeString(118729988)))
                    Else
                        iniToolStripMenuItemEx.ExtraText = String.Format(ResourceStrings.DecodeString(118718397),
                            drBookmarkProduct.date_last_updated.ToString(ResourceStrings.DecodeString(118718376)))
                    End If

                    iBookmark += 1

                End If

            Else
                Dim kbrdRecentDoc As New KryptonRibbonRecentDoc

                With kbrdRecentDoc
                    .Text = drBookmarkProduct.MenuName(0)
                    If drBookmarkProduct.date_last_updated.Date = Now.Date Then
                        .ExtraText = String.Format(ResourceStrings.DecodeString(118718397),
                            drBookmarkProduct.date_last_updated.ToString(ResourceStrings.DecodeString(118729988)))
                    Else
                        .ExtraText = String.Format(ResourceStrings.DecodeString(118718397),
                            drBookmarkProduct.date_last_updated.ToString(ResourceStrings.DecodeString(118718376)))
                    End If
                    .Tag = drBookmarkProduct.Key
                End With

                AddHandler kbrdRecentDoc.Click, AddressOf OnRecentItemClick

                Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Add(kbrdRecentDoc)
            End If

            iBookmark += 1

        Next

    End Sub

    ' Recent Documents
    Friend Sub RebuildRecentByVisits(ByVal bLoadMenu As Boolean)

        ' Lists bookmarks with at least one recorded visit, in a decoded sort order, showing the
        ' visit count through the GetText1271 pattern.
        Dim drBookmarkProducts() As peek_bookmarksRow

        Dim iBookmark As Integer = 0

        ' Product Menu Item
        Dim iniToolStripMenuItemEx As ToolStripMenuItemEx

        If bLoadMenu Then

            ' Populate Recent Documents Dialog ************************************************************

            _menuPopup.MenuControl.GetRecentVisitedMenu().Items.Clear()

            iniToolStripMenuItemEx = New ToolStripMenuItemEx(LocalizedResources.GetText612())
            iniToolStripMenuItemEx.Header = True
            iniToolStripMenuItemEx.ForeColor = Color.White
            iniToolStripMenuItemEx.BackColor = Color.Gray

            _menuPopup.MenuControl.GetRecentVisitedMenu().Items.Add(iniToolStripMenuItemEx)

        Else

            ' Populate Recent Documents Ribbon Menu ********************************************************

            Me._mainRibbon.RibbonStrings.RecentDocuments = LocalizedResources.GetText612()

            Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Clear()

        End If

        drBookmarkProducts = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(
            String.Format(ResourceStrings.DecodeString(118751050), 5), ResourceStrings.DecodeString(118718462)),
            peek_bookmarksRow())

        For Each drBookmarkProduct As peek_bookmarksRow In drBookmarkProducts

            ' Unvisited rows are skipped before the cap test, so they neither use a slot nor end
            ' the loop. If every row is unvisited, the popup gets only its header and the ribbon
            ' list stays empty.
            If drBookmarkProduct.count_visited <= 0 Then
                Continue For
            Else

                If iBookmark > SettingsAccessor.GetSettings().Option_RecentList_Items Then
                    Exit For
                End If

                If bLoadMenu Then

                    iniToolStripMenuItemEx = Me.AddToolStripMenuItemEx(
                        _menuPopup.MenuControl.GetRecentVisitedMenu().Items,
                        drBookmarkProduct, False, False)

                    If iniToolStripMenuItemEx.Text.Length >= 60 Then
                        iniToolStripMenuItemEx.Text = String.Format(ResourceStrings.DecodeString(118717968),
                                              iniToolStripMenuItemEx.Text.Substring(0, 58))
                    Else
                        iniToolStripMenuItemEx.Text = iniToolStripMenuItemEx.Text.PadRight(60, " "c)
                    End If

                    iniToolStripMenuItemEx.ExtraText = String.Format(LocalizedResources.GetText1271(),
                        drBookmarkProduct.count_visited)
                Else
                    Dim kbrdRecentDoc As New KryptonRibbonRecentDoc

                    With kbrdRecentDoc
                        .Text = drBookmarkProduct.MenuName(0)
                        .ExtraText = String.Format(LocalizedResources.GetText1271(), drBookmarkProduct.count_visited)
                        .Tag = drBookmarkProduct.Key
                    End With

                    AddHandler kbrdRecentDoc.Click, AddressOf OnRecentItemClick

                    Me._mainRibbon.RibbonAppButton.AppButtonRecentDocs.Add(kbrdRecentDoc)
                End If

                iBookmark += 1
            End If

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the community type popup menu. Bookmarks matched by a decoded filter with 6 are
    ''' grouped under one submenu per type_name, each captioned with the GetText549 pattern.
    ''' Submenus are found by comparing captions, so two type names that format to the same caption
    ''' share a submenu.
    ''' </summary>
    Friend Sub BuildCommunityTypeMenu()

        Dim aBookmarks() As peek_bookmarksRow
        Dim iniToolStripMenuItem As ToolStripMenuItemEx
        Dim iniToolStripMenuItemEx As ToolStripMenuItemEx
        Dim items As ToolStripItemCollection = Nothing

        aBookmarks = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(
            String.Format(ResourceStrings.DecodeString(118736741), 6)), peek_bookmarksRow())

        _menuPopup.MenuControl.GetCommunityTypeMenu().Items.Clear()

        iniToolStripMenuItem = New ToolStripMenuItemEx(LocalizedResources.GetText173())

        With iniToolStripMenuItem
            .Header = True
            .ForeColor = Color.White
            .BackColor = Color.Gray
        End With

        _menuPopup.MenuControl.GetCommunityTypeMenu().Items.Add(iniToolStripMenuItem)

        For Each peekBookmark As peek_bookmarksRow In aBookmarks

            ' Look for a type menu already created
            items = Nothing

            ' Performs a linear search by caption over all top-level items, the header included,
            ' once per bookmark.
            For Each item As ToolStripMenuItem In _menuPopup.MenuControl.GetCommunityTypeMenu().Items
                If item.Text = String.Format(LocalizedResources.GetText549(), peekBookmark.type_name) Then
                    items = item.DropDownItems
                    Exit For
                End If
            Next

            If items IsNot Nothing Then
                Me.AddToolStripMenuItemEx(items, peekBookmark, True, False)

            Else
                ' The first bookmark of a type creates the submenu, whose Tag keeps that first
                ' bookmark's Key; later bookmarks of the same type only add child items.
                iniToolStripMenuItemEx = New ToolStripMenuItemEx(
                    String.Format(LocalizedResources.GetText549(), peekBookmark.type_name))
                With iniToolStripMenuItemEx
                    .Tag = peekBookmark.Key
                    .Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.Community_Library_16
                End With
                _menuPopup.MenuControl.GetCommunityTypeMenu().Items.Add(iniToolStripMenuItemEx)
                Me.AddToolStripMenuItemEx(iniToolStripMenuItemEx.DropDownItems, peekBookmark, True, False)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Uses the same grouping as BuildCommunityTypeMenu, but with filter value 7, captions built
    ''' from GetText175 plus a decoded suffix, and no Tag on the type submenu.
    ''' </summary>
    Friend Sub BuildComputerTypeMenu()

        Dim aBookmarks() As peek_bookmarksRow
        Dim iniToolStripMenuItem As ToolStripMenuItemEx
        Dim iniToolStripMenuItemEx As ToolStripMenuItemEx
        Dim items As ToolStripItemCollection = Nothing

        aBookmarks = DirectCast(BookmarkDB.ds.peek_bookmarks.Select(
            String.Format(ResourceStrings.DecodeString(118736741), 7)), peek_bookmarksRow())

        _menuPopup.MenuControl.GetComputerTypeMenu().Items.Clear()

        iniToolStripMenuItem = New ToolStripMenuItemEx(LocalizedResources.GetText852())

        With iniToolStripMenuItem
            .Header = True
            .ForeColor = Color.White
            .BackColor = Color.Gray
        End With

        _menuPopup.MenuControl.GetComputerTypeMenu().Items.Add(iniToolStripMenuItem)

        For Each peekBookmark As peek_bookmarksRow In aBookmarks

            ' Look for a type menu already created
            items = Nothing

            For Each item As ToolStripMenuItem In _menuPopup.MenuControl.GetComputerTypeMenu().Items

                ' The caption is rebuilt for every item compared, and it must match the one built
                ' below exactly for bookmarks of one type to share a submenu.
                If item.Text = String.Format(LocalizedResources.GetText175() & ResourceStrings.DecodeString(118714669), peekBookmark.type_name) Then
                    items = item.DropDownItems
                    Exit For
                End If

            Next

            If items IsNot Nothing Then
                Me.AddToolStripMenuItemEx(items, peekBookmark, True, False)

            Else
                iniToolStripMenuItemEx = New ToolStripMenuItemEx(
                    String.Format(LocalizedResources.GetText175() & ResourceStrings.DecodeString(118714669), peekBookmark.type_name))
                With iniToolStripMenuItemEx
                    .Image = Global.SolroRa.PeekABoo.Main.My.Resources.Resources.App_Folder_Computer_16
                End With
                _menuPopup.MenuControl.GetComputerTypeMenu().Items.Add(iniToolStripMenuItemEx)
                Me.AddToolStripMenuItemEx(iniToolStripMenuItemEx.DropDownItems, peekBookmark, True, False)
            End If

        Next

    End Sub

End Class
End Namespace
