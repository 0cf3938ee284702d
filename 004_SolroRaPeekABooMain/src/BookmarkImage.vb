Imports System.IO
Imports System.Runtime.CompilerServices
Imports SolroRa.PeekABoo.Data.Bookmarks

''' <summary>
''' The page preview of a bookmark, the picture kept at its HTMLImagePage path.
''' </summary>
Friend Module BookmarkImage

    ''' <summary>
    ''' The preview scaled to width x height, or to fit inside it when keepAspect is set; the
    ''' callback is handed on to Image.GetThumbnailImage. Without a saved preview the picture is
    ''' blank.
    ''' </summary>
    <Extension()>
    Friend Function GetHTMLImage(ByVal bookmark As peek_bookmarksRow, ByVal width As Integer, ByVal height As Integer, ByVal callback As Image.GetThumbnailImageAbort, ByVal keepAspect As Boolean) As Image
        Dim path As String = bookmark.HTMLImagePage(False)
        If Not File.Exists(path) Then Return New Bitmap(Math.Max(1, width), Math.Max(1, height))
        ' Read through memory so the file stays free for the next capture.
        Using stream As New MemoryStream(File.ReadAllBytes(path)), page As Image = Image.FromStream(stream)
            If keepAspect Then
                Dim scale As Double = Math.Min(width / page.Width, height / page.Height)
                width = CInt(page.Width * scale)
                height = CInt(page.Height * scale)
            End If
            Return page.GetThumbnailImage(Math.Max(1, width), Math.Max(1, height), callback, IntPtr.Zero)
        End Using
    End Function

End Module
