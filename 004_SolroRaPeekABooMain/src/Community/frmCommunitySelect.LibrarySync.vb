' Synchronises community search results from the form's grids into the shared bookmark dataset,
' and fills those grids from the bookmarks already saved. LoadCountryColumns fetches the country
' and group lists into _countries and binds them to the SummaryGrid combo columns.
' RefreshCommunityRows and SyncCheckedBookmarks both read that data, so LoadCountryColumns must
' run first. SyncCheckedBookmarks turns checked SummaryGrid rows into top-search bookmarks, and
' SyncLibrarySearchResults turns each DetailGrid row into a library search and its results into
' bookmarks. Both create a per-computer parent folder when it is missing, delete swept bookmarks
' still ranked -1 together with their files, and save everything with one UpdateDS call.
Imports SolroRa.PeekABoo.Common
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Data.DAL
Imports ComponentFactory.Krypton.Toolkit

Imports SolroRa.PeekABoo.Main.Community
Imports SolroRa.WebServices

Namespace Community
    Partial Public Class frmCommunitySelect
        Inherits KryptonForm


#Region " Library Functions "


        ''' <summary>
        ''' Returns a total built from the per-row counter i, not the number of bookmarks created.
        ''' The first select marks its rows with rank -1, and a checked row that matches a bookmark
        ''' gives it a real rank again. The closing sweep deletes rows still ranked -1 along with
        ''' their preview and archive files.
        ''' </summary>
        Private Function SyncCheckedBookmarks() As Integer
            ' i counts the view rows handled for the current summary row and is reset to 0 after
            ' every grid row; its default start is 0.
            Dim i As Integer
            Dim total As Integer
            Dim row As DataGridViewRow
            Dim bookmarks() As Data.Bookmarks.peek_bookmarksRow
            Dim groupText As String

            bookmarks = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118736741), 5)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())
            For Each bookmark As Data.Bookmarks.peek_bookmarksRow In bookmarks
                ' Every selected bookmark gets rank -1, the value the closing sweep tests for.
                bookmark.type_rank = -1
            Next

            For Each row In SummaryGrid.Rows
                ' Unchecked rows skip the sync but still reach total += i with i at 0, so they add
                ' nothing.
                If CBool(row.Cells(SelectColumn.Name).Value) Then
                    groupText = row.Cells(GroupColumn.Name).FormattedValue.ToString
                    ' Group and state cells hold the ValueMember values bound in
                    ' LoadCountryColumns; the TypeColumn item is converted with CInt and used as
                    ' the row limit.
                    Dim groupId As Integer = CInt(row.Cells(GroupColumn.Name).Value)
                    Dim countryId As Integer = CInt(row.Cells(StateColumn.Name).Value)
                    Dim countryText As String = row.Cells(StateColumn.Name).FormattedValue.ToString
                    Dim topCount As Integer = CInt(row.Cells(TypeColumn.Name).Value)

                    ' This result is replaced at the first view row and only stays in bookmarks
                    ' when the filtered view has no rows.
                    bookmarks = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118736031), groupId)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())
                    ' -1 is the value of the row LoadCountryColumns inserts at the top of the
                    ' state list, so that choice uses a filter built from topCount and groupId
                    ' alone.
                    If countryId = -1 Then
                        _countries.Tables(ResourceStrings.DecodeString(118736053)).DefaultView.RowFilter = String.Format(ResourceStrings.DecodeString(118736045), topCount, groupId)
                    Else
                        _countries.Tables(ResourceStrings.DecodeString(118736053)).DefaultView.RowFilter = String.Format(ResourceStrings.DecodeString(118735891), countryId, topCount, groupId)
                    End If

                    Dim failedDownloads As Integer = 0

                    ' Enumerating DefaultView applies the RowFilter set just above; the filter
                    ' stays on the shared _countries table after the method returns.
                    For Each drv As DataRowView In _countries.Tables(ResourceStrings.DecodeString(118736053)).DefaultView
                        ' str is the lookup key for an existing bookmark: the group text with a
                        ' token replaced to add the country text, the rank padded to width 2 with
                        ' spaces (7 becomes " 7", 12 stays "12"), and a second view field.
                        Dim str As String = String.Format(ResourceStrings.DecodeString(118735993), groupText.Replace(ResourceStrings.DecodeString(118736286), String.Concat(ResourceStrings.DecodeString(118736265), countryText)), drv(ResourceStrings.DecodeString(118736307)).ToString.PadLeft(2), drv(ResourceStrings.DecodeString(118736297)))
                        bookmarks = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118735937), str)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())

                        ' Looks up the per-computer top-search parent folder by lower-cased
                        ' computer name and folder type on every view row; GetRecordId returns -1
                        ' when none exists.
                        Dim intFolderID As Integer = DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), New String() {ResourceStrings.DecodeString(118736375), ResourceStrings.DecodeString(118736160)}, New String() {AppServices.GetComputer().Name.ToLower, CStr(Data.Folders.eFolderType.tCommunityTopSearchResults)}, String.Empty)
                        If intFolderID = -1 Then
                            Dim newFolder As Data.Bookmarks.peek_foldersRow = BLL.BookmarkDB.ds.peek_folders.Newpeek_foldersRow
                            With newFolder
                                .browser_id = -1
                                .computer_name = AppServices.GetComputer().Name.ToLower
                                .do_not_update_previews = False
                                .folder_name = LocalizedResources.GetText1164
                                .folder_type = Data.Folders.eFolderType.tCommunityTopSearchResults
                                .notes = LocalizedResources.GetText072
                                .parent_id = 0
                                .position = 0
                                .synced = True
                            End With
                            ' The id returned by UpdateFolder becomes the parent id. The row is
                            ' then added to the in-memory table, and AcceptChanges clears its
                            ' Added state so it is not left pending.
                            intFolderID = DAL.BookMarkDB.UpdateFolder(newFolder, DataRowState.Added)
                            BLL.BookmarkDB.ds.peek_folders.Addpeek_foldersRow(newFolder)
                            BLL.BookmarkDB.ds.peek_folders.AcceptChanges()
                        End If

                        ' Only the first matching bookmark is refreshed; assigning type_rank from
                        ' the view row lifts its -1 mark, so the sweep keeps it.
                        If bookmarks.Length > 0 Then
                            Dim bookmark As Data.Bookmarks.peek_bookmarksRow = bookmarks(0)
                            With bookmark
                                .type_rank = CInt(drv(ResourceStrings.DecodeString(118736307)))
                                .bookmark_name = String.Format(ResourceStrings.DecodeString(118736842), drv(ResourceStrings.DecodeString(118736307)).ToString, drv(ResourceStrings.DecodeString(118736297)))
                                .url = drv(ResourceStrings.DecodeString(118736216)).ToString
                            End With
                        Else

                            ' With no match, a full new bookmark is built and filed in a per-type
                            ' subfolder under the top-search folder.
                            Dim bookmark As Data.Bookmarks.peek_bookmarksRow = BLL.BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow
                            With bookmark
                                .BaseFileDirectory = SettingsAccessor.GetSettings.Option_Base_File_Location
                                .bookmark_name = String.Format(ResourceStrings.DecodeString(118736842), drv(ResourceStrings.DecodeString(118736307)).ToString, drv(ResourceStrings.DecodeString(118736297)))
                                .bookmark_type = Data.Folders.eFolderType.tCommunityTopSearchResults
                                .browser_id = eBrowserType.eNone
                                .computer_name = AppServices.GetComputer().Name.ToLower
                                .count_visited = 0
                                .country_id = countryId
                                .date_created = Now
                                .date_last_access = Now
                                .date_last_notification = Now
                                .date_last_updated = Now
                                .date_last_visited = Now
                                .date_last_write = Now
                                .do_not_notify = False
                                .do_not_sync = False
                                .do_not_update = False
                                .type_name = groupText.Replace(ResourceStrings.DecodeString(118736286), String.Concat(ResourceStrings.DecodeString(118736265), countryText))
                                ' file_name is built from type_name, so type_name has to be
                                ' assigned before it, as it is here.
                                .file_name = String.Format(ResourceStrings.DecodeString(118736202), .type_name, .bookmark_name)
                                ' CreateNewFolder receives the computer name as it is, while
                                ' computer_name above stores it lower-cased.
                                .folder_id = BLL.BookmarkDB.CreateNewFolder(String.Format(ResourceStrings.DecodeString(118736251), .type_name), AppServices.GetComputer().Name, Data.Folders.eFolderType.tCommunityTopSearchResults, intFolderID)
                                .html_changed_percent = 0
                                .is_updated = False
                                .mhtlm_capture_started = False
                                .notes = CType(drv(ResourceStrings.DecodeString(118736236)), String)
                                .notify_changed_percent = 0
                                .notify_user_text_changed = True
                                .page_is_dead = False
                                .page_req_security = False
                                .page_soft_error = False
                                .schedule = String.Empty
                                .security_domain = String.Empty
                                .security_password = String.Empty
                                .security_user_name = String.Empty
                                .star_rating = 4
                                .synced = True
                                .syncd_with_account = False
                                .title = .type_name
                                .type_filter = String.Empty
                                .type_id = groupId
                                .type_rank = CInt(drv(ResourceStrings.DecodeString(118736307)))
                                .url = drv(ResourceStrings.DecodeString(118736216)).ToString
                                .use_ie_web_archive = False
                                ' New Uri throws for a relative or malformed url, and this sits
                                ' outside any Try, so such a url ends the method before UpdateDS
                                ' runs.
                                .web_site = New Uri(.url).Host
                                .web_site_location = String.Empty
                            End With
                            BLL.BookmarkDB.ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
                            Try
                                ' Fetches the preview only when no file exists and fewer than five
                                ' downloads have failed. failedDownloads is declared per summary
                                ' row, so the cap starts again at the next checked row. Failures
                                ' are counted and swallowed, so the sync goes on.
                                If Not IO.File.Exists(bookmark.HTMLImagePage(False)) AndAlso failedDownloads < 5 Then
                                    AppServices.GetComputer().Network.DownloadFile(String.Format(ResourceStrings.DecodeString(118735494), bookmark.type_name, bookmark.SafeFileName), bookmark.HTMLImagePage(False), Nothing, Nothing)
                                    ' DoEvents lets the form repaint between blocking downloads.
                                    Application.DoEvents()
                                End If
                            Catch ex As Exception
                                failedDownloads += 1
                            End Try
                            Application.DoEvents()
                        End If
                        ' The test runs after the row is handled and i starts at 0. With topCount
                        ' 3, rows at counter 0, 1, 2 and 3 are handled and i ends at 3. If the
                        ' view holds only 2 rows, the loop runs out and i ends at 2.
                        If topCount = i Then
                            Exit For
                        Else
                            i += 1
                        End If
                    Next
                End If
                ' Runs for every grid row, checked or not, and resets the counter for the next
                ' one.
                total += i
                i = 0
            Next

            ' Sweeps whatever array bookmarks holds now. That is the select from the last view row
            ' handled, the group select if that view was empty, or the first select if no row was
            ' checked.
            For Each bookmark As Data.Bookmarks.peek_bookmarksRow In bookmarks
                Select Case bookmark.bookmark_type
                    ' Only the two community types are swept; any other type in the array is kept
                    ' even at rank -1.
                    Case Data.Folders.eFolderType.tCommunityTopSearchResults, Data.Folders.eFolderType.tCommunitySearchResults
                        If bookmark.type_rank = -1 Then
                            If IO.File.Exists(bookmark.HTMLImagePage(False)) Then IO.File.Delete(bookmark.HTMLImagePage(False))
                            If IO.File.Exists(bookmark.MHTLMFilename(False)) Then IO.File.Delete(bookmark.MHTLMFilename(False))
                            BLL.BookmarkDB.ds.peek_bookmarks.Removepeek_bookmarksRow(bookmark)
                        End If
                End Select
            Next
            ' One save persists all the adds, updates and removals made above.
            BLL.BookmarkDB.UpdateDS(False)
            Return total
        End Function

        ''' <summary>
        ''' Runs one community library search per DetailGrid row and mirrors each result row as a
        ''' bookmark under a per-computer search-results folder. Returns the number of result rows
        ''' across all searches. Existing matches are updated in place instead of being added again.
        ''' </summary>
        Private Function SyncLibrarySearchResults() As Integer
            Dim bookmarks() As Data.Bookmarks.peek_bookmarksRow
            Dim resultCount As Integer
            Dim currFolder As Data.Bookmarks.peek_foldersRow = Nothing
            Dim intParentFolderID As Integer

            ' The closing sweep walks this same array. This loop clears type_filter but leaves
            ' type_rank as it is, so only rows already ranked -1 are swept.
            bookmarks = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118736741), Data.Folders.eFolderType.tCommunitySearchResults)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())
            For Each bookmarksRow As Data.Bookmarks.peek_bookmarksRow In bookmarks
                bookmarksRow.type_filter = String.Empty
            Next

            For Each row As DataGridViewRow In DetailGrid.Rows
                Dim typeName As String = CStr(row.Cells(ValueColumn.Name).Value)
                Dim searchKey As String = CStr(row.Cells(KeyColumn.Name).Value)
                Dim searchName As String = CStr(row.Cells(NameColumn.Name).Value)
                Dim searchComment As Integer = CInt(row.Cells(CommentColumn.Name).Value)
                Dim countryId As Integer

                ' countryId has no initializer, and VB keeps a loop-body local's value between
                ' iterations. It is 0 until a row with an empty name sets it to -1, and it stays
                ' -1 for every later row.
                If searchName = String.Empty Then countryId = -1

                ' One service call per grid row; exceptions from it are not caught here and pass
                ' to the caller.
                Dim results As DataSet = _communityProxy.LibrarySearch(searchKey, searchName, searchComment)
                Dim found As Boolean = False

                ' The parent folder is found by localized folder name, lower-cased computer name
                ' and folder type; -1 means it does not exist yet and it is created below.
                intParentFolderID = DAL.BookMarkDB.GetRecordId(ResourceStrings.DecodeString(118736346), New String() {ResourceStrings.DecodeString(118735556), ResourceStrings.DecodeString(118735611), ResourceStrings.DecodeString(118735369)}, New String() {LocalizedResources.GetText171, AppServices.GetComputer().Name.ToLower, CStr(Data.Folders.eFolderType.tCommunitySearchResults)}, String.Empty)

                If intParentFolderID = -1 Then
                    currFolder = BLL.BookmarkDB.ds.peek_folders.Newpeek_foldersRow
                    With currFolder
                        .browser_id = eBrowserType.eNone
                        .computer_name = AppServices.GetComputer().Name.ToLower
                        .do_not_update_previews = False
                        .folder_name = LocalizedResources.GetText171
                        .folder_type = Data.Folders.eFolderType.tCommunitySearchResults
                        .notes = LocalizedResources.GetText072
                        .parent_id = 0
                        .position = 0
                        .synced = True
                    End With
                    intParentFolderID = DAL.BookMarkDB.UpdateFolder(currFolder, DataRowState.Added)
                    BLL.BookmarkDB.ds.peek_folders.Addpeek_foldersRow(currFolder)
                    BLL.BookmarkDB.ds.peek_folders.AcceptChanges()
                End If

                For Each resultRow As DataRow In results.Tables(ResourceStrings.DecodeString(118736650)).Rows
                    found = False
                    ' A match is keyed on search key, search name, a result field and the bookmark
                    ' type. Every match is updated, not only the first as in SyncCheckedBookmarks.
                    Dim matches As Data.Bookmarks.peek_bookmarksRow() = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118735399), searchKey, searchName, resultRow(ResourceStrings.DecodeString(118735766)), Data.Folders.eFolderType.tCommunitySearchResults)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())
                    ' resultCount is never reset per grid row, so numbering runs on across
                    ' searches. Three results from the first row give 001 to 003, and the next row
                    ' starts at 004. PadLeft(3, "0"c) never shortens a number, so 1000 stays
                    ' "1000".
                    resultCount += 1
                    If matches.Length > 0 Then
                        For Each bookmarksRow As Data.Bookmarks.peek_bookmarksRow In matches
                            With bookmarksRow
                                .type_rank = CInt(resultRow(ResourceStrings.DecodeString(118735748)))
                                ' Existing names are renumbered to the current position, so an
                                ' item's number can change from one sync to the next.
                                .bookmark_name = String.Format(ResourceStrings.DecodeString(118736842), resultCount.ToString.PadLeft(3, "0"c), resultRow(ResourceStrings.DecodeString(118735766)))
                                .notes = CStr(resultRow(ResourceStrings.DecodeString(118735792)))
                            End With
                        Next
                        found = True
                    End If
                    If found = False Then
                        Dim bookmark As Data.Bookmarks.peek_bookmarksRow = BLL.BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow
                        With bookmark
                            .BaseFileDirectory = SettingsAccessor.GetSettings.Option_Base_File_Location
                            .bookmark_name = String.Format(ResourceStrings.DecodeString(118736842), resultCount.ToString.PadLeft(3, "0"c), resultRow(ResourceStrings.DecodeString(118735766)))
                            .bookmark_type = Data.Folders.eFolderType.tCommunitySearchResults
                            .browser_id = eBrowserType.eNone
                            .computer_name = AppServices.GetComputer().Name.ToLower
                            .count_visited = 0
                            .country_id = countryId
                            .date_created = Now
                            .date_last_access = Now
                            .date_last_notification = Now
                            .date_last_updated = Now
                            .date_last_visited = Now
                            .date_last_write = Now
                            .do_not_notify = False
                            .do_not_sync = False
                            .do_not_update = False
                            .type_name = typeName
                            .file_name = String.Format(ResourceStrings.DecodeString(118736202), typeName, .bookmark_name)
                            .type_name = typeName
                            .folder_id = BLL.BookmarkDB.CreateNewFolder(String.Format(ResourceStrings.DecodeString(118736251), .type_name), AppServices.GetComputer().Name, Data.Folders.eFolderType.tCommunitySearchResults, intParentFolderID)
                            .html_changed_percent = 0
                            .is_updated = False
                            .mhtlm_capture_started = False
                            .notes = CStr(resultRow(ResourceStrings.DecodeString(118735792)))
                            .notify_changed_percent = 0
                            .notify_user_text_changed = True
                            .page_is_dead = False
                            .page_req_security = False
                            .page_soft_error = False
                            .schedule = String.Empty
                            .security_domain = String.Empty
                            .security_password = String.Empty
                            .security_user_name = String.Empty
                            .star_rating = 4
                            .synced = True
                            .syncd_with_account = False
                            .title = .type_name
                            ' Only new bookmarks get a filter built from key and name. Matched
                            ' ones keep the empty filter set at the start.
                            .type_filter = String.Format(ResourceStrings.DecodeString(118735786), searchKey, searchName)
                            .type_id = eSearchEngines.tAllBooksellers
                            .type_rank = CInt(resultRow(ResourceStrings.DecodeString(118735748)))
                            ' The url is built from the same result field used in the match key;
                            ' Uri below throws on a malformed value, outside any Try.
                            .url = String.Format(ResourceStrings.DecodeString(118735832), resultRow(ResourceStrings.DecodeString(118735766)).ToString)
                            .use_ie_web_archive = False
                            .web_site = New Uri(.url).Host
                            .web_site_location = String.Empty
                        End With
                        BLL.BookmarkDB.ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
                    End If
                Next
            Next

            ' Same sweep as in SyncCheckedBookmarks, over the array selected at the start.
            For Each bookmark As Data.Bookmarks.peek_bookmarksRow In bookmarks
                Select Case bookmark.bookmark_type
                    Case Data.Folders.eFolderType.tCommunityTopSearchResults, Data.Folders.eFolderType.tCommunitySearchResults
                        If bookmark.type_rank = -1 Then
                            If IO.File.Exists(bookmark.HTMLImagePage(False)) Then IO.File.Delete(bookmark.HTMLImagePage(False))
                            If IO.File.Exists(bookmark.MHTLMFilename(False)) Then IO.File.Delete(bookmark.MHTLMFilename(False))
                            BLL.BookmarkDB.ds.peek_bookmarks.Removepeek_bookmarksRow(bookmark)
                        End If
                End Select
            Next
            BLL.BookmarkDB.UpdateDS(False)
            Return resultCount
        End Function

#End Region
#Region " Private Functions "

        ''' <summary>
        ''' Fills _countries from the service and binds its tables to the SummaryGrid state, group
        ''' and type columns.
        ''' </summary>
        Private Sub LoadCountryColumns()
            Try
                ' On failure a message box is shown and _countries keeps its previous value; if
                ' that is Nothing, the binding block below does nothing.
                _countries = _communityProxy.CountryList(-1, -1)
            Catch ex As Exception
                KryptonMessageBox.Show(Me, LocalizedResources.GetText1034, LocalizedResources.GetText339, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Binding errors are caught and ignored, leaving whichever columns were bound before
            ' the failure.
            Try
                If _countries Is Nothing = False Then
                    ' The new row goes in at index 0 with value -1. SyncCheckedBookmarks treats -1
                    ' as a filter with no country, and RefreshCommunityRows adds group rows with
                    ' state -1.
                    Dim newRow As DataRow = _countries.Tables(ResourceStrings.DecodeString(118735863)).NewRow
                    newRow(ResourceStrings.DecodeString(118735841)) = ResourceStrings.DecodeString(118735639)
                    newRow(ResourceStrings.DecodeString(118735642)) = -1
                    _countries.Tables(ResourceStrings.DecodeString(118735863)).Rows.InsertAt(newRow, 0)

                    With StateColumn
                        .DataSource = _countries.Tables(ResourceStrings.DecodeString(118735863))
                        .DisplayMember = ResourceStrings.DecodeString(118735841)
                        .ValueMember = ResourceStrings.DecodeString(118735642)
                        ' Cells are read back with CInt elsewhere, which converts the stored value
                        ' whether it is text or a number.
                        .ValueType = GetType(String)
                    End With

                    With GroupColumn
                        .DataSource = _countries.Tables(ResourceStrings.DecodeString(118735626))
                        .DisplayMember = ResourceStrings.DecodeString(118735652)
                        .ValueMember = ResourceStrings.DecodeString(118735711)
                    End With

                    ' A fixed list of twelve items. The cell is read with CInt as a count and
                    ' incremented in RefreshCommunityRows, so the items must be numeric text;
                    ' RefreshCommunityRows uses the first and last items as row defaults.
                    With TypeColumn
                        .Items.Clear()
                        .Items.AddRange(New Object() {ResourceStrings.DecodeString(118735734), ResourceStrings.DecodeString(118735742), ResourceStrings.DecodeString(118735718), ResourceStrings.DecodeString(118735726), ResourceStrings.DecodeString(118734998), ResourceStrings.DecodeString(118735006), ResourceStrings.DecodeString(118734982), ResourceStrings.DecodeString(118734990), ResourceStrings.DecodeString(118735030), ResourceStrings.DecodeString(118735038), ResourceStrings.DecodeString(118735009), ResourceStrings.DecodeString(118735016)})
                    End With

                End If
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Runs when the form loads the gallery, once the country lists are in. It counts saved
        ''' top-search bookmarks per group and country into the grid and adds grid rows for pairs not
        ''' yet shown.
        ''' </summary>
        Private Sub RefreshCommunityRows()
            Dim typeMatches As Boolean
            Dim countryMatches As Boolean
            Dim found As Boolean
            Dim groupRow As DataRow
            ' Counts saved top-search bookmarks into grid rows whose group and state both match.
            Dim bookmarks() As Data.Bookmarks.peek_bookmarksRow = CType(BLL.BookmarkDB.ds.peek_bookmarks.Select(String.Format(ResourceStrings.DecodeString(118736741), Data.Folders.eFolderType.tCommunityTopSearchResults)), SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow())

            ' found is never reset inside this loop; once any bookmark matches a row, it stays
            ' True for the group rows added below.
            For Each bookmark As Data.Bookmarks.peek_bookmarksRow In bookmarks
                typeMatches = False
                countryMatches = False
                ' typeMatches keeps the value from the last row compared, so after a loop with no
                ' hit it reflects only the final grid row.
                For Each summaryRow As DataGridViewRow In SummaryGrid.Rows
                    typeMatches = bookmark.type_id = CInt(summaryRow.Cells(GroupColumn.Name).Value)
                    countryMatches = bookmark.country_id = CInt(summaryRow.Cells(StateColumn.Name).Value)
                    If typeMatches AndAlso countryMatches Then
                        found = True
                        ' The count is kept as text in the combo cell, so "2" becomes "3".
                        summaryRow.Cells(TypeColumn.Name).Value = (CInt(summaryRow.Cells(TypeColumn.Name).Value) + 1).ToString
                        Exit For
                    End If
                Next
                ' A new checked row is added when the last row compared has a different group, or
                ' when the grid has no rows. If that row shares the group but not the state,
                ' nothing is added.
                If typeMatches = False Then
                    SummaryGrid.Rows.Add(True, CInt(bookmark.type_id), CInt(bookmark.country_id), ResourceStrings.DecodeString(118735734))
                End If
            Next
            ' One row per group is added only in top-search mode and only when no bookmark matched
            ' a row; each row has state -1 and the last TypeColumn item.
            If _countries Is Nothing = False AndAlso (SelectionMode = Defaults.CommunitySelectMode.TopSearch And found = False) Then
                For Each groupRow In _countries.Tables(ResourceStrings.DecodeString(118735626)).Rows
                    SummaryGrid.Rows.Add(True, groupRow(ResourceStrings.DecodeString(118735711)), -1, ResourceStrings.DecodeString(118735016))
                Next
            End If
        End Sub

#End Region

    End Class
End Namespace
