Imports System.Reflection
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

Public Class ScheduleTests
    Inherits DataTestBase

    ' The schedule timer's fifth tick reloads through frmMain.LoadBookmarks, whose IE cache import
    ' calls wininet.dll: under Mono it returns, and the Favorites loaded at start are still there.
    <Fact>
    Public Sub ScheduleReloadReturnsUnderMonoWithTheFavorites()
        AddFavorite("", "Daily", "http://example.com/Daily")
        WithMainWindow(Sub(form) GetType(frmMain).GetMethod("LoadBookmarks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing))
        Assert.Equal({"http://example.com/Daily"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.url))
    End Sub
End Class
