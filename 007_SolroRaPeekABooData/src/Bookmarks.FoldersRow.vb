' Adds path building and folder lifecycle operations to the typed folder row of the Bookmarks
' dataset. Paths are built by walking up the parent links: BookmarkDB.GetFolderByKey is called
' with KeyParent, which uses the same format as Key, so each lookup stays within the same computer
' and category. FolderApplicationPath points to a per-folder sync directory under the base file
' directory. PathFull gives the folder's own location, inside the Favorites folder for IE rows.
' Add, Delete and Rename keep directories or browser stores in step with the row, and Delete
' removes the row from its table last.
Imports System.Security.Permissions
Imports System.IO
Imports System.Linq
Imports SolroRa.PeekABoo.Core
Imports SolroRa.PeekABoo.Data.BLL

Partial Public Class Bookmarks
    Partial Public Class peek_foldersRow
        ''' <summary>
        ''' Read once when the row object is constructed, so later changes to
        ''' BookmarkDB.BaseFileDirectory are not seen by this row.
        ''' </summary>
        Private m_baseFileDirectory As String = BookmarkDB.BaseFileDirectory
        ''' <summary>
        ''' Default truncation width used by MenuName when no width, or zero, is given.
        ''' </summary>
        Private m_previewWidth As Integer = 60
        ''' <summary>
        ''' Overwritten on every read of FolderApplicationPath and holds the last unshortened path.
        ''' </summary>
        Private m_folderApplicationPath As String

        Public ReadOnly Property FolderApplicationPath() As String
            Get
                Dim FoldersDir As String = GetFoldersDir()
                ' A root-level folder with an empty name yields just "\", which is dropped so the
                ' path does not end in a separator.
                If FoldersDir = "\" Then FoldersDir = ""
                m_folderApplicationPath = String.Format("{0}\{1}\{2}\{3}{4}", m_baseFileDirectory, My.Application.Info.ProductName, computer_name.ToLower, GetBrowserDir(), FoldersDir)
                ' Paths longer than 240 characters go through Utilities.GetShortName. Doubled
                ' backslashes, for example from a base directory ending in a separator, are
                ' collapsed.
                If m_folderApplicationPath.Length > 240 Then Return Utilities.GetShortName(m_folderApplicationPath).Replace("\\", "\")
                Return m_folderApplicationPath.Replace("\\", "\")
            End Get
        End Property

        ''' <summary>
        ''' Any folder_type other than the three browsers, such as Library or TopWebSite, falls back
        ''' to the IE subdirectory.
        ''' </summary>
        Private Function GetBrowserDir() As String
            Select Case Me.folder_type
                Case TypeOfBookmark.IE
                    Return "IE"
                Case TypeOfBookmark.FireFox
                    Return "Firefox"
                Case TypeOfBookmark.Chrome
                    Return "Chrome"
            End Select
            Return "IE"
        End Function

        ''' <summary>
        ''' Builds "\name" for a top-level row (parent_id 0). Otherwise it prepends names while
        ''' walking upward and stops at the ancestor whose parent_id is 0 without adding that
        ''' ancestor's name. Example: C (parent 5) under B (id 5, parent 3) under A (id 3, parent 0)
        ''' gives "\B\C".
        ''' </summary>
        Private Function GetFoldersDir() As String
            Dim CurrentFolder As peek_foldersRow = Me
            Dim strPath As String = ""
            Dim i As Integer = 0
            If CurrentFolder.parent_id = 0 Then
                strPath = "\" & CurrentFolder.folder_name
            Else
                Do While CurrentFolder IsNot Nothing AndAlso CurrentFolder.parent_id > 0
                    i += 1
                    strPath = "\" & CurrentFolder.folder_name & strPath
                    CurrentFolder = BookmarkDB.GetFolderByKey(CurrentFolder.KeyParent)
                    ' Stops after about a hundred levels, so a cycle in parent links cannot loop
                    ' forever.
                    If i > 100 Then Exit Do
                Loop
            End If

            Return strPath
        End Function

        Public ReadOnly Property PathShort() As String
            Get
                Dim CurrentFolder As peek_foldersRow
                Dim CurrentPath As String
                ' Folder id 1 is treated as the root; the walk stops once an ancestor's parent is
                ' 1, and that root's name is not included.
                Dim CurrentFolderID As Integer = CInt(parent_id)
                ' Uses the name as it was before uncommitted edits when one exists, so a pending
                ' rename still yields the old path for this row; ancestors use their current
                ' names.
                If HasVersion(DataRowVersion.Original) Then
                    CurrentPath = CStr(Me("folder_name", DataRowVersion.Original))
                Else
                    CurrentPath = CStr(Me("folder_name", DataRowVersion.Current))
                End If
                CurrentFolder = Me
                Do While CurrentFolderID <> 1
                    CurrentFolder = BookmarkDB.GetFolderByKey(CurrentFolder.KeyParent)
                    ' A missing parent ends the walk, and the path built so far is returned.
                    If CurrentFolder Is Nothing Then
                        Exit Do
                    End If
                    CurrentPath = String.Format("{0}\{1}", CurrentFolder.folder_name, CurrentPath)
                    CurrentFolderID = CInt(CurrentFolder.parent_id)
                Loop
                ' Guarantees exactly one leading backslash.
                If CurrentPath.StartsWith("\") Then Return CurrentPath
                Return String.Format("\{0}", CurrentPath)
            End Get
        End Property

        Public ReadOnly Property PathFull() As String
            Get
                Dim CurrentFolder As peek_foldersRow
                Dim CurrentPath As String
                Dim CurrentFolderID As Integer = CInt(parent_id)
                CurrentPath = CStr(Me.folder_name)
                CurrentFolder = Me
                Dim i As Integer = 0
                ' Both 0 and 1 end the walk, so top-level folders yield just their own name.
                ' Example: IE folder "Tech" whose parent 7 is "News" under 1 gives
                ' "<Favorites>\News\Tech".
                Do While CurrentFolderID > 1
                    i += 1
                    CurrentFolder = BookmarkDB.GetFolderByKey(CurrentFolder.KeyParent)
                    If CurrentFolder IsNot Nothing Then
                        CurrentPath = String.Format("{0}\{1}", CurrentFolder.folder_name, CurrentPath)
                        CurrentFolderID = CInt(CurrentFolder.parent_id)
                    Else
                        ' We've run into trouble -- we can't find the parent folder so just assume we're at the root
                        CurrentFolderID = 1
                    End If

                    ' Caps the walk at about a hundred parents to survive cyclic parent links.
                    If i > 100 Then
                        Exit Do
                    End If

                Loop
                If Me.folder_type = TypeOfBookmark.IE Then
                    Return String.Format("{0}\{1}", BookmarkDB.FavoritesFolder, CurrentPath).Replace("\\", "\")
                Else
                    ' Non-IE folders get a relative path with no leading separator.
                    Return CurrentPath.Replace("\\", "\")
                End If
            End Get
        End Property

        ''' <summary>
        ''' Lowercased identity of the form folderid:&lt;computer&gt;:&lt;category&gt;:&lt;id&gt;.
        ''' IE, Firefox and Chrome all share the "local" category. Example: Chrome folder 42 on
        ''' "PC1" becomes "folderid:pc1:local:42".
        ''' </summary>
        Public ReadOnly Property Key As String
            Get
                Select Case folder_type
                    Case TypeOfBookmark.TopWebSite
                        Return String.Format("FOLDERID:{0}:TOPWEBSITE:{1}", Me.computer_name, Me.folder_id).ToLower
                    Case TypeOfBookmark.Library
                        Return String.Format("FOLDERID:{0}:LIBRARY:{1}", Me.computer_name, Me.folder_id).ToLower
                    Case TypeOfBookmark.RemoteComputer
                        Return String.Format("FOLDERID:{0}:REMOTE:{1}", Me.computer_name, Me.folder_id).ToLower
                    Case Else
                        Return String.Format("FOLDERID:{0}:LOCAL:{1}", Me.computer_name, Me.folder_id).ToLower
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Must mirror Key's format exactly, with parent_id in place of folder_id, so that
        ''' GetFolderByKey finds the parent row.
        ''' </summary>
        Public ReadOnly Property KeyParent As String
            Get
                Select Case folder_type
                    Case TypeOfBookmark.TopWebSite
                        Return String.Format("FOLDERID:{0}:TOPWEBSITE:{1}", Me.computer_name, Me.parent_id).ToLower
                    Case TypeOfBookmark.Library
                        Return String.Format("FOLDERID:{0}:LIBRARY:{1}", Me.computer_name, Me.parent_id).ToLower
                    Case TypeOfBookmark.RemoteComputer
                        Return String.Format("FOLDERID:{0}:REMOTE:{1}", Me.computer_name, Me.parent_id).ToLower
                    Case Else
                        Return String.Format("FOLDERID:{0}:LOCAL:{1}", Me.computer_name, Me.parent_id).ToLower
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Width defaults to Nothing, which is 0 for an Integer, so 0 also selects the 60-character
        ''' default. A name whose length is equal to or greater than the width is cut to that width
        ''' and "..." is added.
        ''' </summary>
        Public Function MenuName(Optional ByVal Width As Integer = Nothing) As String

            If Width = Nothing Then
                Width = m_previewWidth
            End If

            If folder_name.Length >= Width Then
                Return folder_name.Substring(0, Width) & "..."
            Else
                ' Only an empty name reaches this point, because any non-empty name has already
                ' been compared against a positive width.
                If String.IsNullOrEmpty(folder_name) Then
                    Return "(no name)"
                Else
                    Return folder_name
                End If
            End If
        End Function

        ''' <summary>
        ''' Doubling single quotes keeps the name valid inside the DataTable.Select filter literal.
        ''' Returns True when any folder under the same parent, this row included, already has that
        ''' name.
        ''' </summary>
        Public Function RenameCheck(ByVal NewName As String) As Boolean
            NewName = NewName.Replace("'", "''")
            Dim rowResults As peek_foldersRow() = BookmarkDB.ds.peek_folders.Select(String.Format("folder_name='{0}' and parent_id = {1}", NewName, Me.parent_id))
            Return rowResults.Length > 0
        End Function


        ''' <summary>
        ''' For IE the FolderName argument is used as the directory path itself, and creation
        ''' failures are ignored. Firefox and Chrome folders are handed to BookmarkDB.
        ''' </summary>
        Public Sub Add(ByVal FolderName As String)

            ' Ensure that the syncing folder exists
            If Not Directory.Exists(Me.FolderApplicationPath) Then
                Directory.CreateDirectory(Me.FolderApplicationPath)
            End If

            Select Case Me.folder_type
                Case TypeOfBookmark.IE
                    Try
                        If Not Directory.Exists(FolderName) Then
                            Directory.CreateDirectory(FolderName)
                        End If
                    Catch ex As Exception
                    End Try
                Case TypeOfBookmark.FireFox
                    BookmarkDB.FirefoxFolderAdd(Me)
                Case TypeOfBookmark.Chrome
                    BookmarkDB.ChromeFolderAdd(Me)
            End Select
        End Sub

        Public Sub Delete(Optional ByVal DeleteOrginalBookmark As Boolean = True)
            If DeleteOrginalBookmark = True Then
                Select Case Me.folder_type
                    Case TypeOfBookmark.IE
                        Try
                            ' Skips deletion when the path resolves to the Favorites root itself,
                            ' for example an empty name at top level, so the whole Favorites tree
                            ' is never removed. The comparison ignores case.
                            If Directory.Exists(Me.PathFull) AndAlso Not Me.PathFull.ToLower = BookmarkDB.FavoritesFolder.ToLower & "\" Then
                                Directory.Delete(Me.PathFull, True)
                            End If
                        Catch ex As Exception
                        End Try
                    Case TypeOfBookmark.FireFox
                        BookmarkDB.FirefoxFolderDelete(Me)
                    Case TypeOfBookmark.Chrome
                        BookmarkDB.ChromeFolderDelete(Me, Nothing)
                End Select
            End If

            ' Delete the syncing folder
            Try
                If Directory.Exists(Me.FolderApplicationPath) Then
                    Directory.Delete(Me.FolderApplicationPath, True)
                End If
            Catch ex As Exception

            End Try

            ' Runs last because the path properties above read row values, which a deleted row no
            ' longer allows.
            MyBase.Delete()
        End Sub

        ''' <summary>
        ''' Moves files rather than copying them, recursing through subfolders. The source tree is
        ''' left holding only empty directories, which Rename then deletes.
        ''' </summary>
        Private Sub CopyDirectory(ByVal sourcePath As String, ByVal destPath As String)
            If Not Directory.Exists(destPath) Then
                Directory.CreateDirectory(destPath)
            End If

            Dim sourceFile As String
            For Each sourceFile In Directory.GetFiles(sourcePath)

                Dim dest As String = Path.Combine(destPath, Path.GetFileName(sourceFile))
                File.Move(sourceFile, dest)
            Next

            Dim folder As String
            For Each folder In Directory.GetDirectories(sourcePath)

                Dim dest As String = Path.Combine(destPath, Path.GetFileName(folder))
                CopyDirectory(folder, dest)
            Next
        End Sub

        Public Sub Rename(ByVal NewName As String, Optional ByVal MoveFiles As Boolean = True)
            ' Captured before folder_name changes, because PathFull is derived from the name.
            Dim oldPath As String = Me.PathFull
            ' The row is renamed even when MoveFiles is False or the directory move fails.
            Me.folder_name = NewName

            ' Rename the sync directory
            Select Case Me.folder_type
                Case TypeOfBookmark.IE
                    Try
                        If MoveFiles Then
                            Dim strNewPath As String = Me.PathFull
                            ' When the target already exists, the contents are merged into it and
                            ' the old tree is removed. Otherwise the directory is simply moved.
                            ' A target that differs only in letter case is the folder itself where
                            ' case is ignored; it goes to the move, since the merge would remove it.
                            If Directory.Exists(strNewPath) AndAlso Not String.Equals(oldPath, strNewPath, StringComparison.OrdinalIgnoreCase) Then
                                CopyDirectory(oldPath, Me.PathFull)
                                Directory.Delete(oldPath, True)
                            Else
                                Directory.Move(oldPath, strNewPath)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                ' The row already carries the new name when Firefox or Chrome storage is updated.
                Case TypeOfBookmark.FireFox
                    BookmarkDB.FirefoxFolderUpdate(Me)
                Case TypeOfBookmark.Chrome
                    BookmarkDB.ChromeFolderUpdate(Me)
            End Select

        End Sub
    End Class


End Class
