''' <summary>
''' Carries either a bookmark row or a folder row to event handlers. Each constructor fills only one
''' of the two, so the other getter returns Nothing until its setter is called. BookmarkLoader
''' raises it through AfterRefreshBookmark with the bookmark row and through AfterRefreshFolder with
''' the folder row.
''' </summary>
Public NotInheritable Class BookmarkEventArgs
    Inherits EventArgs

    Public Sub New(ByVal bm As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        Me.m_Bookmark = bm
    End Sub

    Public Sub New(ByVal folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow)
        Me.m_Folder = folder
    End Sub

    Public Function GetBookmarkRow() As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow
        Return Me.m_Bookmark
    End Function

    Public Sub SetBookmarkRow(ByVal value As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        Me.m_Bookmark = value
    End Sub
    Private m_Bookmark As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow

    Public Function GetFolderRow() As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow
        Return Me.m_Folder
    End Function

    Public Sub SetFolderRow(ByVal value As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow)
        Me.m_Folder = value
    End Sub
    Private m_Folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow

End Class
