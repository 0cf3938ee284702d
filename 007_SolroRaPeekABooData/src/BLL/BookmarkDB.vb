Imports System.IO
Imports Devart.Data.SQLite
Imports SolroRa.PeekABoo.Data.Bookmarks

Namespace BLL
    ''' <summary>
    ''' The bookmark store the program works on: the database loaded into ds, kept in step with the
    ''' Internet Explorer favourites (.url files under the Favorites folder), Firefox's places.sqlite
    ''' and Chrome's Bookmarks file. Each browser has a root folder (empty name, parent 0, the
    ''' browser's folder_type); browser_id holds the item's id in Firefox or Chrome.
    ''' </summary>
    Public Class BookmarkDB
        Inherits DAL.BookMarkDB

        Private Shared m_ds As Bookmarks
        Private Shared ReadOnly Epoch1601 As New DateTime(1601, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        Private Shared ReadOnly Epoch1970 As New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)

        Public Shared Property FirefoxRunning As Boolean
        Public Shared Property ChromeRunning As Boolean

        ''' <summary>
        ''' The data location (the program's saved one) that a bookmark or folder row builds its
        ''' page files under; a row takes it when it is made.
        ''' </summary>
        Public Shared Property BaseFileDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

        ''' <summary>
        ''' The program's bookmarks; read from the database on first use when LoadBookmarks has not run.
        ''' </summary>
        Public Shared ReadOnly Property ds As Bookmarks
            Get
                If m_ds Is Nothing Then m_ds = BookmarksLoad()
                Return m_ds
            End Get
        End Property

        ''' <summary>
        ''' Internet Explorer's favourites folder. Mono gives none: there it is the folder Favorites in
        ''' the user's home.
        ''' </summary>
        Public Shared ReadOnly Property FavoritesFolder As String
            Get
                Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
                If folder.Length > 0 Then Return folder
                Return Path.Combine(If(Environment.GetEnvironmentVariable("HOME"), Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)), "Favorites")
            End Get
        End Property

        Public Shared ReadOnly Property FirefoxInstalled As Boolean
            Get
                Return File.Exists(String.Format("{0}\Mozilla\Firefox\profiles.ini", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)))
            End Get
        End Property

        Public Shared ReadOnly Property ChromeInstalled As Boolean
            Get
                Return File.Exists(String.Format("{0}\Google\Chrome\User Data\Default\bookmarks", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)))
            End Get
        End Property

        Public Shared ReadOnly Property RootID_IE As String
            Get
                Return RootFolder(TypeOfBookmark.IE).Key
            End Get
        End Property

        Public Shared ReadOnly Property RootID_Firefox As String
            Get
                Return RootFolder(TypeOfBookmark.FireFox).Key
            End Get
        End Property

        Public Shared ReadOnly Property RootID_Chrome As String
            Get
                Return RootFolder(TypeOfBookmark.Chrome).Key
            End Get
        End Property

        Public Shared Shadows Sub PeekABooDBClose()
            DAL.BookMarkDB.PeekABooDBClose()
            m_ds = Nothing
        End Sub

        ''' <summary>
        ''' Reads the database into ds. With InitLoad the favourites, Firefox's and Chrome's bookmarks
        ''' are then synced in: what the browsers hold is added or refreshed, and what they no longer
        ''' hold (left with synced = 0 by the load) is removed.
        ''' </summary>
        Public Shared Sub LoadBookmarks(ByVal InitLoad As Boolean)
            m_ds = BookmarksLoad(InitLoad)
            If Not InitLoad Then Return
            Dim synced As New List(Of Long) From {TypeOfBookmark.IE}
            SyncIEFolder(FavoritesFolder, RootFolder(TypeOfBookmark.IE))
            If FirefoxInstalled AndAlso SyncFirefox() Then synced.Add(TypeOfBookmark.FireFox)
            If ChromeInstalled AndAlso SyncChrome() Then synced.Add(TypeOfBookmark.Chrome)
            Dim computer As String = My.Computer.Name.ToLower
            For Each b As peek_bookmarksRow In ds.peek_bookmarks.Select("synced = False AND computer_name = '" & computer.Replace("'", "''") & "'")
                If synced.Contains(b.bookmark_type) Then b.Delete(False)
            Next
            For Each f As peek_foldersRow In ds.peek_folders.Select("synced = False AND parent_id <> 0 AND computer_name = '" & computer.Replace("'", "''") & "'")
                If f.RowState <> DataRowState.Deleted AndAlso synced.Contains(f.folder_type) Then f.Delete(False)
            Next
            UpdateDS()
        End Sub

        ''' <summary>
        ''' Saves every pending change of ds. New folders, bookmarks and tags are written one by one, so
        ''' that they and the rows under them take the ids the database gives; with Reload, ds is then read
        ''' again from the database.
        ''' </summary>
        Public Shared Sub UpdateDS(Optional ByVal Reload As Boolean = False)
            For Each f As peek_foldersRow In ds.peek_folders.Select("", "", DataViewRowState.Added)
                Dim oldId As Long = f.folder_id
                UpdateFolder(f, DataRowState.Added)
                For Each child As peek_foldersRow In ds.peek_folders.Select("parent_id = " & oldId)
                    child.parent_id = f.folder_id
                Next
                For Each b As peek_bookmarksRow In ds.peek_bookmarks.Select("folder_id = " & oldId)
                    b.folder_id = f.folder_id
                Next
                f.AcceptChanges()
            Next
            For Each b As peek_bookmarksRow In ds.peek_bookmarks.Select("", "", DataViewRowState.Added)
                Dim oldId As Long = b.bookmark_id
                UpdateBookmark(b)
                For Each t As peek_tagsRow In ds.peek_tags.Select("bookmark_id = " & oldId)
                    t.bookmark_id = b.bookmark_id
                Next
                For Each h As peek_update_historyRow In ds.peek_update_history.Select("bookmark_id = " & oldId)
                    h.bookmark_id = b.bookmark_id
                Next
                b.AcceptChanges()
            Next
            For Each t As peek_tagsRow In ds.peek_tags.Select("", "", DataViewRowState.Added)
                UpdateTags(t)
                t.AcceptChanges()
            Next
            Update(ds)
            ds.AcceptChanges()
            If Reload Then m_ds = BookmarksLoad()
        End Sub

#Region " Look-ups "

        Private Shared Function KeyId(ByVal Key As String) As Long
            Dim id As Long = -1
            If Key IsNot Nothing Then Long.TryParse(Key.Substring(Key.LastIndexOf(":") + 1), id)
            Return id
        End Function

        Public Shared Function GetBookmarkByKey(ByVal Key As String) As peek_bookmarksRow
            Dim row As peek_bookmarksRow = ds.peek_bookmarks.FindBybookmark_id(KeyId(Key))
            If row Is Nothing OrElse row.RowState = DataRowState.Deleted OrElse row.Key <> Key.ToLower Then Return Nothing
            Return row
        End Function

        Public Shared Function GetFolderByKey(ByVal Key As String) As peek_foldersRow
            Dim row As peek_foldersRow = ds.peek_folders.FindByfolder_id(KeyId(Key))
            If row Is Nothing OrElse row.RowState = DataRowState.Deleted OrElse row.Key <> Key.ToLower Then Return Nothing
            Return row
        End Function

        ''' <summary>
        ''' The folders directly in the folder with this key.
        ''' </summary>
        Public Shared Function GetFoldersByKey(ByVal Key As String) As peek_foldersRow()
            Return (From f In ds.peek_folders Where f.RowState <> DataRowState.Deleted AndAlso f.KeyParent = Key.ToLower Order By f.position, f.folder_name).ToArray
        End Function

        ''' <summary>
        ''' The bookmarks in the folder with this key.
        ''' </summary>
        Public Shared Function GetBookmarksByKey(ByVal Key As String) As peek_bookmarksRow()
            Return (From b In ds.peek_bookmarks Where b.RowState <> DataRowState.Deleted AndAlso b.KeyFolder = Key.ToLower Order By b.bookmark_name).ToArray
        End Function

        Private Shared Function SamePath(ByVal a As String, ByVal b As String) As Boolean
            Return String.Equals(a.Replace("/", "\").TrimEnd("\"c), b.Replace("/", "\").TrimEnd("\"c), StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' The favourites folder whose directory is FolderName (a full path).
        ''' </summary>
        Public Shared Function GetFolderByFolderName(ByVal FolderName As String) As peek_foldersRow
            Return (From f In ds.peek_folders Where f.RowState <> DataRowState.Deleted AndAlso f.folder_type = TypeOfBookmark.IE AndAlso f.parent_id <> 0 AndAlso SamePath(f.PathFull, FolderName)).FirstOrDefault
        End Function

        ''' <summary>
        ''' The favourite whose .url file is FileName (a full path).
        ''' </summary>
        Public Shared Function GetBookmarkByFileName(ByVal FileName As String) As peek_bookmarksRow
            Return (From b In ds.peek_bookmarks Where b.RowState <> DataRowState.Deleted AndAlso b.bookmark_type = TypeOfBookmark.IE AndAlso SamePath(b.UrlPathFileName, FileName)).FirstOrDefault
        End Function

        ''' <summary>
        ''' The bookmark in folder ParentID of that computer whose file is FileName, or whose name is
        ''' FileName less the Extension.
        ''' </summary>
        Public Shared Function GetBookmark(ByVal Extension As String, ByVal FileName As String, ByVal ParentID As Integer, ByVal ComputerName As String) As peek_bookmarksRow
            Dim name As String = If(FileName.EndsWith(Extension, StringComparison.OrdinalIgnoreCase), FileName.Substring(0, FileName.Length - Extension.Length), FileName)
            Return CType(ds.peek_bookmarks.Select(String.Format("folder_id = {0} AND computer_name = '{1}' AND (file_name = '{2}' OR bookmark_name = '{3}')", ParentID, ComputerName.ToLower.Replace("'", "''"), FileName.Replace("'", "''"), name.Replace("'", "''"))), peek_bookmarksRow()).FirstOrDefault
        End Function

        ''' <summary>
        ''' The id of the favourites folder that holds FilePath (a path below the Favorites folder, such
        ''' as "\news\site.url"); -1 when a folder on the way is unknown.
        ''' </summary>
        Public Shared Function FindDirectoryParentID(ByVal FilePath As String) As Integer
            Dim folder As peek_foldersRow = RootFolder(TypeOfBookmark.IE)
            Dim parts() As String = FilePath.Replace("/", "\").Trim("\"c).Split("\"c)
            For i As Integer = 0 To parts.Length - 2
                folder = GetFoldersByKey(folder.Key).FirstOrDefault(Function(f) String.Equals(f.folder_name, parts(i), StringComparison.OrdinalIgnoreCase))
                If folder Is Nothing Then Return -1
            Next
            Return CInt(folder.folder_id)
        End Function

        ''' <summary>
        ''' Counts the bookmarks where Field equals Value (Field may carry a filter of its own before it).
        ''' </summary>
        Public Shared Function Count(ByVal Field As String, ByVal Value As Object) As Long
            Return ds.peek_bookmarks.Select(String.Format("{0} = {1}", Field, Value)).Length
        End Function

        ''' <summary>
        ''' Counts the bookmarks matching Filter whose url another of them has too.
        ''' </summary>
        Public Shared Function CountDuplicates(ByVal Filter As String) As Long
            Return (From b In CType(ds.peek_bookmarks.Select(Filter), peek_bookmarksRow()) Where Not b.IsurlNull Group By u = b.url.ToLower Into g = Group Where g.Count > 1 Select g.Count).Sum
        End Function

#End Region

#Region " Adding "

        ''' <summary>
        ''' The browser's root folder on this computer, made when it is missing.
        ''' </summary>
        Private Shared Function RootFolder(ByVal FolderType As TypeOfBookmark) As peek_foldersRow
            Dim root As peek_foldersRow = CType(ds.peek_folders.Select(String.Format("parent_id = 0 AND folder_type = {0} AND computer_name = '{1}'", CInt(FolderType), My.Computer.Name.ToLower.Replace("'", "''"))), peek_foldersRow()).FirstOrDefault
            If root Is Nothing Then root = AddFolder(String.Empty, My.Computer.Name, FolderType, 0, 0, 0)
            Return root
        End Function

        ''' <summary>
        ''' Adds a folder to ds and the database at once and returns it with its new id.
        ''' </summary>
        Private Shared Function AddFolder(ByVal FolderName As String, ByVal ComputerName As String, ByVal FolderType As Integer, ByVal ParentID As Long, ByVal BrowserID As Long, ByVal Position As Long) As peek_foldersRow
            Dim folder As peek_foldersRow = ds.peek_folders.Newpeek_foldersRow
            With folder
                .folder_name = FolderName
                .computer_name = ComputerName.ToLower
                .folder_type = FolderType
                .parent_id = ParentID
                .browser_id = BrowserID
                .position = Position
                .notes = String.Empty
                .synced = True
                .do_not_update_previews = False
            End With
            ds.peek_folders.Addpeek_foldersRow(folder)
            UpdateFolder(folder, DataRowState.Added)
            folder.AcceptChanges()
            Return folder
        End Function

        ''' <summary>
        ''' The folder of that name, type and parent, made when there is none; returns its id. A full
        ''' path as FolderName with ParentID 0 names a directory below the Favorites folder.
        ''' </summary>
        Public Shared Function CreateNewFolder(ByVal FolderName As String, ByVal ComputerName As String, ByVal FolderType As Integer, ByVal ParentID As Integer) As Integer
            If ParentID = 0 AndAlso FolderName.IndexOfAny(New Char() {"\"c, "/"c}) >= 0 Then
                Dim folderPath As String = FolderName.Replace("/", "\").TrimEnd("\"c)
                ParentID = FindDirectoryParentID(folderPath.Substring(FavoritesFolder.Length))
                FolderName = folderPath.Substring(folderPath.LastIndexOf("\") + 1)
            End If
            If ParentID <= 0 Then ParentID = CInt(RootFolder(CType(FolderType, TypeOfBookmark)).folder_id)
            Dim folder As peek_foldersRow = CType(ds.peek_folders.Select(String.Format("parent_id = {0} AND folder_type = {1} AND folder_name = '{2}'", ParentID, FolderType, FolderName.Replace("'", "''"))), peek_foldersRow()).FirstOrDefault
            If folder Is Nothing Then
                folder = AddFolder(FolderName, ComputerName, FolderType, ParentID, 0, 0)
                folder.Add(folder.PathFull)
            End If
            Return CInt(folder.folder_id)
        End Function

        ''' <summary>
        ''' A new bookmark with the defaults of a fresh page, added to ds and the database at once.
        ''' </summary>
        Private Shared Function AddBookmark(ByVal Name As String, ByVal Url As String, ByVal Folder As peek_foldersRow, ByVal BrowserID As Long, ByVal FileName As String, ByVal Created As Date) As peek_bookmarksRow
            Dim never As New Date(2010, 1, 1)
            Dim bookmark As peek_bookmarksRow = ds.peek_bookmarks.Newpeek_bookmarksRow
            With bookmark
                .bookmark_name = Name
                .bookmark_type = Folder.folder_type
                .browser_id = BrowserID
                .computer_name = Folder.computer_name
                .count_visited = 0
                .country_id = 0
                .date_created = Created
                .date_last_access = Created
                .date_last_write = Created
                .date_last_notification = never
                .date_last_updated = never
                .date_last_visited = never
                .do_not_notify = False
                .do_not_sync = False
                .do_not_update = False
                .file_name = FileName
                .folder_id = Folder.folder_id
                .html_changed_percent = 0
                .is_updated = False
                .mhtlm_capture_started = False
                .notes = String.Empty
                .notify_changed_percent = 0
                .notify_user_text_changed = False
                .page_is_dead = False
                .page_req_security = False
                .page_soft_error = False
                .schedule = String.Empty
                .security_domain = String.Empty
                .security_password = String.Empty
                .security_user_name = String.Empty
                .star_rating = 3
                .syncd_with_account = False
                .synced = True
                .title = Name
                .type_filter = String.Empty
                .type_id = 0
                .type_name = String.Empty
                .type_rank = 0
                .url = Url
                .use_ie_web_archive = False
                .web_site = String.Empty
                .web_site_location = String.Empty
                Try
                    .web_site = New Uri(Url).Host
                Catch ex As Exception
                End Try
            End With
            ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
            UpdateBookmark(bookmark)
            bookmark.AcceptChanges()
            Return bookmark
        End Function

        ''' <summary>
        ''' Adds the favourite that the .url file FileName holds, in the folder of its directory.
        ''' </summary>
        Public Shared Function BookmarkAddIE(ByVal FileName As String) As peek_bookmarksRow
            Dim favorite As New Favorite(FileName)
            Dim folder As peek_foldersRow = GetFolderByFolderName(Path.GetDirectoryName(FileName))
            If folder Is Nothing Then folder = RootFolder(TypeOfBookmark.IE)
            Return AddBookmark(favorite.Name, favorite.URL, folder, 0, Path.GetFileName(FileName), favorite.TimeCreation)
        End Function

#End Region

#Region " Syncing "

        ''' <summary>
        ''' The item of that browser and id under Parent, made when missing; marked synced.
        ''' </summary>
        Private Shared Function SyncFolder(ByVal Name As String, ByVal Parent As peek_foldersRow, ByVal BrowserID As Long, ByVal Position As Long) As peek_foldersRow
            Dim filter As String = String.Format("folder_type = {0} AND computer_name = '{1}' AND parent_id = {2} AND ", Parent.folder_type, Parent.computer_name.Replace("'", "''"), Parent.folder_id)
            filter &= If(Parent.folder_type = TypeOfBookmark.IE, String.Format("folder_name = '{0}'", Name.Replace("'", "''")), "browser_id = " & BrowserID)
            Dim folder As peek_foldersRow = CType(ds.peek_folders.Select(filter), peek_foldersRow()).FirstOrDefault
            If folder Is Nothing Then Return AddFolder(Name, Parent.computer_name, CInt(Parent.folder_type), Parent.folder_id, BrowserID, Position)
            If folder.folder_name <> Name Then folder.folder_name = Name
            folder.synced = True
            Return folder
        End Function

        Private Shared Sub SyncBookmark(ByVal Name As String, ByVal Url As String, ByVal Folder As peek_foldersRow, ByVal BrowserID As Long, ByVal FileName As String, ByVal Created As Date)
            Dim filter As String = String.Format("bookmark_type = {0} AND computer_name = '{1}' AND ", Folder.folder_type, Folder.computer_name.Replace("'", "''"))
            filter &= If(Folder.folder_type = TypeOfBookmark.IE, String.Format("folder_id = {0} AND file_name = '{1}'", Folder.folder_id, FileName.Replace("'", "''")), "browser_id = " & BrowserID)
            Dim bookmark As peek_bookmarksRow = CType(ds.peek_bookmarks.Select(filter), peek_bookmarksRow()).FirstOrDefault
            If bookmark Is Nothing Then
                AddBookmark(Name, Url, Folder, BrowserID, FileName, Created)
                Return
            End If
            If bookmark.bookmark_name <> Name Then bookmark.bookmark_name = Name
            If bookmark.IsurlNull OrElse bookmark.url <> Url Then bookmark.url = Url
            If bookmark.folder_id <> Folder.folder_id Then bookmark.folder_id = Folder.folder_id
            bookmark.synced = True
        End Sub

        Private Shared Sub SyncIEFolder(ByVal Directory As String, ByVal Folder As peek_foldersRow)
            Folder.synced = True
            If Not IO.Directory.Exists(Directory) Then Return
            For Each file As String In IO.Directory.GetFiles(Directory, "*.url")
                Dim favorite As New Favorite(file)
                SyncBookmark(favorite.Name, favorite.URL, Folder, 0, Path.GetFileName(file), favorite.TimeCreation)
            Next
            For Each subDirectory As String In IO.Directory.GetDirectories(Directory)
                SyncIEFolder(subDirectory, SyncFolder(Path.GetFileName(subDirectory), Folder, 0, 0))
            Next
        End Sub

        ''' <summary>
        ''' Mirrors Firefox's bookmark tree (less the tags folder) under the Firefox root. False when
        ''' places.sqlite cannot be read.
        ''' </summary>
        Private Shared Function SyncFirefox() As Boolean
            Dim places As Places = FireFoxLoadDS()
            If places Is Nothing Then Return False
            Dim items = places.moz_bookmarks.ToLookup(Function(b) If(b.IsparentNull, 0, b.parent))
            Dim top As Places.moz_bookmarksRow = items(0).FirstOrDefault
            If top Is Nothing Then Return True
            Dim root As peek_foldersRow = RootFolder(TypeOfBookmark.FireFox)
            If root.browser_id <> top.id Then root.browser_id = top.id
            Dim tags As Long = (From r In places.moz_bookmarks_roots Where r.root_name = "tags" Select r.folder_id).FirstOrDefault
            Dim walk As Action(Of Long, peek_foldersRow) = Nothing
            walk = Sub(parent As Long, folder As peek_foldersRow)
                       For Each item As Places.moz_bookmarksRow In items(parent)
                           Dim title As String = If(item.IstitleNull, String.Empty, item.title)
                           If item.type = 2 AndAlso item.id <> tags AndAlso Not (item.Table.Columns.Contains("guid") AndAlso "tags________".Equals(item("guid"))) Then
                               walk(item.id, SyncFolder(title, folder, item.id, If(item.IspositionNull, 0, item.position)))
                           ElseIf item.type = 1 AndAlso item.moz_placesRow IsNot Nothing Then
                               SyncBookmark(title, item.moz_placesRow.url, folder, item.id, title & ".url", Epoch1970.AddTicks(If(item.IsdateAddedNull, 0, item.dateAdded) * 10).ToLocalTime)
                           End If
                       Next
                   End Sub
            walk(top.id, root)
            Return True
        End Function

        ''' <summary>
        ''' Mirrors Chrome's bookmarks bar, other and synced bookmarks under the Chrome root. False when
        ''' the Bookmarks file cannot be read.
        ''' </summary>
        Private Shared Function SyncChrome() As Boolean
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing OrElse bookmarks.roots Is Nothing Then Return False
            Dim walk As Action(Of ChromeNode, peek_foldersRow) = Nothing
            walk = Sub(node As ChromeNode, parent As peek_foldersRow)
                       If node Is Nothing Then Return
                       Dim position As Integer = 0
                       For Each child As ChromeNode In If(node.children, New List(Of ChromeNode))
                           position += 1
                           If child.type = "folder" Then
                               walk(child, SyncFolder(child.name, parent, CLng(child.id), position))
                           Else
                               SyncBookmark(child.name, child.url, parent, CLng(child.id), child.name & ".url", ChromeDate(child.date_added))
                           End If
                       Next
                   End Sub
            Dim root As peek_foldersRow = RootFolder(TypeOfBookmark.Chrome)
            Dim rootPosition As Integer = 0
            For Each top As ChromeNode In New ChromeNode() {bookmarks.roots.bookmark_bar, bookmarks.roots.other, bookmarks.roots.synced}
                rootPosition += 1
                If top IsNot Nothing Then walk(top, SyncFolder(top.name, root, CLng(top.id), rootPosition))
            Next
            Return True
        End Function

        Private Shared Function ChromeDate(ByVal Value As String) As Date
            Dim microseconds As Long
            Long.TryParse(Value, microseconds)
            Return Epoch1601.AddTicks(microseconds * 10).ToLocalTime
        End Function

