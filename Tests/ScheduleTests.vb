Imports System.IO
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

Public Class ScheduleTests
    Inherits DataTestBase

    ' The schedule timer's fifth tick reloads through frmMain.LoadBookmarks, whose IE cache import
    ' calls wininet.dll: under Mono it returns, and the Favorites loaded at start are still there.
    <Fact>
    Public Sub ScheduleReloadReturnsUnderMonoWithTheFavorites()
        File.WriteAllText(Path.Combine(Home, "Favorites", "Daily.url"), "[InternetShortcut]" & vbCrLf & "URL=http://example.com/Daily" & vbCrLf)
        KryptonMessageBox.Answer = DialogResult.OK
        Try
            Using form As New frmMain()
                form.Show()
                GetType(frmMain).GetMethod("LoadBookmarks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing)
                form.Close()
            End Using
        Finally
            KryptonMessageBox.Answer = Nothing
        End Try
        Assert.Equal({"http://example.com/Daily"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.url))
    End Sub
End Class
