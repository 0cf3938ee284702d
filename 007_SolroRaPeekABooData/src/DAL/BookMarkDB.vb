' Keeps a local SQLite store of bookmark folders, bookmarks, tags and page-update history, and
' also reads and writes the browsers' own bookmark and history files. Every database member uses
' one shared connection, opened on demand from DBFileName. DatabaseVerify either creates the four
' tables or adds whatever tables and columns are missing compared with the typed Bookmarks
' DataSet. BookmarksLoad fills that DataSet from all four tables. Changes go back in bulk through
' Update, or row by row through UpdateFolder, UpdateBookmark, UpdateTags and UpdateHistory, which
' read new keys back with MAX queries. Browser files are opened in place, falling back to a copy
' under the application-data folder when they are locked.
Imports System.IO
Imports Devart.Data.SQLite
Imports System.Text
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Namespace DAL
    ''' <summary>
    ''' All state is shared, so every instance and every shared call work on the same connection and
    ''' the same remembered browser paths. Only the constructor and FolderExists need an instance.
    ''' </summary>
    Public Class BookMarkDB

        ''' <summary>
        ''' Set only when DBOpenChrome or DBSaveChrome runs, and exposed through ChromeDB; until
        ''' then it is Nothing.
        ''' </summary>
        Private Shared m_ChromeDB As String
        ''' <summary>
        ''' Set only when DBOpenFireFox finds the profile list and builds the places.sqlite path,
        ''' and exposed through FireFoxDB.
        ''' </summary>
        Private Shared m_fireFoxDB As String
        ''' <summary>
        ''' The one connection every member shares. PeekABooDBClose sets it to Nothing, and some
        ''' members reopen it while others only call Open on the existing object, so the object must
        ''' exist before those run.
        ''' </summary>
        Private Shared m_SQLConnPeekABoo As SQLiteConnection
        ''' <summary>
        ''' Defaults to Peek-A-Boo.Data inside a folder named after the product under the roaming
        ''' application-data path. Any change through DBFileName takes effect only when a new
        ''' connection is opened.
        ''' </summary>
        Private Shared m_dBFileName As String = String.Format("{0}\{1}\Peek-A-Boo.Data", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
        ''' <summary>
        ''' The profile list whose StartWithLastProfile and [ProfileN] sections DBOpenFireFox parses
        ''' to locate places.sqlite.
        ''' </summary>
        Private Shared ReadOnly m_firefoxProfile As String = String.Format("{0}\Mozilla\Firefox\profiles.ini", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))

        ''' <summary>
        ''' Each instance opens a connection, unless one is already open, and stores it in the shared
        ''' field that every member uses.
        ''' </summary>
        Protected Sub New()
            If m_SQLConnPeekABoo Is Nothing OrElse m_SQLConnPeekABoo.State = ConnectionState.Closed Then
                m_SQLConnPeekABoo = PeekABooDBOpen()
            End If
        End Sub

        ''' <summary>
        ''' Returns a new Bookmarks DataSet holding every row of the four tables. With InitLoad,
        ''' every folder and bookmark is first marked unsynced, inside the same transaction as the
        ''' reads.
        ''' </summary>
        Friend Shared Function BookmarksLoad(Optional ByVal InitLoad As Boolean = False) As Bookmarks
            If m_SQLConnPeekABoo Is Nothing OrElse m_SQLConnPeekABoo.State = ConnectionState.Closed Then
                m_SQLConnPeekABoo = PeekABooDBOpen()
            End If
            Dim ds As Bookmarks
            Dim sql As StringBuilder
            Dim sqlCmd As SQLiteCommand
            Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
            ds = New Bookmarks
            ' Only reached when the connection object exists but is closed, which the reopen above
            ' already handles.
            If m_SQLConnPeekABoo.State = ConnectionState.Closed Then m_SQLConnPeekABoo.Open()
            ' The transaction object returned here is not kept; it is ended through the
            ' connection's own Commit below.
            m_SQLConnPeekABoo.BeginTransaction()
            sqlCmd = New SQLiteCommand("PRAGMA foreign_keys = ON")
            sqlCmd.Connection = m_SQLConnPeekABoo
            sqlCmd.ExecuteNonQuery()
            If InitLoad Then
                sqlCmd = New SQLiteCommand("UPDATE peek_folders SET synced = 0")
                sqlCmd.Connection = m_SQLConnPeekABoo
                sqlCmd.ExecuteNonQuery()
                sqlCmd = New SQLiteCommand("UPDATE peek_bookmarks SET synced = 0")
                sqlCmd.Connection = m_SQLConnPeekABoo
                sqlCmd.ExecuteNonQuery()
            End If
            ' The four SELECTs run as one batch, and Load maps the result sets to tables in the
            ' order given by the name array. The names and the statement order must therefore
            ' match one for one.
            cmd.CommandType = CommandType.Text
            sql = New StringBuilder
            With sql
                ' In SQLite an ascending sort places NULL first, so folders without a parent_id
                ' come before any child folder, and siblings follow their position.
                .Append("SELECT * FROM peek_folders ORDER BY parent_id, position;")
                .Append("SELECT * FROM peek_bookmarks ORDER BY folder_id;")
                .Append("SELECT * FROM peek_tags;")
                .Append("SELECT * FROM peek_update_history;")
            End With
            cmd.CommandText = sql.ToString
            With ds
                .Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, New String() {"peek_folders", "peek_bookmarks", "peek_tags", "peek_update_history"})
            End With
            m_SQLConnPeekABoo.Commit()
            Return ds
        End Function

        ''' <summary>
        ''' Adds each column present in the DataSet table but absent from the database table.
        ''' dbTable is the GetSchema "Columns" result, matched by its Name field. Columns are only
        ''' ever added; extra or retyped database columns are left as they are.
        ''' </summary>
        Private Shared Sub DatabaseCheckFields(ByVal RefTable As DataTable, ByVal dbTable As DataTable)
            Dim rows() As DataRow = Nothing
            Dim cmd As SQLiteCommand
            For Each col As DataColumn In RefTable.Columns
                rows = dbTable.Select(String.Format("Name = '{0}'", col.ColumnName))
                If rows.Length = 0 Then
                    ' For example, a DataSet column named notes of type String with no match
                    ' produces "ALTER TABLE peek_folders ADD notes Text". The table name comes
                    ' from the DataSet table, so it must equal the database table name.
                    cmd = New SQLiteCommand(String.Format("ALTER TABLE {0} ADD {1} {2}", RefTable.TableName, col.ColumnName, ConvertToSQLType(col.DataType.Name)))
                    cmd.Connection = m_SQLConnPeekABoo
                    cmd.ExecuteNonQuery()
                End If
            Next
        End Sub

        ''' <summary>
        ''' Maps a .NET type name to a column type: "String" becomes "Text" and "Int32" becomes
        ''' "Int". Any other name, such as "Boolean" or "DateTime", is returned unchanged and used
        ''' as the declared type.
        ''' </summary>
        Private Shared Function ConvertToSQLType(ByVal DSType As String) As String
            Select Case DSType
                Case "String"
                    Return "Text"
                Case "Integer", "Int32"
                    Return "Int"
            End Select
            Return DSType
        End Function

        ''' <summary>
        ''' Brings an existing database file up to the DataSet schema. It walks sqlite_master, and
        ''' for each of the four known table names found it adds missing columns. Afterwards it
        ''' creates whichever of the four tables were not seen, with their indexes.
        ''' </summary>
        Private Shared Sub DatabaseValidate()
            If m_SQLConnPeekABoo Is Nothing OrElse m_SQLConnPeekABoo.State = ConnectionState.Closed Then
                m_SQLConnPeekABoo = PeekABooDBOpen()
            End If
            Dim ds As Bookmarks
            Dim schema As DataTable
            Dim hasBookmarks, hasFolders, hasHistory, hasTags As Boolean
            Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
            ds = New Bookmarks
            cmd.CommandText = "SELECT * FROM sqlite_master"
            ' The master rows are copied into a DataTable before any ALTER runs, so no schema
            ' change happens while a reader on sqlite_master is still open.
            Dim master As New DataTable
            Using sqlReader As SQLiteDataReader = cmd.ExecuteReader
                master.Load(sqlReader)
            End Using
            Dim reader As DataTableReader = master.CreateDataReader
            Dim sql As StringBuilder
            Dim createCmd As SQLiteCommand
            Dim tableCount As Integer
            While reader.Read
                ' sqlite_master also lists indexes and other objects; only rows whose name equals
                ' a table name set a flag, so an index name never counts as a table.
                Select Case reader("name")
                    Case "peek_tags"
                        tableCount += 1
                        hasTags = True
                        schema = m_SQLConnPeekABoo.GetSchema("Columns", New String() {"main", "peek_tags"})
                        DatabaseCheckFields(ds.peek_tags, schema)
                    Case "peek_update_history"
                        tableCount += 1
                        hasHistory = True
                        schema = m_SQLConnPeekABoo.GetSchema("Columns", New String() {"main", "peek_update_history"})
                        DatabaseCheckFields(ds.peek_update_history, schema)
                    Case "peek_folders"
                        tableCount += 1
                        hasFolders = True
                        schema = m_SQLConnPeekABoo.GetSchema("Columns", New String() {"main", "peek_folders"})
                        DatabaseCheckFields(ds.peek_folders, schema)
                    Case "peek_bookmarks"
                        tableCount += 1
                        hasBookmarks = True
                        schema = m_SQLConnPeekABoo.GetSchema("Columns", New String() {"main", "peek_bookmarks"})
                        DatabaseCheckFields(ds.peek_bookmarks, schema)
                End Select
            End While
            cmd.Dispose()

            ' The CREATE statements below repeat those in DatabaseCreate, so a schema change must
            ' be made in both places and in the typed DataSet.
            If Not hasFolders Then
                createCmd = m_SQLConnPeekABoo.CreateCommand
                sql = New StringBuilder
                With sql
                    .Append("CREATE TABLE peek_folders (browser_id                 integer DEFAULT 0, computer_name              text NOT NULL, do_not_update_previews     boolean, folder_id                  integer PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE, folder_name                text NOT NULL, folder_type                integer NOT NULL DEFAULT 0, notes                      text, parent_id                  integer, position                   integer NOT NULL DEFAULT 0, synced                     boolean DEFAULT 0, FOREIGN KEY (parent_id) REFERENCES peek_folders(folder_id) ON DELETE CASCADE);")
                    .Append("CREATE UNIQUE INDEX peek_folders_primary ON peek_folders (folder_id);")
                    .Append("CREATE INDEX peek_folders_idx ON peek_folders(parent_id);")
                End With
                createCmd.CommandText = sql.ToString
                createCmd.ExecuteNonQuery()
            End If

            ' peek_bookmarks references peek_folders, so it is created after the folders block
            ' above, in case both are missing.
            If Not hasBookmarks Then
                createCmd = m_SQLConnPeekABoo.CreateCommand
                sql = New StringBuilder
                With sql
                    .Append("CREATE TABLE peek_bookmarks (bookmark_id               integer PRIMARY KEY AUTOINCREMENT UNIQUE, bookmark_name             text NOT NULL COLLATE NOCASE, bookmark_type             integer NOT NULL DEFAULT 0, browser_id                integer DEFAULT 0, computer_name             text NOT NULL COLLATE NOCASE, count_visited             integer NOT NULL DEFAULT 0, country_id                integer DEFAULT 0,date_created              datetime DEFAULT (datetime('now','localtime')), date_last_access          datetime DEFAULT (datetime('now','localtime')), date_last_notification    datetime DEFAULT (datetime('now','localtime')), date_last_updated         datetime DEFAULT (datetime('now','localtime')), date_last_visited         datetime DEFAULT (datetime('now','localtime')), date_last_write           datetime DEFAULT (datetime('now','localtime')), do_not_notify             boolean NOT NULL DEFAULT 0, do_not_sync               boolean NOT NULL DEFAULT 0,  do_not_update             boolean NOT NULL DEFAULT 0, file_name                 text NOT NULL COLLATE NOCASE, folder_id                 integer NOT NULL REFERENCES [peek_folders]([folder_id]) ON DELETE CASCADE, html_changed_percent      real NOT NULL DEFAULT 0.0, is_updated                boolean NOT NULL DEFAULT 0, mhtlm_capture_started     boolean NOT NULL DEFAULT 0, notes                     text, notify_changed_percent    integer DEFAULT 0.0, notify_user_text_changed  boolean NOT NULL DEFAULT 0, page_is_dead              boolean NOT NULL DEFAULT 0, page_req_security         boolean NOT NULL DEFAULT 0, page_soft_error           boolean NOT NULL DEFAULT 0, schedule                  text, security_domain           text, security_password         text, security_user_name        text, star_rating               integer DEFAULT 3, syncd_with_account        boolean DEFAULT 0, synced                    boolean DEFAULT 0, title                     text, type_filter               text, type_id                   integer DEFAULT 0, type_name                 text, type_rank                 integer DEFAULT 0, url                       text COLLATE NOCASE, use_ie_web_archive        boolean NOT NULL DEFAULT 0, web_site                  text, web_site_icon             blob, web_site_location         text,    FOREIGN KEY(folder_id) REFERENCES peek_folders(folder_id) ON DELETE CASCADE);")
                    .Append("CREATE UNIQUE INDEX peek_bookmarks_primary ON peek_bookmarks (bookmark_id);")
                    .Append("CREATE INDEX peek_bookmarks_folder_id_idx ON peek_bookmarks (folder_id);")
                End With
                createCmd.CommandText = sql.ToString
                createCmd.ExecuteNonQuery()
            End If

            If Not hasTags Then
                createCmd = m_SQLConnPeekABoo.CreateCommand
                sql = New StringBuilder
                With sql
                    .Append("CREATE TABLE peek_tags (tags_id      integer PRIMARY KEY AUTOINCREMENT NOT NULL,bookmark_id  integer,tag          Text,    FOREIGN KEY(bookmark_id) REFERENCES peek_bookmarks(bookmark_id) ON DELETE CASCADE);")
                    .Append("CREATE INDEX peek_tags_tag_idx ON peek_tags(tag);")
                End With
                createCmd.CommandText = sql.ToString
                createCmd.ExecuteNonQuery()
            End If

            ' The history table gets no index beyond its key, matching DatabaseCreate.
            If Not hasHistory Then
                createCmd = m_SQLConnPeekABoo.CreateCommand
                sql = New StringBuilder
                With sql
                    .Append("CREATE TABLE peek_update_history (update_history_id  integer PRIMARY KEY AUTOINCREMENT NOT NULL, bookmark_id        integer NOT NULL, bookmark_text      text, image_file         blob, image_thumbnail_file blob, update_date        datetime NOT NULL, mht_file           blob,   FOREIGN KEY(bookmark_id) REFERENCES peek_bookmarks(bookmark_id) ON DELETE CASCADE);")
                End With
                createCmd.CommandText = sql.ToString
                createCmd.ExecuteNonQuery()
            End If
        End Sub

        ''' <summary>
        ''' Call before any load or save. The file test must come before any connection is opened,
        ''' because PeekABooDBOpen creates an empty file when none exists, and validating an empty
        ''' file would still create every table through DatabaseValidate.
        ''' </summary>
        Public Shared Sub DatabaseVerify()
            If File.Exists(DBFileName) Then
                DatabaseValidate()
            Else
                DatabaseCreate()
            End If
        End Sub

        ''' <summary>
        ''' Reads the default profile's bookmarks JSON into ChromeBookmarks. It returns Nothing when
        ''' the file is absent or cannot be opened for a reason other than a lock.
        ''' </summary>
        Protected Shared Function DBOpenChrome() As ChromeBookmarks
            m_ChromeDB = String.Format("{0}\Google\Chrome\User Data\Default\bookmarks", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
            Dim result As ChromeBookmarks
            ' The fallback copy lives in the same product folder as the local database.
            Dim pendingFile As String = String.Format("{0}\{1}\bookmarks.pending", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            Dim reader As StreamReader = Nothing
            result = Nothing
            If File.Exists(m_ChromeDB) Then
                Try
                    reader = File.OpenText(m_ChromeDB)
                Catch ex As Exception
                    ' A lock is recognised by the start of the exception text or by a sharing
                    ' violation. Any other failure to open returns Nothing.
                    If ex.Message.StartsWith("The file is locked") OrElse (TypeOf ex Is IOException AndAlso (System.Runtime.InteropServices.Marshal.GetHRForException(ex) And &HFFFF) = 32) Then
                        ' An existing pending copy is reused as it is, not refreshed, so a later
                        ' read while the file is still locked sees the older copy's content.
                        If Not File.Exists(pendingFile) Then
                            File.Copy(m_ChromeDB, pendingFile, True)
                        End If
                        reader = File.OpenText(pendingFile)
                    Else
                        Return Nothing
                    End If
                End Try
                ' The whole file is read as one string and deserialised in a single call; a JSON
                ' error here is not caught and reaches the caller.
                result = JsonConvert.DeserializeObject(Of ChromeBookmarks)(reader.ReadToEnd)
                reader.Close()
                reader.Dispose()
            End If
            Return result
        End Function

        ''' <summary>
        ''' Opens the default profile's history database. On a lock it overwrites history.pending
        ''' with a fresh copy and opens that instead. Any other failure returns Nothing. The caller
        ''' owns and must close the returned connection, which is separate from the shared one.
        ''' </summary>
        Protected Shared Function DBOpenChromeHistory() As SQLiteConnection
            Dim historyFile As String = String.Format("{0}\Google\Chrome\User Data\Default\history", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
            Dim pendingFile As String = String.Format("{0}\{1}\history.pending", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
            Try
                Dim csb As New SQLiteConnectionStringBuilder
                csb.DataSource = historyFile
                csb.FullFSync = True
                csb.Locking = LockingMode.Normal
                Dim conn As New SQLiteConnection(csb.ConnectionString)
                ' Open waits up to ten seconds before failing, which is how a held lock surfaces
                ' as the message tested below.
                conn.ConnectionTimeout = 10
                conn.Open()
                Return conn
            Catch ex As Exception
                If ex.Message.StartsWith("The database file is locked") Then
                    ' Unlike DBOpenChrome, the pending copy is overwritten on every locked open,
                    ' so it reflects the file at that moment.
                    File.Copy(historyFile, pendingFile, True)
                    Dim csbCopy As New SQLiteConnectionStringBuilder
                    csbCopy.DataSource = pendingFile
                    csbCopy.FullFSync = True
                    Dim connCopy As New SQLiteConnection(csbCopy.ConnectionString)
                    connCopy.Open()
                    Return connCopy
                End If
                If ex.Message.StartsWith("File opened that is not a database file") Then
                    Return Nothing
                End If
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Finds the active profile folder from profiles.ini and opens its places.sqlite. It falls
        ''' back to a copy when the file is locked and returns Nothing otherwise. Like
        ''' DBOpenChromeHistory, it hands the caller a connection that the caller must close.
        ''' </summary>
        Protected Shared Function DBOpenFireFox() As SQLiteConnection
            Dim profileFound As Boolean
            If File.Exists(m_firefoxProfile) Then
                Dim pendingFile As String
                Dim lines() As String
                Dim profilePath, lastProfile As String
                Dim profileText As String = My.Computer.FileSystem.ReadAllText(m_firefoxProfile)
                Dim csb As SQLiteConnectionStringBuilder
                Dim conn As SQLiteConnection
                Dim csbCopy As SQLiteConnectionStringBuilder
                Dim connCopy As SQLiteConnection
                ' Splitting on carriage return alone leaves each following line starting with its
                ' line feed. Trim hides that for the tests, but the untrimmed line is what the
                ' Substring calls below cut.
                lines = profileText.Split(New Char() {ControlChars.Cr})
                lastProfile = "0"
                profilePath = ""
                For Each line As String In lines
                    If line.Trim.StartsWith("StartWithLastProfile") Then
                        ' StartWithLastProfile=1 gives "1". The test below then looks for the
                        ' section "[profile0]", because the number minus one is used.
                        lastProfile = line.Substring(line.IndexOf("=", 0) + 1)
                    End If
                    ' When StartWithLastProfile is absent, lastProfile stays "0" and the sought
                    ' section is "[profile-1]", which no line matches, so profilePath stays empty.
                    If line.Trim.ToLower = "[profile" & CStr(Convert.ToInt32(lastProfile) - 1) & "]" Then
                        profileFound = True
                    End If
                    ' Only the first Path= line after the matched section header is used; the loop
                    ' stops there.
                    If profileFound AndAlso line.Trim.StartsWith("Path=") Then
                        ' Substring(6) skips the leading line feed plus the five characters of
                        ' "Path=". For example, a line feed followed by "Path=Profiles/ab.default"
                        ' yields "Profiles\ab.default".
                        profilePath = line.Substring(6).Replace("/", "\")
                        Exit For
                    End If
                Next
                ' With an empty profilePath this becomes places.sqlite directly under the
                ' browser's folder.
                m_fireFoxDB = String.Format("{0}\Mozilla\Firefox\{1}\places.sqlite", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), profilePath)
                pendingFile = String.Format("{0}\{1}\places.sqlite.pending", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
                Try
                    csb = New SQLiteConnectionStringBuilder
                    csb.DataSource = m_fireFoxDB
                    csb.FullFSync = True
                    csb.Locking = LockingMode.Normal
                    conn = New SQLiteConnection(csb.ConnectionString)
                    conn.ConnectionTimeout = 10
                    conn.Open()
                    Return conn
                Catch ex As Exception
                    If ex.Message.StartsWith("The database file is locked") Then
                        File.Copy(m_fireFoxDB, pendingFile, True)
                        csbCopy = New SQLiteConnectionStringBuilder
                        csbCopy.DataSource = pendingFile
                        csbCopy.FullFSync = True
                        connCopy = New SQLiteConnection(csbCopy.ConnectionString)
                        connCopy.Open()
                        Return connCopy
                    End If
                    If ex.Message.StartsWith("File opened that is not a database file") Then
                        Return Nothing
                    End If
                    Return Nothing
                End Try
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Reports whether at least one folder with this name, position and computer name exists.
        ''' It needs the shared connection to be open already, which the constructor arranges. A
        ''' Nothing name or computer name is matched as an empty string.
        ''' </summary>
        Public Function FolderExists(ByVal FolderName As String, ByVal Position As Integer, ByVal ComputerName As String) As Boolean
            Dim count As Integer
            Dim sql As StringBuilder
            Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
            sql = New StringBuilder
            Dim reader As SQLiteDataReader
            With sql
                .Append("SELECT * FROM peek_folders WHERE ")
                .Append("folder_name = :folder_name AND ")
                ' Position is an Integer, so formatting it into the text yields only digits; the
                ' two strings go in as parameters.
                .AppendFormat("position = {0} AND ", Position)
                .Append("computer_name = :computer_name")
            End With
            cmd.CommandText = sql.ToString
            cmd.Parameters.AddWithValue("folder_name", If(FolderName, String.Empty))
            cmd.Parameters.AddWithValue("computer_name", If(ComputerName, String.Empty))
            reader = cmd.ExecuteReader
            ' Rows are counted only to test for at least one, so any number of matches gives True.
            While reader.Read
                count += 1
            End While
            reader.Close()
            cmd.Dispose()
            Return count > 0
        End Function

        ''' <summary>
        ''' Returns a key or a chosen field from the first row matching the built condition, or -1
        ''' when nothing matches. The shared connection object must already exist.
        ''' </summary>
        Shared Function GetRecordId(ByVal TableName As String, _
                                        ByVal WhereClause As String(), _
                                        ByVal WhereValues As String(), _
                                        Optional ByVal FieldName As String = "" _
                                        ) As Integer
            If m_SQLConnPeekABoo.State = ConnectionState.Closed Then m_SQLConnPeekABoo.Open()
            Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
            Dim sql As New StringBuilder
            Dim pos As Integer = -1

            With sql
                .AppendFormat("SELECT * FROM {0} WHERE ", TableName)
                ' Each clause is a format string whose {0} takes the matching value, and clauses
                ' are joined with nothing between them. Callers supply the AND themselves and keep
                ' both arrays the same length. For example, {"url = '{0}'"} with {"O'Neil"}
                ' becomes "url = 'O''Neil'".
                For ndx As Integer = 0 To WhereClause.Length - 1
                    .Append(String.Format(WhereClause(ndx), WhereValues(ndx).Replace("'", "''")))
                Next
            End With

            cmd.CommandText = sql.ToString
            Dim reader As SQLiteDataReader = cmd.ExecuteReader
            While reader.Read
                ' Without FieldName, bookmarks return bookmark_id, folders return folder_id, and
                ' any other table returns its first column. CInt needs that value to be numeric.
                Select Case TableName
                    Case "peek_bookmarks"
                        pos = CInt(If(FieldName = "", reader("bookmark_id"), reader(FieldName)))
                    Case "peek_folders"
                        pos = CInt(If(FieldName = "", reader("folder_id"), reader(FieldName)))
                    Case Else
                        pos = CInt(If(FieldName = "", reader(0), reader(FieldName)))
                End Select
                ' Only the first row is read, so with several matches the result depends on the
                ' order SQLite returns them in.
                Exit While
            End While
            reader.Close()
            cmd.Dispose()

            Return pos
        End Function

        ''' <summary>
        ''' FailIfMissing False makes Open create an empty database file at DBFileName when none
        ''' exists. Each call returns a new connection; callers store it in the shared field.
        ''' </summary>
        Private Shared Function PeekABooDBOpen() As SQLiteConnection
            Dim csb As New SQLiteConnectionStringBuilder
            csb.DataSource = DBFileName
            csb.FullFSync = True
            csb.FailIfMissing = False
            Dim conn As New SQLiteConnection(csb.ConnectionString)
            conn.Open()
            Return conn
        End Function

        ''' <summary>
        ''' The connection is closed, the reference dropped and the pools cleared. Methods that test
        ''' for Nothing open a fresh connection on their next call. The others need one opened first.
        ''' </summary>
        Protected Shared Sub PeekABooDBClose()
            If m_SQLConnPeekABoo IsNot Nothing Then
                m_SQLConnPeekABoo.Close()
                m_SQLConnPeekABoo.Dispose()
                m_SQLConnPeekABoo = Nothing
                SQLiteConnection.ClearAllPools()
            End If
        End Sub

        ''' <summary>
        ''' Opens the shared connection if needed and starts a transaction on it. It is ended only
        ''' by TransactionCommit or TransactionAbort, which assume this was called first.
        ''' </summary>
        Public Shared Sub TransactionStart()
            If m_SQLConnPeekABoo Is Nothing OrElse m_SQLConnPeekABoo.State = ConnectionState.Closed Then
                m_SQLConnPeekABoo = PeekABooDBOpen()
            End If
            m_SQLConnPeekABoo.BeginTransaction()
        End Sub

        Public Shared Sub TransactionCommit()
            m_SQLConnPeekABoo.Commit()
        End Sub

        Public Shared Sub TransactionAbort()
            m_SQLConnPeekABoo.Rollback()
        End Sub

        ''' <summary>
        ''' Writes every pending change in the DataSet through the generated table adapters inside
        ''' one transaction. Any failure rolls back all four tables and rethrows. The shared
        ''' connection must already exist.
        ''' </summary>
        Protected Shared Sub Update(ByVal ds As Bookmarks)
            Dim daBookmarks As BookmarksTableAdapters.dtaPeek_Bookmarks
            Dim daFolders As New BookmarksTableAdapters.dtaPeek_Folders
            daBookmarks = New BookmarksTableAdapters.dtaPeek_Bookmarks
            Dim daHistory As BookmarksTableAdapters.dtaPeek_Update_history
            Dim daTags As New BookmarksTableAdapters.dtaPeek_Tags
            daHistory = New BookmarksTableAdapters.dtaPeek_Update_history
            If m_SQLConnPeekABoo.State = ConnectionState.Closed Then m_SQLConnPeekABoo.Open()
            daFolders.Connection = m_SQLConnPeekABoo
            daBookmarks.Connection = m_SQLConnPeekABoo
            daTags.Connection = m_SQLConnPeekABoo
            daHistory.Connection = m_SQLConnPeekABoo
            m_SQLConnPeekABoo.BeginTransaction()
            Try
                ' Folders go first, then bookmarks, then tags and history, so inserted parents
                ' exist before the rows whose foreign keys point at them.
                daFolders.Update(ds.peek_folders)
                daBookmarks.Update(ds.peek_bookmarks)
                daTags.Update(ds.peek_tags)
                daHistory.Update(ds.peek_update_history)
                m_SQLConnPeekABoo.Commit()
            Catch
                m_SQLConnPeekABoo.Rollback()
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Saves one folder row directly. Passing state overrides the row's own RowState, which
        ''' lets a caller force an insert or update on an unchanged row. An insert returns the new
        ''' folder_id, an update returns the affected row count, and a delete returns 0.
        ''' </summary>
        Public Shared Function UpdateFolder(ByRef row As Bookmarks.peek_foldersRow, Optional ByVal state As DataRowState = DataRowState.Unchanged) As Integer
            Dim rowState As DataRowState
            Dim da As New BookmarksTableAdapters.dtaPeek_Folders
            If m_SQLConnPeekABoo.State = ConnectionState.Closed Then m_SQLConnPeekABoo.Open()
            da.Connection = m_SQLConnPeekABoo
            If state = DataRowState.Unchanged Then
                rowState = row.RowState
            Else
                rowState = state
            End If
            Dim newId, result As Integer
            Select Case rowState
                Case DataRowState.Added
                    ' After a single-row insert the new key is taken as the table's highest
                    ' folder_id. That is the inserted row only when no other insert intervenes on
                    ' this database.
                    If da.Insert(row.browser_id, row.computer_name, row.do_not_update_previews, row.folder_name, row.folder_type, row.notes, row.parent_id, row.position, row.synced) = 1 Then
                        Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
                        cmd.CommandText = "SELECT MAX(folder_id) FROM peek_folders"
                        newId = CInt(cmd.ExecuteScalar)
                    End If
                    ' If Insert does not report exactly one row, newId stays 0 and the row's
                    ' folder_id is set to 0.
                    row.folder_id = newId
                    Return newId
                Case DataRowState.Deleted
                    ' A deleted row's current values cannot be read, so the key comes from its
                    ' Original version.
                    da.Delete(CLng(row("folder_id", DataRowVersion.Original)))
                Case DataRowState.Modified
                    Return da.Update(row.browser_id, row.computer_name, row.do_not_update_previews, row.folder_name, row.folder_type, row.notes, row.parent_id, row.position, row.synced, row.folder_id)
            End Select
            Return result
        End Function

        ''' <summary>
        ''' Creates all four tables and their indexes in one batch on a new database file. Folders
        ''' come before bookmarks, and bookmarks before history and tags, so each foreign key names
        ''' a table that already exists.
        ''' </summary>
        Private Shared Sub DatabaseCreate()
            If m_SQLConnPeekABoo Is Nothing Then
                m_SQLConnPeekABoo = PeekABooDBOpen()
            End If
            Dim sql As StringBuilder
            Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
            sql = New StringBuilder
            With sql
                .Append("CREATE TABLE peek_folders (browser_id                 integer DEFAULT 0, computer_name              text NOT NULL, do_not_update_previews     boolean, folder_id                  integer PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE, folder_name                text NOT NULL, folder_type                integer NOT NULL DEFAULT 0, notes                      text, parent_id                  integer, position                   integer NOT NULL DEFAULT 0, synced                     boolean DEFAULT 0, FOREIGN KEY (parent_id) REFERENCES peek_folders(folder_id) ON DELETE CASCADE);")
                .Append("CREATE UNIQUE INDEX peek_folders_primary ON peek_folders (folder_id);")
                .Append("CREATE INDEX peek_folders_idx ON peek_folders(parent_id);")
                .Append("CREATE TABLE peek_bookmarks (bookmark_id               integer PRIMARY KEY AUTOINCREMENT UNIQUE, bookmark_name             text NOT NULL COLLATE NOCASE, bookmark_type             integer NOT NULL DEFAULT 0, browser_id                integer DEFAULT 0, computer_name             text NOT NULL COLLATE NOCASE, count_visited             integer NOT NULL DEFAULT 0, country_id                integer DEFAULT 0,date_created              datetime DEFAULT (datetime('now','localtime')), date_last_access          datetime DEFAULT (datetime('now','localtime')), date_last_notification    datetime DEFAULT (datetime('now','localtime')), date_last_updated         datetime DEFAULT (datetime('now','localtime')), date_last_visited         datetime DEFAULT (datetime('now','localtime')), date_last_write           datetime DEFAULT (datetime('now','localtime')), do_not_notify             boolean NOT NULL DEFAULT 0, do_not_sync               boolean NOT NULL DEFAULT 0,  do_not_update             boolean NOT NULL DEFAULT 0, file_name                 text NOT NULL COLLATE NOCASE, folder_id                 integer NOT NULL REFERENCES [peek_folders]([folder_id]) ON DELETE CASCADE, html_changed_percent      real NOT NULL DEFAULT 0.0, is_updated                boolean NOT NULL DEFAULT 0, mhtlm_capture_started     boolean NOT NULL DEFAULT 0, notes                     text, notify_changed_percent    integer DEFAULT 0.0, notify_user_text_changed  boolean NOT NULL DEFAULT 0, page_is_dead              boolean NOT NULL DEFAULT 0, page_req_security         boolean NOT NULL DEFAULT 0, page_soft_error           boolean NOT NULL DEFAULT 0, schedule                  text, security_domain           text, security_password         text, security_user_name        text, star_rating               integer DEFAULT 3, syncd_with_account        boolean DEFAULT 0, synced                    boolean DEFAULT 0, title                     text, type_filter               text, type_id                   integer DEFAULT 0, type_name                 text, type_rank                 integer DEFAULT 0, url                       text COLLATE NOCASE, use_ie_web_archive        boolean NOT NULL DEFAULT 0, web_site                  text, web_site_icon             blob, web_site_location         text,    FOREIGN KEY(folder_id) REFERENCES peek_folders(folder_id) ON DELETE CASCADE);")
                .Append("CREATE UNIQUE INDEX peek_bookmarks_primary ON peek_bookmarks (bookmark_id);")
                .Append("CREATE INDEX peek_bookmarks_folder_id_idx ON peek_bookmarks (folder_id);")
                .Append("CREATE TABLE peek_update_history (update_history_id  integer PRIMARY KEY AUTOINCREMENT NOT NULL, bookmark_id        integer NOT NULL, bookmark_text      text, image_file         blob, image_thumbnail_file blob, update_date        datetime NOT NULL, mht_file           blob,   FOREIGN KEY(bookmark_id) REFERENCES peek_bookmarks(bookmark_id) ON DELETE CASCADE);")
                .Append("CREATE TABLE peek_tags (tags_id      integer PRIMARY KEY AUTOINCREMENT NOT NULL,bookmark_id  integer,tag          Text,    FOREIGN KEY(bookmark_id) REFERENCES peek_bookmarks(bookmark_id) ON DELETE CASCADE);")
                .Append("CREATE INDEX peek_tags_tag_idx ON peek_tags(tag);")
            End With
            cmd.CommandText = sql.ToString
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        End Sub

        ''' <summary>
        ''' Writes the bookmarks back to the default profile's JSON file after recomputing its
        ''' checksum field. Any exception, whether from serialising, hashing or writing, is caught
        ''' and discarded, so the caller gets no signal of failure.
        ''' </summary>
        Protected Shared Sub DBSaveChrome(ByVal _bookmarks As ChromeBookmarks)
            m_ChromeDB = String.Format("{0}\Google\Chrome\User Data\Default\bookmarks", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
            Dim checksum As StringBuilder
            Dim data(), hash() As Byte
            Dim md5 As MD5CryptoServiceProvider
            Dim json As String
            Try
                ' The checksum covers only the roots object, serialised with indentation and
                ' encoded as ASCII, not the whole file.
                json = JsonConvert.SerializeObject(_bookmarks.roots, Formatting.Indented)
                data = Encoding.ASCII.GetBytes(json)
                md5 = New MD5CryptoServiceProvider
                md5.ComputeHash(data)
                hash = md5.Hash
                checksum = New StringBuilder
                ' Each of the 16 MD5 bytes becomes two hex digits, giving 32 characters; for
                ' example a byte 0xAB gives "AB", lowercased to "ab" below.
                For Each b As Byte In hash
                    checksum.Append(String.Format("{0:X2}", b))
                Next
                _bookmarks.checksum = checksum.ToString.ToLower
                ' The whole object, including the new checksum, is serialised and replaces the
                ' file's content.
                File.WriteAllText(m_ChromeDB, JsonConvert.SerializeObject(_bookmarks, Formatting.Indented))
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Saves one bookmark row directly and returns the new bookmark_id after an insert, or 0
        ''' for every other case, including a failed insert.
        ''' </summary>
        Public Shared Function UpdateBookmark(ByRef row As Bookmarks.peek_bookmarksRow) As Integer
            If m_SQLConnPeekABoo.State = ConnectionState.Closed Then m_SQLConnPeekABoo.Open()
            Dim rowState As DataRowState
            Dim da As New BookmarksTableAdapters.dtaPeek_Bookmarks
            rowState = row.RowState
            da.Connection = m_SQLConnPeekABoo
            ' A row that is not deleted but has a negative bookmark_id is inserted whatever its
            ' RowState, so a row modified before ever being saved still gets a real key.
            If row.RowState <> DataRowState.Deleted AndAlso row.bookmark_id < 0 Then
                rowState = DataRowState.Added
            End If
            Dim newId, result As Integer
            Select Case rowState
                Case DataRowState.Added
                    ' A null icon is replaced by an empty byte array before the adapter is called,
                    ' in both the insert and the update path.
                    If row.Isweb_site_iconNull Then
                        row.web_site_icon = New Byte() {}
                    End If
                    If da.Insert(row.bookmark_name, row.bookmark_type, row.browser_id, row.computer_name, row.count_visited, row.country_id, row.date_created, row.date_last_access, row.date_last_notification, row.date_last_updated, row.date_last_visited, row.date_last_write, row.do_not_notify, row.do_not_sync, row.do_not_update, row.file_name, row.folder_id, CDec(row.html_changed_percent), row.is_updated, row.mhtlm_capture_started, row.notes, row.notify_changed_percent, row.notify_user_text_changed, row.page_is_dead, row.page_req_security, row.page_soft_error, row.schedule, row.security_domain, row.security_password, row.security_user_name, row.star_rating, row.syncd_with_account, row.synced, row.title, row.type_filter, row.type_id, row.type_name, row.type_rank, row.url, row.use_ie_web_archive, row.web_site, row.web_site_icon, row.web_site_location) <> 0 Then
                        Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
                        ' As in UpdateFolder, the new key is read back as the highest bookmark_id
                        ' in the table.
                        cmd.CommandText = "SELECT MAX(bookmark_id) FROM peek_bookmarks"
                        newId = CInt(cmd.ExecuteScalar)
                        row.bookmark_id = newId
                        Return newId
                    End If
                Case DataRowState.Deleted
                    ' The key of a deleted row is read from its Original version.
                    da.Delete(CLng(row("bookmark_id", DataRowVersion.Original)))
                Case DataRowState.Modified
                    If row.Isweb_site_iconNull Then
                        row.web_site_icon = New Byte() {}
                    End If
                    da.Update(row.bookmark_name, row.bookmark_type, row.browser_id, row.computer_name, row.count_visited, row.country_id, row.date_created, row.date_last_access, row.date_last_notification, row.date_last_updated, row.date_last_visited, row.date_last_write, row.do_not_notify, row.do_not_sync, row.do_not_update, row.file_name, row.folder_id, CDec(row.html_changed_percent), row.is_updated, row.mhtlm_capture_started, row.notes, row.notify_changed_percent, row.notify_user_text_changed, row.page_is_dead, row.page_req_security, row.page_soft_error, row.schedule, row.security_domain, row.security_password, row.security_user_name, row.star_rating, row.syncd_with_account, row.synced, row.title, row.type_filter, row.type_id, row.type_name, row.type_rank, row.url, row.use_ie_web_archive, row.web_site, row.web_site_location, row.web_site_icon, row.bookmark_id)
            End Select
            Return result
        End Function

        ''' <summary>
        ''' Saves one history row according to its RowState. Inserts pass only bookmark_id,
        ''' update_date and bookmark_text, so the image and mht blobs are not written by this path.
        ''' The shared connection must already exist.
        ''' </summary>
        Friend Shared Sub UpdateHistory(ByVal row As Bookmarks.peek_update_historyRow)
            Dim da As New BookmarksTableAdapters.dtaPeek_Update_history
            da.Connection = m_SQLConnPeekABoo

            Select Case row.RowState
                Case DataRowState.Added
                    da.Insert(row.bookmark_id, row.update_date, row.bookmark_text)
                Case DataRowState.Deleted
                    ' The deleted row's key is read from its Original version, as in the other row
                    ' methods.
                    da.Delete(row("update_history_id", DataRowVersion.Original))
                Case DataRowState.Modified
                    da.Update(row)
            End Select

        End Sub

        ''' <summary>
        ''' Saves one tag row according to its RowState, using the shared connection as it stands,
        ''' without opening it.
        ''' </summary>
        Friend Shared Sub UpdateTags(ByVal row As Bookmarks.peek_tagsRow)
            Dim da As New BookmarksTableAdapters.dtaPeek_Tags
            da.Connection = m_SQLConnPeekABoo

            Select Case row.RowState
                Case DataRowState.Added
                    ' The new key is read back as for folders and bookmarks.
                    If da.Insert(row.bookmark_id, row.tag) = 1 Then
                        Dim cmd As SQLiteCommand = m_SQLConnPeekABoo.CreateCommand
                        cmd.CommandText = "SELECT MAX(tags_id) FROM peek_tags"
                        row.tags_id = CLng(cmd.ExecuteScalar)
                    End If
                Case DataRowState.Deleted
                    ' The key of a deleted tag comes from the row's Original version.
                    da.Delete(row("tags_id", DataRowVersion.Original))
                Case DataRowState.Modified
                    da.Update(row)
            End Select

        End Sub

        ''' <summary>
        ''' Returns the bookmarks path last built by DBOpenChrome or DBSaveChrome, or Nothing before
        ''' either has run.
        ''' </summary>
        Public Shared ReadOnly Property ChromeDB() As String
            Get
                Return m_ChromeDB
            End Get
        End Property

        ''' <summary>
        ''' The setter only changes the path used by the next PeekABooDBOpen. A connection already
        ''' open stays on the old file until PeekABooDBClose runs.
        ''' </summary>
        Public Shared Property DBFileName() As String
            Get
                Return m_dBFileName
            End Get
            Set(ByVal value As String)
                m_dBFileName = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the places.sqlite path built by the last DBOpenFireFox call that found the
        ''' profile list, or Nothing before then.
        ''' </summary>
        Public Shared ReadOnly Property FireFoxDB() As String
            Get
                Return m_fireFoxDB
            End Get
        End Property

    End Class

End Namespace