#End Region

#Region " Firefox "

        ''' <summary>
        ''' Firefox's places database (moz_places and moz_bookmarks, and moz_bookmarks_roots where the
        ''' file still has it); Nothing when Firefox's profile or file cannot be opened.
        ''' </summary>
        Public Shared Function FireFoxLoadDS() As Places
            Dim conn As SQLiteConnection = DBOpenFireFox()
            If conn Is Nothing Then Return Nothing
            Dim places As New Places
            places.EnforceConstraints = False
            Try
                For Each table As DataTable In New DataTable() {places.moz_places, places.moz_bookmarks, places.moz_bookmarks_roots}
                    Dim cmd As SQLiteCommand = conn.CreateCommand
                    cmd.CommandText = "SELECT * FROM " & table.TableName
                    Try
                        table.Load(cmd.ExecuteReader)
                    Catch ex As Exception When table Is places.moz_bookmarks_roots
                    End Try
                Next
            Catch ex As Exception
                Return Nothing
            Finally
                conn.Close()
            End Try
            Return places
        End Function

        ''' <summary>
        ''' Runs one statement on places.sqlite with the values as parameters @p0, @p1, ...; returns
        ''' the new row's id for an INSERT, otherwise the rows changed, and -1 without Firefox.
        ''' </summary>
        Private Shared Function FirefoxExecute(ByVal Sql As String, ByVal ParamArray Values() As Object) As Long
            Dim conn As SQLiteConnection = DBOpenFireFox()
            If conn Is Nothing Then Return -1
            Try
                Dim cmd As SQLiteCommand = conn.CreateCommand
                cmd.CommandText = Sql
                For i As Integer = 0 To Values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(Values(i), DBNull.Value))
                Next
                Dim changed As Integer = cmd.ExecuteNonQuery
                If Not Sql.StartsWith("INSERT") Then Return changed
                cmd = conn.CreateCommand
                cmd.CommandText = "SELECT last_insert_rowid()"
                Return CLng(cmd.ExecuteScalar)
            Finally
                conn.Close()
            End Try
        End Function

        Private Shared Function FirefoxNow() As Long
            Return (DateTime.UtcNow - Epoch1970).Ticks \ 10
        End Function

        Private Shared Function FirefoxParent(ByVal Folder As peek_foldersRow) As Long
            If Folder Is Nothing OrElse Folder.Isbrowser_idNull Then Return 0
            Return Folder.browser_id
        End Function

        ''' <summary>
        ''' Moves a Firefox bookmark or folder to the end of folder ParentID.
        ''' </summary>
        Public Shared Sub FirefoxItemMove(ByVal ItemID As Long, ByVal ParentID As Long)
            FirefoxExecute("UPDATE moz_bookmarks SET parent = @p1, position = (SELECT IFNULL(MAX(position) + 1, 0) FROM moz_bookmarks WHERE parent = @p1), lastModified = @p2 WHERE id = @p0", ItemID, ParentID, FirefoxNow)
        End Sub

        Public Shared Sub FirefoxFolderAdd(ByVal Folder As peek_foldersRow)
            Dim parent As peek_foldersRow = GetFolderByKey(Folder.KeyParent)
            Dim id As Long = FirefoxExecute("INSERT INTO moz_bookmarks (type, parent, position, title, dateAdded, lastModified) VALUES (2, @p0, (SELECT IFNULL(MAX(position) + 1, 0) FROM moz_bookmarks WHERE parent = @p0), @p1, @p2, @p2)", FirefoxParent(parent), Folder.folder_name, FirefoxNow)
            If id > 0 Then Folder.browser_id = id
        End Sub

        Public Shared Sub FirefoxFolderUpdate(ByVal Folder As peek_foldersRow)
            FirefoxExecute("UPDATE moz_bookmarks SET title = @p1, lastModified = @p2 WHERE id = @p0", Folder.browser_id, Folder.folder_name, FirefoxNow)
        End Sub

        ''' <summary>
        ''' Deletes the Firefox folder with everything in it.
        ''' </summary>
        Public Shared Sub FirefoxFolderDelete(ByVal Folder As peek_foldersRow)
            FirefoxExecute("WITH RECURSIVE tree(id) AS (SELECT @p0 UNION ALL SELECT b.id FROM moz_bookmarks b JOIN tree ON b.parent = tree.id) DELETE FROM moz_bookmarks WHERE id IN tree", Folder.browser_id)
        End Sub

        ''' <summary>
        ''' The moz_places id of Url, made when Firefox does not know the page yet.
        ''' </summary>
        Private Shared Function FirefoxPlace(ByVal Bookmark As peek_bookmarksRow) As Long
            Dim places As Places = FireFoxLoadDS()
            If places Is Nothing Then Return -1
            Dim place As Places.moz_placesRow = places.moz_places.FirstOrDefault(Function(p) Not p.IsurlNull AndAlso p.url = Bookmark.url)
            If place IsNot Nothing Then Return place.id
            Return FirefoxExecute("INSERT INTO moz_places (url, title, rev_host) VALUES (@p0, @p1, @p2)", Bookmark.url, Bookmark.bookmark_name, StrReverse(Bookmark.web_site) & ".")
        End Function

        Public Shared Sub FirefoxBookmarkAdd(ByVal Bookmark As peek_bookmarksRow)
            Dim place As Long = FirefoxPlace(Bookmark)
            If place < 0 Then Return
            Dim id As Long = FirefoxExecute("INSERT INTO moz_bookmarks (type, fk, parent, position, title, dateAdded, lastModified) VALUES (1, @p0, @p1, (SELECT IFNULL(MAX(position) + 1, 0) FROM moz_bookmarks WHERE parent = @p1), @p2, @p3, @p3)", place, FirefoxParent(Bookmark.peek_foldersRow), Bookmark.bookmark_name, FirefoxNow)
            If id > 0 Then Bookmark.browser_id = id
        End Sub

        Public Shared Sub FirefoxBookmarkUpdate(ByVal Bookmark As peek_bookmarksRow)
            Dim place As Long = FirefoxPlace(Bookmark)
            If place < 0 Then Return
            FirefoxExecute("UPDATE moz_bookmarks SET title = @p1, fk = @p2, lastModified = @p3 WHERE id = @p0", Bookmark.browser_id, Bookmark.bookmark_name, place, FirefoxNow)
        End Sub

        Public Shared Sub FirefoxBookmarkDelete(ByVal Bookmark As peek_bookmarksRow)
            FirefoxExecute("DELETE FROM moz_bookmarks WHERE id = @p0", Bookmark.browser_id)
        End Sub

#End Region

#Region " Chrome "

        ''' <summary>
        ''' The urls of Chrome's History database; Nothing without Chrome.
        ''' </summary>
        Public Shared Function ChromeLoadHistory() As history
            If Not ChromeInstalled Then Return Nothing
            Dim conn As SQLiteConnection = DBOpenChromeHistory()
            If conn Is Nothing Then Return Nothing
            Dim result As New history
            Try
                Dim da As New historyTableAdapters.urlsTableAdapter
                da.Connection = conn
                da.Fill(result.urls)
            Finally
                conn.Close()
            End Try
            Return result
        End Function

        Private Shared Iterator Function ChromeNodes(ByVal Node As ChromeNode) As IEnumerable(Of ChromeNode)
            If Node Is Nothing Then Return
            Yield Node
            For Each child As ChromeNode In If(Node.children, New List(Of ChromeNode))
                For Each n As ChromeNode In ChromeNodes(child)
                    Yield n
                Next
            Next
        End Function

        Private Shared Function ChromeAll(ByVal Bookmarks As ChromeBookmarks) As IEnumerable(Of ChromeNode)
            Return ChromeNodes(Bookmarks.roots.bookmark_bar).Concat(ChromeNodes(Bookmarks.roots.other)).Concat(ChromeNodes(Bookmarks.roots.synced))
        End Function

        ''' <summary>
        ''' The Chrome folder that a folder row stands for; other bookmarks for the Chrome root.
        ''' </summary>
        Private Shared Function ChromeFolder(ByVal Bookmarks As ChromeBookmarks, ByVal Folder As peek_foldersRow) As ChromeNode
            Dim id As String = If(Folder Is Nothing OrElse Folder.Isbrowser_idNull, "", CStr(Folder.browser_id))
            Return If(ChromeAll(Bookmarks).FirstOrDefault(Function(n) n.id = id AndAlso n.type = "folder"), Bookmarks.roots.other)
        End Function

        ''' <summary>
        ''' Takes the node with that id out of its folder and returns it.
        ''' </summary>
        Private Shared Function ChromeRemove(ByVal Bookmarks As ChromeBookmarks, ByVal ID As Long) As ChromeNode
            For Each folder As ChromeNode In ChromeAll(Bookmarks).Where(Function(n) n.children IsNot Nothing).ToList
                Dim node As ChromeNode = folder.children.FirstOrDefault(Function(n) n.id = CStr(ID))
                If node IsNot Nothing Then
                    folder.children.Remove(node)
                    Return node
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Adds a node to the folder and gives it the next free id.
        ''' </summary>
        Private Shared Function ChromeAdd(ByVal Bookmarks As ChromeBookmarks, ByVal Folder As peek_foldersRow, ByVal Node As ChromeNode) As Long
            Dim id As Long = ChromeAll(Bookmarks).Max(Function(n) CLng(Val(n.id))) + 1
            Node.id = CStr(id)
            Node.date_added = CStr((DateTime.UtcNow - Epoch1601).Ticks \ 10)
            Dim target As ChromeNode = ChromeFolder(Bookmarks, Folder)
            If target.children Is Nothing Then target.children = New List(Of ChromeNode)
            target.children.Add(Node)
            Return id
        End Function

        Public Shared Sub ChromeFolderAdd(ByVal Folder As peek_foldersRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Folder.browser_id = ChromeAdd(bookmarks, GetFolderByKey(Folder.KeyParent), New ChromeNode With {.name = Folder.folder_name, .type = "folder", .children = New List(Of ChromeNode), .date_modified = "0"})
            DBSaveChrome(bookmarks)
        End Sub

        Public Shared Sub ChromeFolderUpdate(ByVal Folder As peek_foldersRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Dim node As ChromeNode = ChromeAll(bookmarks).FirstOrDefault(Function(n) n.id = CStr(Folder.browser_id))
            If node Is Nothing Then Return
            node.name = Folder.folder_name
            DBSaveChrome(bookmarks)
        End Sub

        ''' <summary>
        ''' Moves the Chrome folder into the target folder.
        ''' </summary>
        Public Shared Sub ChromeFolderMove(ByVal FromFolder As peek_foldersRow, ByVal ToFolder As peek_foldersRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Dim node As ChromeNode = ChromeRemove(bookmarks, FromFolder.browser_id)
            If node Is Nothing Then Return
            ChromeFolder(bookmarks, ToFolder).children.Add(node)
            DBSaveChrome(bookmarks)
        End Sub

        ''' <summary>
        ''' Deletes the Chrome folder with everything in it. Given an open Bookmarks file, the change
        ''' is left in it for the caller to save.
        ''' </summary>
        Public Shared Sub ChromeFolderDelete(ByVal Folder As peek_foldersRow, Optional ByVal Bookmarks As ChromeBookmarks = Nothing)
            Dim file As ChromeBookmarks = If(Bookmarks, DBOpenChrome())
            If file Is Nothing Then Return
            ChromeRemove(file, Folder.browser_id)
            If Bookmarks Is Nothing Then DBSaveChrome(file)
        End Sub

        Public Shared Sub ChromeBookmarkAdd(ByVal Bookmark As peek_bookmarksRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Bookmark.browser_id = ChromeAdd(bookmarks, Bookmark.peek_foldersRow, New ChromeNode With {.name = Bookmark.bookmark_name, .type = "url", .url = Bookmark.url})
            DBSaveChrome(bookmarks)
        End Sub

        Public Shared Sub ChromeBookmarkUpdate(ByVal Bookmark As peek_bookmarksRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Dim node As ChromeNode = ChromeAll(bookmarks).FirstOrDefault(Function(n) n.id = CStr(Bookmark.browser_id))
            If node Is Nothing Then Return
            node.name = Bookmark.bookmark_name
            node.url = Bookmark.url
            DBSaveChrome(bookmarks)
        End Sub

        ''' <summary>
        ''' Moves the Chrome bookmark (OldBookmark holds its values before the move) into the folder
        ''' that Bookmark now names.
        ''' </summary>
        Public Shared Sub ChromeBookmarkMove(ByVal OldBookmark As peek_bookmarksRow, ByVal Bookmark As peek_bookmarksRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            Dim node As ChromeNode = ChromeRemove(bookmarks, OldBookmark.browser_id)
            If node Is Nothing Then Return
            ChromeFolder(bookmarks, Bookmark.peek_foldersRow).children.Add(node)
            DBSaveChrome(bookmarks)
        End Sub

        Public Shared Sub ChromeBookmarkDelete(ByVal Bookmark As peek_bookmarksRow)
            Dim bookmarks As ChromeBookmarks = DBOpenChrome()
            If bookmarks Is Nothing Then Return
            ChromeRemove(bookmarks, Bookmark.browser_id)
            DBSaveChrome(bookmarks)
        End Sub

#End Region

    End Class
End Namespace
