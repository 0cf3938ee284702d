Imports System.IO
Imports System.Reflection
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

Public Class ImportTests
    Inherits DataTestBase

    ' File > Import's compare (Menu_Compare, as the command calls it for a browser's bookmark file) over
    ' Favorites holding Alpha, with a file of Alpha, Gamma and Delta: its question is answered Yes (the
    ' default button) as it shows, its summary OK; the status bar then counts what the database holds.
    <Fact>
    Public Sub ImportAddsOnlyTheBookmarksTheDatabaseLacks()
        AddFavorite("", "Alpha", "http://example.com/Alpha")
        Dim bookmarks As String = Path.Combine(Home, "bookmarks.htm")
        File.WriteAllLines(bookmarks, {"<DL><p>", "<DT><A HREF=""http://example.com/Alpha"">Alpha</A>", "<DT><A HREF=""http://example.com/Gamma"">Gamma</A>", "<DT><A HREF=""http://example.com/Delta"">Delta</A>", "</DL><p>"})
        WithMainWindow(Sub(form)
                           AcceptingDialogs(Sub() GetType(frmMain).GetMethod("Menu_Compare", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {bookmarks, True}))
                           Assert.Equal(BookmarkDB.ds.peek_bookmarks.Count.ToString(), CType(Member(form, "_bookmarksStatusLabel"), ToolStripItem).Text)
                       End Sub)
        Assert.Equal({"Alpha", "Delta", "Gamma"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.bookmark_name).OrderBy(Function(n) n))
    End Sub
End Class
