Imports System.IO
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Data.BLL
Imports Xunit

Public Class BookmarkDBTests
    Inherits DataTestBase

    Private ReadOnly Favorites As String = Path.Combine(Home, "Favorites")

    Public Sub New()
        DAL.BookMarkDB.DatabaseVerify()
    End Sub

    Private Shared Sub WriteUrl(ByVal file As String, ByVal url As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "[InternetShortcut]" & vbCrLf & "URL=" & url & vbCrLf)
    End Sub

    Private Shared Function Named(ByVal folders As IEnumerable(Of Bookmarks.peek_foldersRow), ByVal name As String) As Bookmarks.peek_foldersRow
        Return folders.Single(Function(f) f.folder_name = name)
    End Function

    <Fact>
    Public Sub FavouritesInTwoFoldersLoadAsFoldersAndBookmarks()
        WriteUrl(Path.Combine(Favorites, "Site A.url"), "http://a.example.com/")
        WriteUrl(Path.Combine(Favorites, "News", "Site B.url"), "http://b.example.com/")
        BookmarkDB.LoadBookmarks(True)
        Dim news = Named(BookmarkDB.GetFoldersByKey(BookmarkDB.RootID_IE), "News")
        Assert.Equal("http://a.example.com/", BookmarkDB.GetBookmarksByKey(BookmarkDB.RootID_IE).Single.url)
        Assert.Equal("Site B", BookmarkDB.GetBookmarksByKey(news.Key).Single.bookmark_name)
    End Sub

    <Fact>
    Public Sub BookmarkAddedRenamedAndDeletedReachesDatabaseAndUrlFile()
        BookmarkDB.LoadBookmarks(True)
        Dim folderId = BookmarkDB.CreateNewFolder("News", Environment.MachineName, 0, 0)
        Assert.True(Directory.Exists(Path.Combine(Favorites, "News")))
        Dim bookmark = Filled(BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow)
        bookmark.bookmark_name = "Site"
        bookmark.file_name = "Site.url"
        bookmark.url = "http://site.example.com/"
        bookmark.folder_id = folderId
        bookmark.computer_name = Environment.MachineName.ToLower
        BookmarkDB.ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
        bookmark.Add()
        BookmarkDB.UpdateDS()
        Assert.Contains("URL=http://site.example.com/", File.ReadAllText(Path.Combine(Favorites, "News", "Site.url")))
        Assert.Equal("Site", Sql(DAL.BookMarkDB.DBFileName, "SELECT bookmark_name FROM peek_bookmarks WHERE url = 'http://site.example.com/'"))

        bookmark.Rename("Renamed")
        BookmarkDB.UpdateDS()
        Assert.True(File.Exists(Path.Combine(Favorites, "News", "Renamed.url")))
        Assert.False(File.Exists(Path.Combine(Favorites, "News", "Site.url")))
        Assert.Equal("Renamed", Sql(DAL.BookMarkDB.DBFileName, "SELECT bookmark_name FROM peek_bookmarks WHERE url = 'http://site.example.com/'"))

        bookmark.Delete(True)
        BookmarkDB.UpdateDS()
        Assert.False(File.Exists(Path.Combine(Favorites, "News", "Renamed.url")))
        Assert.Equal(0L, Sql(DAL.BookMarkDB.DBFileName, "SELECT COUNT(*) FROM peek_bookmarks"))
    End Sub

    <Fact>
    Public Sub FirefoxAndChromeFilesLoadAndTakeANewBookmark()
        Dim profile = Path.Combine(ConfigHome, "Mozilla", "Firefox")
        Dim places = Path.Combine(profile, "Profiles", "test.default", "places.sqlite")
        Directory.CreateDirectory(Path.GetDirectoryName(places))
        File.WriteAllText(Path.Combine(profile, "profiles.ini"), "[General]" & vbCrLf & "StartWithLastProfile=1" & vbCrLf & vbCrLf & "[Profile0]" & vbCrLf & "Name=default" & vbCrLf & "Path=Profiles/test.default" & vbCrLf)
        Sql(places, "CREATE TABLE moz_places (id INTEGER PRIMARY KEY, url LONGVARCHAR, title LONGVARCHAR, rev_host LONGVARCHAR, visit_count INTEGER DEFAULT 0, hidden INTEGER DEFAULT 0 NOT NULL, typed INTEGER DEFAULT 0 NOT NULL, frecency INTEGER DEFAULT -1 NOT NULL, last_visit_date INTEGER);" &
            "CREATE TABLE moz_bookmarks (id INTEGER PRIMARY KEY, type INTEGER, fk INTEGER DEFAULT NULL, parent INTEGER, position INTEGER, title LONGVARCHAR, keyword_id INTEGER, folder_type TEXT, dateAdded INTEGER, lastModified INTEGER);" &
            "INSERT INTO moz_places (id, url, title) VALUES (1, 'https://www.mozilla.org/', 'Mozilla');" &
            "INSERT INTO moz_bookmarks (id, type, fk, parent, position, title) VALUES (1, 2, NULL, 0, 0, ''), (2, 2, NULL, 1, 0, 'Bookmarks Menu'), (3, 1, 1, 2, 0, 'Mozilla')")
        ' The files lie where the code looks for them, under the names it gives.
        Dim chrome = Path.Combine(DataHome, "Google", "Chrome", "User Data", "Default", "bookmarks")
        Directory.CreateDirectory(Path.GetDirectoryName(chrome))
        File.WriteAllText(chrome, "{""checksum"": """", ""version"": 1, ""roots"": {""bookmark_bar"": {""id"": ""1"", ""name"": ""Bookmarks bar"", ""type"": ""folder"", ""children"": [{""id"": ""4"", ""name"": ""Chromium"", ""type"": ""url"", ""url"": ""https://www.chromium.org/""}]}, ""other"": {""id"": ""2"", ""name"": ""Other bookmarks"", ""type"": ""folder"", ""children"": []}}}")

        BookmarkDB.LoadBookmarks(True)
        Dim menu = Named(BookmarkDB.GetFoldersByKey(BookmarkDB.RootID_Firefox), "Bookmarks Menu")
        Assert.Equal("https://www.mozilla.org/", BookmarkDB.GetBookmarksByKey(menu.Key).Single.url)
        Dim bar = Named(BookmarkDB.GetFoldersByKey(BookmarkDB.RootID_Chrome), "Bookmarks bar")
        Assert.Equal("Chromium", BookmarkDB.GetBookmarksByKey(bar.Key).Single.bookmark_name)

        For Each folder In {menu, bar}
            Dim bookmark = Filled(BookmarkDB.ds.peek_bookmarks.Newpeek_bookmarksRow)
            bookmark.bookmark_name = "Added"
            bookmark.url = "http://added.example.com/"
            bookmark.bookmark_type = folder.folder_type
            bookmark.folder_id = folder.folder_id
            bookmark.computer_name = folder.computer_name
            BookmarkDB.ds.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
            bookmark.Add()
        Next
        BookmarkDB.UpdateDS()
        Assert.Equal("http://added.example.com/", Sql(places, "SELECT p.url FROM moz_bookmarks b JOIN moz_places p ON p.id = b.fk WHERE b.parent = 2 AND b.title = 'Added'"))
        Assert.Matches("""name"": ""Added"",\s+""type"": ""url"",\s+""url"": ""http://added.example.com/""", File.ReadAllText(chrome))
    End Sub

    ' Renaming a folder and then a bookmark in it before the two are saved (as the rename command
    ' does for a folder and a bookmark selected together) moves the bookmark's file in the renamed
    ' folder.
    <Fact>
    Public Sub BookmarkRenamedInAFolderRenamedBeforeTheSaveMovesItsFile()
        WriteUrl(Path.Combine(Favorites, "News", "Site.url"), "http://site.example.com/")
        BookmarkDB.LoadBookmarks(True)
        Dim news = Named(BookmarkDB.GetFoldersByKey(BookmarkDB.RootID_IE), "News")
        Dim bookmark = BookmarkDB.GetBookmarksByKey(news.Key).Single
        news.Rename("Daily News")
        bookmark.Rename("Renamed")
        BookmarkDB.UpdateDS()
        Assert.True(File.Exists(Path.Combine(Favorites, "Daily News", "Renamed.url")))
        Assert.False(File.Exists(Path.Combine(Favorites, "Daily News", "Site.url")))
    End Sub

    ' A save that fails (its deleted bookmark was already gone from the database) is rolled back, so
    ' that after a reload the next save reaches the database.
    <Fact>
    Public Sub SaveAfterAFailedSaveReachesDatabase()
        WriteUrl(Path.Combine(Favorites, "Site A.url"), "http://a.example.com/")
        WriteUrl(Path.Combine(Favorites, "Site B.url"), "http://b.example.com/")
        BookmarkDB.LoadBookmarks(True)
        Sql(DAL.BookMarkDB.DBFileName, "DELETE FROM peek_bookmarks WHERE url = 'http://a.example.com/'")
        BookmarkDB.ds.peek_bookmarks.Single(Function(b) b.url = "http://a.example.com/").Delete(False)
        Assert.Throws(Of DBConcurrencyException)(Sub() BookmarkDB.UpdateDS())

        BookmarkDB.LoadBookmarks(False)
        BookmarkDB.ds.peek_bookmarks.Single.Rename("Renamed")
        BookmarkDB.UpdateDS()
        Assert.Equal("Renamed", Sql(DAL.BookMarkDB.DBFileName, "SELECT bookmark_name FROM peek_bookmarks"))
    End Sub
End Class
