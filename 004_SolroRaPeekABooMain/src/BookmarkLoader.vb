' Hands each bookmark, folder or status request to its own new background thread, which raises the
' matching event from that thread. Handlers therefore run off the calling thread, and any that
' touch controls must marshal back to the UI thread themselves. Bookmark and folder loads first
' check the cancel flag and return silently once it is set. Status reports skip that check and
' always raise AncestorFolderName. Because every thread is a background thread, a pending load
' does not keep the process alive after the last foreground thread ends.
Imports System.Threading

Public NotInheritable Class BookmarkLoader

    Private m_CancelRequested As Boolean
    Private Shared ReadOnly SyncObject As New Object
    Friend Event AncestorFolderName As StringNotifyHandler
    Friend Event AfterRefreshBookmark As ObjectNotifyHandler
    Friend Event AfterRefreshFolder As ObjectNotifyHandler
    Friend Event RefreshCompleted As ObjectNotifyHandler

    ''' <summary>
    ''' A new thread is started for every call, so several loads can raise their events at once and
    ''' in no fixed order.
    ''' </summary>
    Public Sub LoadBookmarkAsync(ByVal bm As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        Dim t As New Thread(AddressOf BookmarkThreadStart)
        t.IsBackground = True
        t.Start(bm)
    End Sub

    Private Sub BookmarkThreadStart(ByVal bm As Object)
        LoadBookmark(CType(bm, SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow))
    End Sub

    Private Sub LoadBookmark(ByVal bm As SolroRa.PeekABoo.Data.Bookmarks.peek_bookmarksRow)
        If IsCancelRequested() Then
            Return
        End If

        RaiseEvent AfterRefreshBookmark(Me, New BookmarkEventArgs(bm))
    End Sub

    ''' <summary>
    ''' The string passed in is raised unchanged through AncestorFolderName. Cancelling does not
    ''' stop it.
    ''' </summary>
    Public Sub ReportStatusAsync(ByVal hash As String)
        Dim t As New Thread(AddressOf StatusThreadStart)
        t.IsBackground = True
        t.Start(hash)
    End Sub

    Private Sub StatusThreadStart(ByVal hash As Object)
        ReportStatus(CType(hash, String))
    End Sub

    Private Sub ReportStatus(ByVal hash As String)
        RaiseEvent AncestorFolderName(Me, hash)
    End Sub

    Public Sub LoadFolderAsync(ByVal folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow)
        Dim t As New Thread(AddressOf FolderThreadStart)
        t.IsBackground = True
        t.Start(folder)
    End Sub

    Private Sub FolderThreadStart(ByVal folder As Object)
        LoadFolder(CType(folder, SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow))
    End Sub

    Private Sub LoadFolder(ByVal folder As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow)
        If IsCancelRequested() Then
            Return
        End If

        ' Folder loads are raised through AfterRefreshFolder with only the folder row set.
        ' Handlers read the row through GetFolderRow.
        RaiseEvent AfterRefreshFolder(Me, New BookmarkEventArgs(folder))
    End Sub

    ''' <summary>
    ''' Reads m_CancelRequested under the lock. After SetCancelRequested(True), later loads return
    ''' without raising.
    ''' </summary>
    Public Function IsCancelRequested() As Boolean
        SyncLock SyncObject
            Return m_CancelRequested
        End SyncLock
    End Function

    ''' <summary>
    ''' Pass False to let later loads raise their events again. Loads whose check has already passed
    ''' still raise.
    ''' </summary>
    Public Sub SetCancelRequested(ByVal value As Boolean)
        SyncLock SyncObject
            m_CancelRequested = value
        End SyncLock
    End Sub

End Class
