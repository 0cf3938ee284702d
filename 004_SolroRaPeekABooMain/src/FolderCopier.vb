''' <summary>
''' Copies one folder tree to a destination and can delete the source afterwards. The source,
''' destination and delete flag must be set before Run is called. Run makes one recursive copy and
''' then raises either Finished or UpdateStatus with the error message, never both.
''' </summary>
Friend NotInheritable Class FolderCopier

    Friend Delegate Sub ErrorHandler(ByVal Message As String)
    Friend Delegate Sub CompletedHandler()

    Friend Event UpdateStatus As ErrorHandler
    Friend Event Finished As CompletedHandler

    Private m_DeleteSource As Boolean
    Private m_DestinationPath As String
    Private m_SourcePath As String

    Private Sub DoCopy(ByVal SourceFolder As String, ByVal DestFolder As String)

        ' A trailing separator is added so file names can be appended directly. An empty
        ' destination makes Substring throw, which Run reports through UpdateStatus.
        If Not DestFolder.Substring(DestFolder.Length() - 1, 1) = System.IO.Path.DirectorySeparatorChar Then
            DestFolder &= System.IO.Path.DirectorySeparatorChar
        End If

        ' A missing source copies nothing, and Run still raises Finished.
        If System.IO.Directory.Exists(SourceFolder) Then
            System.IO.Directory.CreateDirectory(DestFolder)
            Dim arr() As String = System.IO.Directory.GetFileSystemEntries(SourceFolder)
            Dim tmp As String
            For Each tmp In arr
                If System.IO.Directory.Exists(tmp) Then
                    System.IO.Directory.CreateDirectory(DestFolder & System.IO.Path.GetFileName(tmp))
                    DoCopy(tmp, DestFolder & System.IO.Path.GetFileName(tmp))
                Else
                    ' A file that cannot be copied (a path too long, for one) throws, so the copy stops
                    ' before its folder is deleted. Existing target files are overwritten.
                    System.IO.File.Copy(tmp, DestFolder & System.IO.Path.GetFileName(tmp), True)
                End If
            Next
            ' Deletion runs per folder once its own entries are copied, so nested folders are
            ' deleted in the recursive calls before their parent. A failed delete is ignored and
            ' the copy still counts as finished.
            If GetDeleteSource() Then
                Try
                    System.IO.Directory.Delete(SourceFolder, True)
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    Friend Sub Run()
        Try
            DoCopy(m_SourcePath, m_DestinationPath)
            RaiseEvent Finished()
        Catch ex As Exception
            RaiseEvent UpdateStatus(ex.Message)
        End Try
    End Sub

    Public Function GetDeleteSource() As Boolean
        Return m_DeleteSource
    End Function

    Public Sub SetDeleteSource(ByVal value As Boolean)
        m_DeleteSource = value
    End Sub

    Friend Function GetDestinationPath() As String
        Return m_DestinationPath
    End Function

    Friend Sub SetDestinationPath(ByVal value As String)
        m_DestinationPath = value
    End Sub

    Friend Function GetSourcePath() As String
        Return m_SourcePath
    End Function

    Friend Sub SetSourcePath(ByVal value As String)
        m_SourcePath = value
    End Sub
End Class
