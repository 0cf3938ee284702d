Imports SolroRa.PeekABoo.Data.BLL
Imports Xunit

Public Class StartupTests
    Inherits DataTestBase

    ' The main window's start-up as the program runs it (Load runs OnFormLoad and InitializeMainWindow),
    ' then its closing, over a Favorites folder with bookmarks in two folders.
    <Fact>
    Public Sub StartUpLoadsTheFavoritesFolders()
        For Each item In {({"News", "Daily"}), ({"News", "Weekly"}), ({"Tools", "Calculator"})}
            AddFavorite(item(0), item(1), "http://example.com/" & item(1))
        Next
        WithMainWindow(Nothing)
        Assert.Equal({"News", "Tools"}, BookmarkDB.ds.peek_folders.Select(Function(f) f.folder_name).Where(Function(n) n <> "").OrderBy(Function(n) n))
        Assert.Equal({"Calculator", "Daily", "Weekly"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.bookmark_name).OrderBy(Function(n) n))
    End Sub
End Class
