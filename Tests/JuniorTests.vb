Imports System.IO
Imports Devart.Data.SQLite
Imports Ionic.Zip
Imports Solrora.PeekABoo.Junior
Imports SolroRa.PeekABoo.Data
Imports Xunit

Public Class JuniorTests
    Inherits DataTestBase
    ' The tray program's start-up as it runs: frmMain finds the collection (a folder holding Bookmarks_3.pkv, a zip
    ' with Bookmarks.db) in its data folder, loads it and builds the panel's bookmark menu by folders.
    <Fact>
    Public Sub PanelListsTheCollectionsBookmarksUnderTheirFolders()
        Dim temp = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(temp)
        Environment.SetEnvironmentVariable("TEMP", temp)
        Using form As New frmMain
            Dim collection = Path.Combine(form.GetDataDirectory(), "junior-pc")
            Try
                MakeCollection(Path.Combine(temp, "made.db"), collection)
                form.Show()
                Dim panel = DirectCast(Member(form, "mForm_ViewMenu"), SearchPanel)
                Dim local = DirectCast(panel.mnuBookmarks.Items("root_local"), ToolStripMenuItem)
                Dim folders = local.DropDownItems.OfType(Of ToolStripMenuItem).ToDictionary(Function(i) i.Text.Trim, Function(i) i.DropDownItems.OfType(Of BookmarkMenuItem).Select(Function(b) b.Text.Trim).ToArray)
                Assert.Equal({"News", "Tools"}, folders.Keys.OrderBy(Function(k) k))
                Assert.Equal({"Daily Paper", "Weekly Review"}, folders("News").Take(2))
                Assert.Equal("Calculator", folders("Tools").First)
            Finally
                form.ExitApplication()
                Directory.Delete(collection, True)
            End Try
        End Using
    End Sub

    ' Sort By > A to Z for a collection of another computer: the bookmark goes under its letter's menu, and one
    ' whose name has no letter ("2024") is listed too.
    <Fact>
    Public Sub AtoZPutsAnotherComputersBookmarkUnderItsLetter()
        Dim temp = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(temp)
        Environment.SetEnvironmentVariable("TEMP", temp)
        Using form As New frmMain
            Dim collection = Path.Combine(form.GetDataDirectory(), "junior-pc")
            Dim panel As SearchPanel = Nothing
            Try
                MakeCollection(Path.Combine(temp, "made.db"), collection, "INSERT INTO peek_bookmarks (bookmark_name, bookmark_type, computer_name, file_name, folder_id, url) VALUES ('2024', 0, 'junior-pc', 'y.url', 2, 'http://news.example/2024')")
                form.Show()
                panel = DirectCast(Member(form, "mForm_ViewMenu"), SearchPanel)
                panel.mrbSortByAtoZListing.PerformClick()
                Dim letter = panel.mnuBookmarks.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text.Trim = "W")
                Assert.Contains("Weekly Review", letter.DropDownItems.OfType(Of BookmarkMenuItem).Select(Function(b) b.Text.Trim))
                Assert.Contains("2024", panel.mnuBookmarks.Items.OfType(Of BookmarkMenuItem).Select(Function(b) b.Text.Trim))
            Finally
                If panel IsNot Nothing Then panel.mrbSortByFolder.PerformClick()
                form.ExitApplication()
                Directory.Delete(collection, True)
            End Try
        End Using
    End Sub

    ' With no collection beside it, the start shows its box and goes on with the local item: the menu lists the
    ' bookmarks of the Favorites folder under their folders.
    <Fact>
    Public Sub StartWithoutCollectionListsTheLocalBookmarks()
        AddFavorite("News", "Daily Paper", "http://news.example/daily")
        AddFavorite("Tools", "Calculator", "http://tools.example/calc")
        ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Answer = DialogResult.OK
        Using form As New frmMain
            Try
                form.Show()
                Dim local = DirectCast(DirectCast(Member(form, "mForm_ViewMenu"), SearchPanel).mnuBookmarks.Items("root_local"), ToolStripMenuItem)
                Dim folders = local.DropDownItems.OfType(Of ToolStripMenuItem).ToDictionary(Function(i) i.Text.Trim, Function(i) i.DropDownItems.OfType(Of BookmarkMenuItem).First.Text.Trim)
                Assert.Equal({"Daily Paper", "Calculator"}, {folders("News"), folders("Tools")})
            Finally
                ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Answer = Nothing
                form.ExitApplication()
            End Try
        End Using
    End Sub

    Private Shared Sub MakeCollection(ByVal db As String, ByVal collection As String, ByVal ParamArray moreSql() As String)
        DAL.BookMarkDB.DBFileName = db
        DAL.BookMarkDB.DatabaseVerify()
        Using conn As New SQLiteConnection("Data Source=" & db)
            conn.Open()
            For Each strSql In {"INSERT INTO peek_folders (folder_id, computer_name, folder_name, folder_type, parent_id) VALUES (1, 'junior-pc', '', 0, 0), (2, 'junior-pc', 'News', 0, 1), (3, 'junior-pc', 'Tools', 0, 1)",
                             "INSERT INTO peek_bookmarks (bookmark_name, bookmark_type, computer_name, file_name, folder_id, url) VALUES ('Weekly Review', 0, 'junior-pc', 'w.url', 2, 'http://news.example/weekly'), ('Daily Paper', 0, 'junior-pc', 'd.url', 2, 'http://news.example/daily'), ('Calculator', 0, 'junior-pc', 'c.url', 3, 'http://tools.example/calc')"}.Concat(moreSql)
                Using cmd As New SQLiteCommand(strSql, conn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Directory.CreateDirectory(collection)
        Using zip As New ZipFile
            zip.AddFile(db, "").FileName = "Bookmarks.db"
            zip.Save(Path.Combine(collection, "Bookmarks_3.pkv"))
        End Using
    End Sub
End Class
