Imports System.IO
Imports SolroRa.PeekABoo.Common
Imports Xunit

Public Class CommonTests
    ' Favorite's paths use backslashes as on Windows; MONO_IOMAP=all maps them.
    Private ReadOnly folder As String = Path.GetTempPath() & Path.GetRandomFileName() & "\Favorites"

    <Fact>
    Public Sub ShortcutWrittenAndReadBackKeepsUrlAndName()
        Dim file = folder & "\Example Site.url"
        Dim fav As New Favorite With {.URL = "http://www.example.com/news/"}
        fav.URLWriteFile(file)
        Dim back As New Favorite(file)
        Assert.Equal("http://www.example.com/news/", back.URL)
        Assert.Equal("Example Site", back.Name)
        Assert.Equal("example.com", back.WebSite)
    End Sub

    <Fact>
    Public Sub FileWithoutShortcutIsRefused()
        Directory.CreateDirectory(folder)
        Dim file = folder & "\Notes.url"
        IO.File.WriteAllText(file, "[Notes]" & vbCrLf & "URL=http://example.com/" & vbCrLf)
        Assert.Throws(Of InvalidDataException)(Function() New Favorite(file))
    End Sub
End Class
