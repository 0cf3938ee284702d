' Moves bookmarks between the bookmark database and files, and prints or previews bookmarks.
' Importing starts at ImportBookmarks, which picks one of two readers by whether the file contains
' a [Bookmarks] marker. A browser-exported HTML file goes to CompareBookmarkFileToDB, which writes
' .url shortcut files. A database-style text file goes to ReadFile_DBStyle, which adds rows
' through AddNewFolderIfNotExist and AddBookmarkIfNotExist; DBStyleFolder writes that text form.
' Both import paths turn off the _shortCutsWatcher while they write, and both summarise with the
' same skipped-then-added message. The wait window flag _isWaitVisible, the shared _printDocument
' and _gridPrinter connect the long-task and printing helpers.
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa
Imports SolroRa.Utility
Imports SolroRa.ControlsV
Imports SolroRa.PeekABoo.Common

Imports SolroRa.PeekABoo.Data.Bookmarks
Imports SolroRa.PeekABoo.Data.BLL

Namespace Forms

    Partial Public Class frmMain
        Inherits KryptonForm

        ''' <summary>
        ''' Treats the value as whole seconds after midnight 1 January 1970 and returns a DateTime
        ''' with unspecified Kind; for example 86400 gives 2 January 1970 00:00.
        ''' </summary>
        Private Function ConvertToDateTime(ByVal SecFrom1970 As ULong) As DateTime
            '//Converts a time stamp value into a date time value.

            Dim epoch As DateTime = New DateTime(1970, 1, 1)
            ' AddSeconds throws ArgumentOutOfRangeException when the sum passes DateTime.MaxValue,
            ' so a very large stamp fails here rather than wrapping around.
            Return epoch.AddSeconds(CDbl(SecFrom1970))

        End Function
        ''' <summary>
        ''' The reverse: a date as whole seconds after midnight 1 January 1970, the form
        ''' ReadFile_DBStyle reads back. Dates before 1970 give 0.
        ''' </summary>
        Private Function ConvertToDateTime(ByVal value As DateTime) As ULong
            ' The time after 1970 is floored to whole seconds, so 1970-01-01 00:01:30.7 gives 90;
            ' Math.Max clamps negative spans before the CULng conversion.
            Return CULng(Math.Max(0, Math.Floor((value - New DateTime(1970, 1, 1)).TotalSeconds)))
        End Function
        ''' <summary>
        ''' Writes one line per bookmark of f, then recurses into each child folder. Each child
        ''' becomes a folder line followed by its contents wrapped in &lt;DL&gt;&lt;p&gt; and
        ''' &lt;/DL&gt;&lt;p&gt; lines. Padding grows by 4 per level. It is added as trailing
        ''' spaces, because " ".PadLeft(n) gives n spaces for n of 1 or more but a single space for
        ''' 0.
        ''' </summary>
        Private Function DBStyleFolder(ByVal f As peek_foldersRow, ByVal Padding As Integer) As String
            '//This function replicates a Database by writing out all
            '//  the values as TEXT.
            Dim sb As New System.Text.StringBuilder
            Dim folders() As peek_foldersRow
            Dim bms() As peek_bookmarksRow
            Dim bookmark As peek_bookmarksRow
            Dim folder As peek_foldersRow

            ' Child folders come from BookmarkDB by the folder's Key, while the bookmarks come
            ' from the row's own child relation.
            folders = BookmarkDB.GetFoldersByKey(f.Key)
            bms = f.Getpeek_bookmarksRows

            With sb
                For Each bookmark In bms
                    ' ADD_DATE and LAST_MODIFIED both take placeholder {2}, the created date.
                    ' LAST_VISIT takes {3} and LAST_UPDATE takes {4}, each converted to seconds
                    ' since 1970.
                    .AppendFormat("ADD_URL=""{0}"" LAST_MODIFIED=""{2}"" LAST_VISIT=""{3}"" ADD_DATE=""{2}""  LAST_UPDATE=""{4}""{5}", _
                                  bookmark.url, _
                                  bookmark.bookmark_name, _
                                  ConvertToDateTime(bookmark.date_created), _
                                  ConvertToDateTime(bookmark.date_last_visited), _
                                  ConvertToDateTime(bookmark.date_last_updated), _
                                  " ".PadLeft(Padding))
                    .AppendLine()
                    ' _importedCount is a form field and is not reset here, so it keeps adding up
                    ' across the recursive calls and across separate exports.
                    _importedCount += 1
                Next

                ' Folder lines take their four dates from Now, not from the database, so each
                ' export stamps folders with the time it was written.
                For Each folder In folders
                    .AppendFormat("ADD_URL=""javascript:Startup()"" folder=""{0}"" ADD_DATE=""{1}"" LAST_MODIFIED=""{1}"" LAST_UPDATE=""{1}"" LAST_VISIT=""{1}""{2}RSS=""1""", folder.folder_name, ConvertToDateTime(Now), " ".PadLeft(Padding))
                    .AppendLine()
                    .AppendFormat("<DL><p>{0}", " ".PadLeft(Padding))
                    .AppendLine()
                    ' Recursion goes as deep as the folder tree; the nested text is placed between
                    ' this folder's <DL><p> and </DL><p> lines.
                    .Append(DBStyleFolder(folder, Padding + 4))
                    .AppendFormat("</DL><p>{0}", " ".PadLeft(Padding))
                    .AppendLine()
                Next
            End With
            Return sb.ToString
        End Function

        ''' <summary>
        ''' Reads the text written in the DBStyleFolder layout and adds any missing folders and
        ''' bookmarks to the database. It returns True with a summary in output, or False with the
        ''' exception message. Section headers pick the browser root. Only lines after [Bookmarks]
        ''' create rows. &lt;DL&gt;&lt;p&gt; and &lt;/DL&gt;&lt;p&gt; lines step into and out of
        ''' folders.
        ''' </summary>
        Private Function ReadFile_DBStyle(ByVal FileName As String, ByRef output As String) As Boolean
            '//This function reads from a Bookmark File that was created using the database replication technique
            Dim lines() As String = My.Computer.FileSystem.ReadAllText(FileName).Split(System.Environment.NewLine)

            Dim InBookmarksMode As Boolean
            Dim CurrentLines, TotalLines As Integer
            ' These dates live outside the loop, so a line that lacks one of the fields reuses the
            ' value from an earlier line; before the first parse they hold DateTime.MinValue.
            Dim Date_Created, Date_Last_Visited, Date_Last_Updated As DateTime
            Dim InIE As Boolean
            Dim ChromeBookmarks As Boolean

            Dim InFirefox As Boolean

            ' CurrentFolder is the folder new rows go into. WorkingFolder is the parent used when
            ' a new folder is created. FolderString carries the short path of the last folder
            ' reached.
            Dim CurrentFolder, WorkingFolder As peek_foldersRow
            Dim FolderString As String

            Dim x As ULong
            Dim parts() As String
            Dim part As String

            WorkingFolder = Nothing
            FolderString = String.Empty
            Try

                Me.Cursor = Cursors.WaitCursor

                ' Until a browser section header appears, entries go under the Internet Explorer
                ' root.
                CurrentFolder = BookmarkDB.GetFolderByKey(BookmarkDB.RootID_IE)

                InIE = True

                For Each line In lines
                    ' Headers are matched after trimming and upper-casing, so "[chrome]" and "
                    ' [Chrome] " both switch to the Chrome root.
                    Select Case line.ToUpper.Trim

                        Case "[BOOKMARKFOLDERS]"
                            Continue For

                        ' Once set, bookmarks mode is never turned off, so all later lines are
                        ' read as entries, whatever section follows.
                        Case "[BOOKMARKS]"
                            InBookmarksMode = True

                        Case "[IE]"
                            InIE = True
                            InFirefox = False
                            ChromeBookmarks = False
                            ' Each browser header resets the current folder to that browser's
                            ' root. Nesting from an earlier section does not carry over, although
                            ' WorkingFolder keeps its last value.
                            CurrentFolder = BookmarkDB.GetFolderByKey(BookmarkDB.RootID_IE)

                        Case "[FIREFOX]"
                            InIE = False
                            InFirefox = True
                            ChromeBookmarks = False
                            CurrentFolder = BookmarkDB.GetFolderByKey(BookmarkDB.RootID_Firefox)

                        Case "[CHROME]", "[GOOGLE CHROME]"
                            InIE = False
                            InFirefox = False
                            ChromeBookmarks = True
                            CurrentFolder = BookmarkDB.GetFolderByKey(BookmarkDB.RootID_Chrome)

                        Case Else
                            If InBookmarksMode Then
                                If line.Trim.ToUpper.IndexOf("ADD_URL=") > -1 Then
                                    ' Regex.Replace deletes the span that runs from a literal
                                    ' ADD_URL="", LAST_MODIFIED="" through to the end of the line.
                                    ' Where that pattern does not occur, the whole trimmed line is
                                    ' kept. The result is passed as the folder name below.
                                    Dim url As String = Regex.Replace(line.Trim, "ADD_URL="""", LAST_MODIFIED=""""(.*)LAST_UPDATE=.*", String.Empty)

                                    ' Chrome and Firefox folders are created only when BookmarkDB
                                    ' reports that browser installed; IE needs no check. If no
                                    ' branch runs, CurrentFolder stays where it was. The parent is
                                    ' WorkingFolder, or the browser root when no <DL><p> has been
                                    ' seen yet.
                                    If ChromeBookmarks AndAlso BookmarkDB.ChromeInstalled Then
                                        CurrentFolder = AddNewFolderIfNotExist(url, FolderString, CStr(If(WorkingFolder Is Nothing, BookmarkDB.GetFolderByKey(BookmarkDB.RootID_Chrome).folder_id, WorkingFolder.folder_id)), TypeOfBookmark.Chrome)

                                    ElseIf InFirefox AndAlso BookmarkDB.FirefoxInstalled Then
                                        CurrentFolder = AddNewFolderIfNotExist(url, FolderString, CStr(If(WorkingFolder Is Nothing, BookmarkDB.GetFolderByKey(BookmarkDB.RootID_Firefox).folder_id, WorkingFolder.folder_id)), TypeOfBookmark.Firefox)

                                    ElseIf InIE Then
                                        CurrentFolder = AddNewFolderIfNotExist(url, FolderString, CStr(If(WorkingFolder Is Nothing, BookmarkDB.GetFolderByKey(BookmarkDB.RootID_IE).folder_id, WorkingFolder.folder_id)), TypeOfBookmark.IE)

                                    End If

                                    ' The short path of the folder just found or created becomes
                                    ' the second argument for the next folder line. For Chrome
                                    ' that argument decides the folder position.
                                    FolderString = CurrentFolder.PathShort

                                    Continue For

                                End If

                                If line.Trim.ToUpper.IndexOf("ADD_URL=""JAVASCRIPT") > -1 Then
                                    ' Tokens come from the upper-cased line split on spaces, so
                                    ' every field test below compares upper-case text. A quoted
                                    ' value that contains spaces is split across tokens.
                                    parts = line.ToUpper.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

                                    Dim strURL, strName As String
                                    strURL = Regex.Replace(line.Trim, "ADD_URL="""", LAST_MODIFIED=""""(.*)LAST_UPDATE=.*", String.Empty)
                                    strName = String.Empty

                                    For Each part In parts
                                        If part.StartsWith("ADD_DATE=") Then
                                            If part.IndexOf("FOLDER=") > -1 Then
                                                ' Cuts off a FOLDER= that runs on without a space.
                                                ' For the token ADD_DATE="100"FOLDER="X", IndexOf
                                                ' gives 14 and Substring(0, 13) keeps ADD_DATE="100,
                                                ' which parses to 100.
                                                part = part.Substring(0, part.IndexOf("FOLDER=") - 1)
                                            End If

                                            ' TryParse failures leave the date from the previous
                                            ' entry unchanged instead of raising an error.
                                            If ULong.TryParse(part.Replace("ADD_DATE=", String.Empty).Replace("""", String.Empty), x) Then
                                                Date_Created = ConvertToDateTime(x)
                                            End If

                                        ElseIf part.StartsWith("LAST_VISIT=") Then
                                            If ULong.TryParse(part.Replace("LAST_VISIT=", String.Empty).Replace("""", String.Empty), x) Then
                                                Date_Last_Visited = ConvertToDateTime(x)
                                            End If

                                        ElseIf part.StartsWith("LAST_UPDATE=") Then
                                            If ULong.TryParse(part.Replace("LAST_UPDATE=", String.Empty).Replace("""", String.Empty), x) Then
                                                Date_Last_Updated = ConvertToDateTime(x)
                                            End If

                                        ElseIf part.StartsWith("FOLDER=") Then
                                            ' The folder name was upper-cased with the line and is
                                            ' lower-cased here, so its original letter case is
                                            ' lost.
                                            strName = part.Replace("FOLDER=", String.Empty).Replace("""", String.Empty).ToLower

                                        ElseIf part.StartsWith("FOLDER=") Then
                                            strURL = Regex.Replace(line.Trim, "ADD_URL="""", LAST_MODIFIED=""""(.*)LAST_UPDATE=.*", String.Empty)
                                            Exit For
                                        End If

                                    Next

                                    ' CurrentLines counts every entry seen, and TotalLines counts
                                    ' the ones actually added. Their difference is the number of
                                    ' entries skipped.
                                    CurrentLines += 1

                                    ' With an empty URL the folder name stands in. The result then
                                    ' goes through MessageBoxHelper.TrimJavascriptURL before the
                                    ' duplicate check.
                                    If strURL.Length = 0 Then strURL = strName
                                    strURL = MessageBoxHelper.TrimJavascriptURL(strURL)

                                    'Lets make sure that we don't add the same bookmark more than once....
                                    TotalLines += AddBookmarkIfNotExist(strURL, strName, CurrentFolder, Date_Created, Date_Last_Visited, Date_Last_Updated)

                                    Continue For
                                End If

                                If line.Trim.ToUpper.IndexOf("<DL><P>") > -1 Then
                                    ' Opening a list makes the current folder the parent for
                                    ' folders created inside it.
                                    WorkingFolder = CurrentFolder
                                    Continue For
                                End If

                                If line.Trim.ToUpper.IndexOf("</DL><P>") > -1 Then
                                    ' Closing a list climbs to the parent by KeyParent, so the
                                    ' lines that follow go back into the enclosing folder.
                                    CurrentFolder = BookmarkDB.GetFolderByKey(CurrentFolder.KeyParent)

                                    ' In a Chrome import, climbing to a folder whose short path is
                                    ' "Favorites" drops back into its child when it has exactly
                                    ' one. Entries after that land in the single child rather than
                                    ' in Favorites itself.
                                    If ChromeBookmarks AndAlso BookmarkDB.ChromeInstalled AndAlso CurrentFolder.PathShort = "Favorites" Then
                                        Dim folders As peek_foldersRow()
                                        ' The filter is a DataTable expression on parent_id; the
                                        ' Select result is cast to the typed row array.
                                        folders = CType(BookmarkDB.ds.peek_folders.Select(String.Format("parent_id = {0}", CurrentFolder.folder_id)), peek_foldersRow())
                                        If folders.Length = 1 Then
                                            CurrentFolder = folders(0)
                                        End If
                                    End If

                                    WorkingFolder = CurrentFolder
                                    If WorkingFolder IsNot Nothing Then
                                        FolderString = WorkingFolder.PathShort
                                    End If

                                    Continue For

                                End If

                            End If

                    End Select
                Next

                ' The summary lists skipped entries first and then added ones. For example, 10
                ' entries with 7 added gives 3 and 7.
                output = String.Format(LocalizedResources.GetText094(), CurrentLines - TotalLines, TotalLines)

                Me.Cursor = Cursors.Default

                Return True

            Catch ex As Exception
                ' Any failure while reading or adding rows ends the import here. Rows already
                ' added before the failure stay in the database.
                output = ex.Message
                Return False

            End Try

        End Function
        ''' <summary>
        ''' The first argument is stored as bookmark_name and the second as url. A row is created
        ''' only when the url starts with "bookmarks" (any case) and no row for this computer and
        ''' folder already has that url and name. For a url not starting with "bookmarks", no branch
        ''' returns, so the Integer default of 0 comes back.
        ''' </summary>
        Private Function AddBookmarkIfNotExist(ByVal BookmarkName As String, _
                                               ByVal strFolder As String, _
                                               ByVal fold As peek_foldersRow, _
                                               ByVal _Date_Created As DateTime, _
                                               ByVal _Date_Last_Visited As DateTime, _
                                               ByVal _Date_Last_Updated As DateTime) As Integer
            '//Adds the Bookmark if it does not already exist....  This function returns 1 
            '//if the bookmark was added else 0.
            Dim bookmark As peek_bookmarksRow
            Dim bookmarks() As peek_bookmarksRow

            If strFolder.ToLower.StartsWith("bookmarks") Then
                ' Single quotes are doubled so names such as O'Neil stay valid inside the
                ' DataTable filter. Computer names are compared in lower case, as they are stored.
                bookmarks = CType(BookmarkDB.ds.peek_bookmarks.Select(String.Format("folder_id = {0} AND computer_name = '{1}' AND url = '{2}' AND bookmark_name = '{3}'", _
                                                                            fold.folder_id, My.Computer.Name.ToLower, strFolder.Replace("'", "''"), BookmarkName.Replace("'", "''"))), peek_bookmarksRow())
                If bookmarks.Length = 0 Then

                    bookmark = BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow

                    With bookmark
                        .bookmark_name = BookmarkName
                        .folder_id = fold.folder_id
                        .url = strFolder
                        .bookmark_type = fold.folder_type
                        .notes = String.Empty
                        .BaseFileDirectory = SettingsAccessor.GetSettings().Option_Base_File_Location
                        .browser_id = 0
                        .computer_name = My.Computer.Name.ToLower
                        .count_visited = 0
                        .country_id = 0
                        .date_created = _Date_Created
                        .date_last_access = _Date_Last_Updated
                        .date_last_notification = _Date_Last_Updated
                        .date_last_updated = _Date_Last_Updated
                        .date_last_visited = _Date_Last_Visited
                        .date_last_write = _Date_Last_Updated
                        .do_not_notify = False
                        .do_not_sync = False
                        .do_not_update = False
                        .type_name = String.Empty
                        ' Because type_name was just set empty, the file name is an underscore
                        ' plus the bookmark name; "news" gives "_news.mhtlm".
                        .file_name = String.Format("{0}_{1}.mhtlm", .type_name, .bookmark_name)
                        .html_changed_percent = 0
                        .is_updated = False
                        .mhtlm_capture_started = False
                        .notify_changed_percent = 0
                        .notify_user_text_changed = True
                        .page_is_dead = False
                        .page_req_security = False
                        .page_soft_error = False
                        .schedule = String.Empty
                        .security_domain = String.Empty
                        .security_password = String.Empty
                        .security_user_name = String.Empty
                        .star_rating = 3
                        .synced = True
                        .syncd_with_account = False
                        .title = .type_name
                        .type_filter = String.Empty
                        .type_id = 0
                        .type_rank = 0
                        .use_ie_web_archive = False
                        ' New Uri requires an absolute URI; otherwise it throws
                        ' UriFormatException. In ReadFile_DBStyle this ends the whole import in
                        ' its catch.
                        .web_site = New Uri(.url).Host
                        .web_site_location = String.Empty
                    End With

                    ' The shortcut watcher raises no events while the row's Add runs; it is
                    ' switched back on right after, even for non-IE rows that pass an empty
                    ' string.
                    _shortCutsWatcher.EnableRaisingEvents = False
                    If fold.folder_type = TypeOfBookmark.IE Then
                        ' For IE folders the string carries the folder's full path and the name in
                        ' proper case, so "my news" becomes "My News".
                        bookmark.Add(String.Format("javascript:Startup('+~1{0}|~2{1}')", _
                                                   fold.PathFull, _
                                                   StrConv(BookmarkName, VbStrConv.ProperCase)))
                    Else
                        bookmark.Add(String.Empty)
                    End If
                    _shortCutsWatcher.EnableRaisingEvents = True

                    ' The row is added to the table, written through the DAL, then marked
                    ' unchanged by AcceptChanges, so the DataSet update that follows does not
                    ' treat it as pending.
                    BookmarkDB.ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
                    SolroRa.PeekABoo.Data.DAL.BookMarkDB.UpdateBookmark(bookmark)
                    BookmarkDB.ds.peek_bookmarks.AcceptChanges()
                    BookmarkDB.UpdateDS(False)
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns the folder with this trimmed name under iParentID for the current computer and
        ''' browser type, creating it when none exists. The stored name is not trimmed, so "News "
        ''' is found by a search for "News" but is saved with its trailing space. iParentID goes
        ''' into the filter unquoted, so it must be a numeric id.
        ''' </summary>
        Private Function AddNewFolderIfNotExist(ByVal strFolder As String, _
                                                ByVal strURL As String, _
                                                ByVal iParentID As String, _
                                                ByVal iType As TypeOfBookmark) As peek_foldersRow

            Dim folders() As peek_foldersRow
            Dim fold As peek_foldersRow

            folders = CType(BookmarkDB.ds.peek_folders.Select(String.Format("computer_name = '{0}' AND folder_name = '{1}' AND parent_id = {2} AND folder_type = {3}", _
                            My.Computer.Name.ToLower, strFolder.Trim.Replace("'", "''"), iParentID, CInt(iType))), peek_foldersRow())

            If folders.Length = 0 Then
                fold = BookmarkDB.ds.peek_folders.Newpeek_foldersRow

                With fold
                    .folder_name = strFolder
                    .computer_name = My.Computer.Name.ToLower
                    .parent_id = iParentID
                    .folder_type = iType

                    ' Only Chrome folders get a position. It is 1 when the second argument starts
                    ' with "not put" in any case, and 2 otherwise; other browsers get 0.
                    If iType = TypeOfBookmark.Chrome Then
                        If strURL.ToLower.StartsWith("not put") Then
                            .position = 1
                        Else
                            .position = 2
                        End If
                    Else
                        .position = 0
                    End If

                    .notes = String.Empty
                    .browser_id = 0
                    .synced = True
                    .do_not_update_previews = False

                    .Add(String.Format("javascript:Startup('+~1{0}|~2{1}')", strURL, strFolder))

                End With

                ' _ignoreEvents is cleared before the row goes into the table, so form handlers
                ' that check it are not held back by an earlier import step.
                _ignoreEvents = False
                BookmarkDB.ds.peek_folders.Addpeek_foldersRow(fold)

                ' The folder is written through the DAL with the state passed as Unchanged. It is
                ' then accepted locally and the DataSet is refreshed with True, unlike the
                ' bookmark path, which passes False.
                SolroRa.PeekABoo.Data.DAL.BookMarkDB.UpdateFolder(fold, DataRowState.Unchanged)

                BookmarkDB.ds.peek_folders.AcceptChanges()
                BookmarkDB.UpdateDS(True)
                Return fold
            Else
                ' When several folders match, the first one Select returns is used.
                Return folders(0)
            End If

        End Function

        ''' <summary>
        ''' Asks for a bookmark file and adds what the database lacks: a file in the database style
        ''' (with the [Bookmarks] section that ReadFile_DBStyle reads) or a browser's bookmark file.
        ''' </summary>
        Private Sub ImportBookmarks()
            ' The dialog opens in the user's documents folder; cancelling leaves without an import
            ' or a view refresh.
            Using dialog As New OpenFileDialog With {.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)}
                If dialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' Reads the whole file once to choose the reader. Text with [BOOKMARKS] anywhere,
                ' in any case, goes to the database-style reader; anything else is treated as a
                ' browser export.
                Menu_Compare(dialog.FileName, Not IO.File.ReadAllText(dialog.FileName).ToUpper().Contains("[BOOKMARKS]"))
            End Using
            ' The folder view is rebuilt with the grouping saved in settings so imported items
            ' appear.
            RefreshFolderView(CType(SettingsAccessor.GetSettings().Option_Folder_View, Defaults.FolderGrouping), False)
        End Sub

        ''' <summary>
        ''' Asks for confirmation with a PortSelectionPanel attached. On Yes it runs the chosen
        ''' import behind the wait window, then shows the summary it returns. fIE True means a
        ''' browser export and False a database-style file.
        ''' </summary>
        Private Sub Menu_Compare(ByVal FileName As String, ByVal fIE As Boolean)
            '//FileName contains the Bookmark File Name in XML Extood Format.

            Dim v As New VDialog.VDialog
            Dim p As New PortSelectionPanel

            If fIE Then

                With v
                    .Owner = Me
                    .WindowTitle = LocalizedResources.GetText406()
                    .MainInstruction = LocalizedResources.GetText964()
                    .Buttons = New VDialogButton() {New VDialogButton(VDialog.VDialogResult.Yes), _
                                                    New VDialogButton(VDialog.VDialogResult.No)}
                    .MainIcon = VDialog.VDialogIcon.Warning
                    .DefaultButton = VDialogDefaultButton.Button1

                    .Content = LocalizedResources.GetText768()

                    .CustomControl = p

                    If .Show = VDialog.VDialogResult.Yes Then
                        ' Passing Nothing puts the wait window over this form, the same as the Me
                        ' passed in the other branch.
                        OpeningLongForm(Nothing)
                        Dim exportstring As String

                        ' The panel's selection decides whether page previews are loaded after the
                        ' import.
                        exportstring = CompareBookmarkFileToDB(FileName, p.GetPortSelection())

                        ClosingLongForm
                        KryptonMessageBox.Show(Me, exportstring, LocalizedResources.GetText402(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End With

            Else

                Try

                    With v
                        .Owner = Me
                        .WindowTitle = LocalizedResources.GetText498()
                        .MainInstruction = String.Format(LocalizedResources.GetText965(), System.Environment.NewLine)
                        .Buttons = New VDialogButton() {New VDialogButton(VDialog.VDialogResult.Yes), _
                                                        New VDialogButton(VDialog.VDialogResult.No)}
                        .MainIcon = VDialog.VDialogIcon.Warning
                        .DefaultButton = VDialogDefaultButton.Button1
                        .Content = LocalizedResources.GetText769()

                        ' The database-style prompt reuses the same panel with its alternative
                        ' captions.
                        p.SetUseAltLabels(True)
                        .CustomControl = p

                        If .Show = VDialog.VDialogResult.Yes Then
                            OpeningLongForm(Me)
                            Dim exportstring As String
                            exportstring = CompareBookmarkFileToDB_DBStyle(FileName, p.GetPortSelection())

                            ClosingLongForm
                            KryptonMessageBox.Show(Me, exportstring, LocalizedResources.GetText496(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    End With
                Catch ex As Exception
                End Try
            End If
            ' Runs after either branch and after a No answer. An exception in the database-style
            ' branch is caught and discarded without a message, and this refresh still runs.
            RefreshAfterChange()

        End Sub
        ''' <summary>
        ''' Previews or prints according to the preview flag, the visible panel and the key. With
        ''' the grid showing, the grid is printed. A key that starts with the prefix from
        ''' ResourceStrings.DecodeString is treated as a folder and printed as a list. Any other key
        ''' is treated as a single bookmark. An empty or null key does nothing.
        ''' </summary>
        Private Sub frmMain_ShowPreview(ByVal preview As Boolean, ByVal Landscape As Boolean, ByVal bookmarkKey As String)

            Dim pp As New CoolPrintPreview.CoolPrintPreviewDialog

            If Not String.IsNullOrEmpty(bookmarkKey) Then
                If preview Then
                    If _gridListPanel.Visible Then
                        If PreparePrintDocument(False) Then
                            With pp
                                ' The preview is sized 20 pixels smaller than this form in each
                                ' direction and placed at the form's top, 10 pixels in from its
                                ' left edge.
                                .ClientSize = New Size(Me.ClientSize.Width - 20, Me.ClientSize.Height - 20)
                                .Left = Me.Left + 10
                                .Top = Me.Top
                                .Document = _printDocument
                                .SetDesktopLocation(Me.Left + 10, Me.Top)
                                .ShowDialog(Me)
                            End With
                        End If
                    Else
                        ' Folder keys are told apart by their prefix. The preview gathers
                        ' bookmarks with GetAllBookmarks, while direct printing below uses only
                        ' the folder's own bookmark rows.
                        If bookmarkKey.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                            Dim Bookmarks() As peek_bookmarksRow

                            Bookmarks = GetAllBookmarks(bookmarkKey)
                            If Bookmarks IsNot Nothing Then
                                Dim listPrinter As New BookmarkListPrinter(Bookmarks, Landscape)
                                ' Select Case True runs the first checked view button's case; the
                                ' page numbers 1 to 4 follow A to Z, folder, web site and tags.
                                ' With none checked, SetCurrentPage is not called.
                                Select Case True
                                    Case _viewByAtoZButton.Checked
                                        listPrinter.SetCurrentPage(1)
                                    Case _viewByFolderButton.Checked
                                        listPrinter.SetCurrentPage(2)
                                    Case _viewByWebSiteButton.Checked
                                        listPrinter.SetCurrentPage(3)
                                    Case _viewByTagsButton.Checked
                                        listPrinter.SetCurrentPage(4)
                                End Select
                                pp.Document = listPrinter
                            End If
                        Else
                            Dim bookmark As peek_bookmarksRow

                            bookmark = BookmarkDB.GetBookmarkByKey(bookmarkKey)
                            If bookmark IsNot Nothing Then
                                Dim bookmarkPrinter As New SingleBookmarkPrinter(bookmark, Landscape)
                                ' Only the single bookmark preview takes the margins of the shared
                                ' _printDocument.
                                bookmarkPrinter.SetMargins(GetPrintMargins())
                                pp.Document = bookmarkPrinter
                            End If
                        End If

                        With pp
                            .ClientSize = New Size(Me.ClientSize.Width - 120, Me.ClientSize.Height - 120)
                            .Left = Me.Left + 10
                            .Top = Me.Top
                            .SetDesktopLocation(35, 35)
                            ' Nothing is shown when the key matched no folder or bookmark and no
                            ' document was set.
                            If .Document IsNot Nothing Then
                                .ShowDialog(Me)
                            End If
                        End With
                    End If

                ElseIf _favoriteViewDetailsButton.Checked Then
                    ' Printing from the details view shows the printer dialog first; cancelling it
                    ' or an empty grid prints nothing.
                    If PreparePrintDocument(True) Then
                        _printDocument.Print()
                    End If

                ElseIf bookmarkKey.StartsWith(ResourceStrings.DecodeString(118735197)) Then
                    Dim folder As peek_foldersRow

                    folder = BookmarkDB.GetFolderByKey(bookmarkKey)
                    If folder IsNot Nothing Then
                        Dim listPrinter As New BookmarkListPrinter(folder.Getpeek_bookmarksRows, Landscape)
                        Select Case True
                            Case _viewByAtoZButton.Checked
                                listPrinter.SetCurrentPage(1)
                            Case _viewByFolderButton.Checked
                                listPrinter.SetCurrentPage(2)
                            Case _viewByWebSiteButton.Checked
                                listPrinter.SetCurrentPage(3)
                            Case _viewByTagsButton.Checked
                                listPrinter.SetCurrentPage(4)
                        End Select
                        listPrinter.Print()

                    End If
                Else
                    Dim bookmark As peek_bookmarksRow

                    bookmark = BookmarkDB.GetBookmarkByKey(bookmarkKey)
                    If bookmark IsNot Nothing Then
                        Dim bookmarkPrinter As New SingleBookmarkPrinter(bookmark, Landscape)
                        bookmarkPrinter.Print()
                    End If
                End If

            End If

        End Sub
        ''' <summary>
        ''' Shows the driver's document properties for the default printer. It does this on a locked
        ''' copy of its settings and then puts the edited copy back into the PrinterSettings. Errors
        ''' are reported in a message box rather than thrown.
        ''' </summary>
        Private Sub frmMain_GetWindowsPrinterProperties()

            Dim prtDlg As System.Windows.Forms.PrintDialog
            Dim prtSettings As System.Drawing.Printing.PrinterSettings
            Dim saveHdevmode As IntPtr
            Dim devmode As IntPtr

            Try

                prtDlg = New System.Windows.Forms.PrintDialog()
                ' The settings belong to a PrintDialog created here, so the edits below stay on
                ' this local object.
                prtSettings = prtDlg.PrinterSettings

                ' Get printer settings for default printer
                saveHdevmode = prtSettings.GetHdevmode(prtSettings.DefaultPageSettings)

                ' Lock the memory to a pointer 
                devmode = GlobalLock(saveHdevmode)

                ' Display the document properties dialog for the default printer
                DocumentProperties(Me.Handle, System.IntPtr.Zero, prtSettings.PrinterName, devmode, devmode, 14)

                ' Set the resulting printer settings back into the printer dialog
                GlobalUnlock(saveHdevmode)
                ' Both the printer settings and their default page settings take the edited copy,
                ' so paper and orientation changes apply to either.
                prtSettings.SetHdevmode(saveHdevmode)
                prtSettings.DefaultPageSettings.SetHdevmode(saveHdevmode)

                ' Cleanup
                GlobalFree(saveHdevmode)
            Catch ex As Exception
                KryptonMessageBox.Show(Me, String.Format(LocalizedResources.GetText1042(), System.Environment.NewLine, ex.Message), LocalizedResources.GetText802(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub
        ''' <summary>
        ''' DrawDataGridView returns True while rows remain, and setting HasMorePages makes the
        ''' PrintDocument raise this event again for the next page. It needs _gridPrinter built by
        ''' PreparePrintDocument first.
        ''' </summary>
        Private Sub Printer_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)

            If _gridPrinter.DrawDataGridView(e.Graphics) Then e.HasMorePages = True

        End Sub

        ''' <summary>
        ''' Imports a bookmark file exported by a browser (the Netscape bookmark format) into the
        ''' Internet Explorer favourites: each folder becomes a directory and each link a .url file
        ''' in it. Links already there are skipped. With previews chosen, the pages are then read.
        ''' </summary>
        Private Function CompareBookmarkFileToDB(ByVal FileName As String, ByVal selection As PortSelectionPanel.PortSelection) As String
            ' The stack holds the directory for each open list, with the favorites folder at the
            ' bottom. pending holds the directory for a heading until its <DL> line arrives.
            Dim folders As New Stack(Of String)
            Dim pending As String = Nothing
            Dim added, skipped As Integer
            folders.Push(BookmarkDB.FavoritesFolder)
            ' The shortcut watcher stays off while .url files are written and is turned back on in
            ' Finally, even when reading fails. Exceptions still propagate to the caller.
            _shortCutsWatcher.EnableRaisingEvents = False
            Try
                For Each line As String In IO.File.ReadAllLines(FileName)
                    Dim folder As Match = Regex.Match(line, "<H3[^>]*>(.*?)</H3>", RegexOptions.IgnoreCase)
                    Dim link As Match = Regex.Match(line, "<A\s[^>]*HREF=""([^""]*)""[^>]*>(.*?)</A>", RegexOptions.IgnoreCase)
                    If folder.Success Then
                        ' A folder heading is only remembered here. Its directory is made when the
                        ' next line containing <DL> arrives, since the export writes the list
                        ' after its heading.
                        pending = IO.Path.Combine(folders.Peek(), SafeFileName(folder.Groups(1).Value))
                    ElseIf line.ToUpper().Contains("<DL>") AndAlso pending IsNot Nothing Then
                        IO.Directory.CreateDirectory(pending)
                        folders.Push(pending)
                        pending = Nothing
                    ElseIf line.ToUpper().Contains("</DL>") AndAlso folders.Count > 1 Then
                        folders.Pop()
                    ElseIf link.Success Then
                        ' Each link becomes a .url file named after its text; a link text of "a/b"
                        ' gives "a_b.url". Links whose file already exists are counted as skipped,
                        ' so a second import of the same file adds nothing.
                        Dim target As String = IO.Path.Combine(folders.Peek(), SafeFileName(link.Groups(2).Value) & ".url")
                        If IO.File.Exists(target) Then
                            skipped += 1
                        Else
                            ' The HREF is HTML-decoded, so &amp; in the export becomes & in the
                            ' shortcut's URL line.
                            IO.File.WriteAllText(target, String.Format("[InternetShortcut]{0}URL={1}{0}", Environment.NewLine, Web.HttpUtility.HtmlDecode(link.Groups(1).Value)))
                            added += 1
                        End If
                    End If
                Next
                ' The database is reloaded from the favorites folder so the new shortcuts become
                ' rows.
                BookmarkDB.LoadBookmarks(True)
            Finally
                _shortCutsWatcher.EnableRaisingEvents = True
            End Try
            If selection = PortSelectionPanel.PortSelection.PortPreviews OrElse selection = PortSelectionPanel.PortSelection.PortAll Then LoadThumbnails(False, Nothing)
            ' The summary uses the same message as the database-style reader: skipped count first,
            ' then added.
            Return String.Format(LocalizedResources.GetText094(), skipped, added)
        End Function

        ''' <summary>
        ''' HTML-decodes the name, turns each run between invalid file-name characters into a part
        ''' joined by "_", and trims the result; "a:b?" gives "a_b_". An empty name gives an empty
        ''' string.
        ''' </summary>
        Private Shared Function SafeFileName(ByVal name As String) As String
            Return String.Join("_", Web.HttpUtility.HtmlDecode(name).Split(IO.Path.GetInvalidFileNameChars())).Trim()
        End Function

        ''' <summary>
        ''' Imports a file written in the database style (see DBStyleFolder) and gives its summary.
        ''' </summary>
        Private Function CompareBookmarkFileToDB_DBStyle(ByVal FileName As String, ByVal selection As PortSelectionPanel.PortSelection) As String
            Dim output As String = String.Empty
            ' Previews are loaded only when the read succeeded and the user chose previews or all;
            ' on failure output holds the exception message.
            If ReadFile_DBStyle(FileName, output) AndAlso (selection = PortSelectionPanel.PortSelection.PortPreviews OrElse selection = PortSelectionPanel.PortSelection.PortAll) Then
                LoadThumbnails(False, Nothing)
            End If
            Return output
        End Function

        ''' <summary>
        ''' Readies the bookmark list for printing; with askPrinter the print dialog comes first,
        ''' and cancelling it gives False. An empty list gives False too.
        ''' </summary>
        Private Function PreparePrintDocument(ByVal askPrinter As Boolean) As Boolean
            ' An empty grid gives nothing to print, so False is returned before any dialog.
            If _linksDataGridView.Rows.Count = 0 Then Return False
            If askPrinter Then
                _printDialog.Document = _printDocument
                If _printDialog.ShowDialog(Me) <> DialogResult.OK Then Return False
            End If
            ' The page title is the selected tree node's text, or the form's caption when no node
            ' is selected.
            Dim title As String = If(_bookmarksTreeView.SelectedNode Is Nothing, Me.Text, _bookmarksTreeView.SelectedNode.Text)
            ' A new DataGridViewPrinter is built on every call over the shared _printDocument,
            ' with the bold menu font for the title. Printer_PrintPage draws with it.
            _gridPrinter = New DataGridViewPrinter(_linksDataGridView, _printDocument, True, True, title, New Font(SystemFonts.MenuFont, FontStyle.Bold), TextColor, True)
            Return True
        End Function

        Private Function GetPrintMargins() As Printing.Margins
            ' Returns the shared document's own Margins object, so a printer given it works with
            ' the same margins the grid print uses.
            Return _printDocument.DefaultPageSettings.Margins
        End Function

        ''' <summary>
        ''' Shows the wait window over owner, or over this form, while a long task runs.
        ''' </summary>
        Friend Sub OpeningLongForm(ByVal owner As Form)
            ' The flag stops a second wait window while one is shown; a nested call returns at
            ' once.
            If _isWaitVisible Then Exit Sub
            _isWaitVisible = True
            _waitDialog = New Dialogs.frmWait
            _waitDialog.Show(If(owner, CType(Me, Form)))
            ' DoEvents lets the new window paint before the caller starts its long task on this
            ' thread.
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Fades the wait window out, if it is shown.
        ''' </summary>
        Friend Sub ClosingLongForm()
            If Not _isWaitVisible Then Exit Sub
            ' The flag is cleared before the fade starts, so OpeningLongForm can open a new window
            ' while the old one is still fading out.
            _isWaitVisible = False
            _waitDialog.StartFadeOut()
        End Sub

    End Class

End Namespace
