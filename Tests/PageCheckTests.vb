Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

''' <summary>
''' The page checks of the main window (its update workers) over a bookmark to a page file, reached
''' as the schedule reaches them (LoadThumbnails, OnScheduleTick): the key prefixes that the
''' commands test are hidden strings.
''' </summary>
Public Class PageCheckTests
    Inherits DataTestBase

    Private Shared Function Method(ByVal name As String) As MethodInfo
        Return GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>Starts the main window over one bookmark to a page file, runs the test, closes it.</summary>
    Private Sub WithBookmark(ByVal test As Action(Of frmMain, Bookmarks.peek_bookmarksRow, String))
        Dim page As String = Path.Combine(Home, "page.html")
        File.WriteAllText(page, "<p>one</p><p>two</p>")
        AddFavorite("", "Page", New Uri(page).AbsoluteUri)
        WithMainWindow(Sub(form) test(form, BookmarkDB.ds.peek_bookmarks.Single(), page))
    End Sub

    ''' <summary>Waits until the scan worker has finished and its reports have been handled.</summary>
    Private Sub WaitForChecks(ByVal form As frmMain)
        Dim worker As BackgroundWorker = CType(Member(form, "_updateAllBookmarksWorker"), BackgroundWorker)
        Dim until As Date = Now.AddSeconds(30)
        While worker.IsBusy AndAlso Now < until
            Application.DoEvents()
        End While
        Application.DoEvents()
    End Sub

    Private Sub Check(ByVal form As frmMain, ByVal bookmark As Bookmarks.peek_bookmarksRow)
        Method("LoadThumbnails").Invoke(form, New Object() {False, New List(Of Bookmarks.peek_bookmarksRow) From {bookmark}})
        WaitForChecks(form)
    End Sub

    <Fact>
    Public Sub ChecksKeepTheChangedPageNewestFirstAndAnUnchangedOneOnce()
        WithBookmark(Sub(form, bookmark, page)
                         Check(form, bookmark)
                         File.WriteAllText(page, "<p>one</p><p>three</p>")
                         Check(form, bookmark)
                         Dim history = bookmark.Getpeek_update_historyRows()
                         Assert.Equal({"<p>one</p><p>three</p>", "<p>one</p><p>two</p>"}, history.Select(Function(h) h.bookmark_text))
                         Assert.True(bookmark.html_changed_percent > 0)
                         ' The page is kept as a web archive (the one before beside it) and as an image.
                         Assert.Contains("three", System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(File.ReadAllText(bookmark.MHTLMFilename(False)).Split({vbCrLf & vbCrLf}, StringSplitOptions.None)(3))))
                         Assert.True(File.Exists(bookmark.MHTLMFilename(True)) AndAlso File.Exists(bookmark.HTMLImagePage(False)) AndAlso bookmark.mhtlm_capture_started)
                         Assert.NotEmpty(history(0).image_thumbnail_file)
                         Check(form, bookmark)
                         Assert.Equal(2, bookmark.Getpeek_update_historyRows().Length)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TickChecksABookmarkWhoseScheduleIsDue()
        WithBookmark(Sub(form, bookmark, page)
                         Dim schedule As New ScheduleItem With {.ScheduleOption = 0, .ScheduleDailyOption = 0, .ScheduleDailyMinutes = 1, .ScheduleDateStart = Now.AddHours(-1)}
                         bookmark.schedule = schedule.GetData()
                         bookmark.date_last_updated = Now.AddMinutes(-5)
                         Method("OnScheduleTick").Invoke(form, New Object() {Nothing, EventArgs.Empty})
                         WaitForChecks(form)
                         Assert.Single(bookmark.Getpeek_update_historyRows())
                     End Sub)
    End Sub
    <Fact>
    Public Sub ViewChangesBeforeAnyPageIsSavedShowsBothNotices()
        WithBookmark(Sub(form, bookmark, page)
                         ' As Page Changes and the change popup call it; with no saved page the browsers take their notices at once.
                         Method("ShowBookmarks").Invoke(form, New Object() {New List(Of String) From {bookmark.Key}, True})
                         For Each name In {"_currentWebBrowser", "_previousWebBrowser"}
                             Assert.NotEmpty(CType(Member(form, name), SolroRa.WebBrowserEx.Controls.ExtendedWebBrowser).DocumentText)
                         Next
                     End Sub)
    End Sub
End Class
