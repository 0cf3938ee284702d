Imports System.IO
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data.BLL
Imports SolroRa.PeekABoo.Main.Dialogs
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

''' <summary>
''' The main window's bookmark commands, run as a click runs them, over a Favorites folder with the
''' folders News (two bookmarks) and Tools (one).
''' </summary>
Public Class BookmarkEditTests
    Inherits DataTestBase

    Public Sub New()
        For Each item In {({"News", "Daily"}), ({"News", "Weekly"}), ({"Tools", "Calculator"})}
            AddFavorite(item(0), item(1), "http://example.com/" & item(1))
        Next
    End Sub

    Private Shared Function Folder(ByVal name As String) As SolroRa.PeekABoo.Data.Bookmarks.peek_foldersRow
        Return BookmarkDB.ds.peek_folders.First(Function(f) f.RowState <> DataRowState.Deleted AndAlso f.folder_name = name)
    End Function

    ''' <summary>Clicks the dialog's button once the dialog of that type shows.</summary>
    Private Shared Sub ClickWhenShown(Of T As Form)(ByVal button As String)
        WhenShown(Of T)(Sub(dialog) CType(Member(dialog, button), KryptonButton).PerformClick())
    End Sub

    ' New Bookmark opens the dialog; a name, an address (with a port, a hyphen and a query), notes, tags and
    ' the folder Tools chosen in its tree, then OK, write the bookmark's .url file in that folder, count it in
    ' the status bar at once, list that folder's bookmarks and keep its notes and tags.
    <Fact>
    Public Sub NewBookmarkOkWritesItsFileUnderTheChosenFolderWithItsNotesAndTags()
        WithMainWindow(
            Sub(form)
                Dim answer As EventHandler = Nothing
                answer = Sub()
                             Dim dialog As frmAddNewBookmark = Application.OpenForms.OfType(Of frmAddNewBookmark)().FirstOrDefault()
                             If dialog Is Nothing OrElse Not dialog.Visible Then Exit Sub
                             Dim tree As SolroRa.EntrySet.Lists.TreeView = CType(Member(dialog, "trvFolders"), SolroRa.EntrySet.Lists.TreeView)
                             Dim tools As SolroRa.EntrySet.Lists.Node = tree.GetNodeByKey(Folder("Tools").Key)
                             If tools Is Nothing Then Exit Sub
                             RemoveHandler Application.Idle, answer
                             CType(Member(dialog, "txtNewName"), Control).Text = "Weather"
                             CType(Member(dialog, "cmbNewURL"), Control).Text = "http://weather.example.com:8080/fore-cast?city=oslo"
                             CType(Member(dialog, "txtNotes"), Control).Text = "news notes"
                             CType(Member(dialog, "txtTags"), Control).Text = "newstag"
                             tree.SelectedNode = tools
                             CType(Member(dialog, "btnOK"), KryptonButton).PerformClick()
                         End Sub
                AddHandler Application.Idle, answer
                CType(Member(form, "_favoriteNewBookmarkButton"), ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton).PerformClick()
                Assert.Equal("4", CType(Member(form, "_bookmarksStatusLabel"), ToolStripItem).Text)
                Assert.Equal({"Calculator", "Weather"}, ListedNames(form))
                Assert.Equal({"news notes", "newstag"}, {CType(Member(form, "_notesTextBox"), Control).Text, CType(Member(form, "_tagsTextBox"), Control).Text})
            End Sub)
        Assert.True(File.Exists(Path.Combine(Home, "Favorites", "Tools", "Weather.url")))
        BookmarkDB.PeekABooDBClose()
        Dim weather = BookmarkDB.ds.peek_bookmarks.Single(Function(b) b.bookmark_name = "Weather")
        Assert.Equal({"news notes", "newstag"}, {weather.notes, weather.GetTags()})
    End Sub

    ' A bookmark's tags, changed in the Details pane and saved twice in one session, keep the second set.
    <Fact>
    Public Sub TagsSavedTwiceInOneSessionKeepTheSecondSet()
        WithMainWindow(
            Sub(form)
                ListFolder(form, "News")
                CType(Member(form, "_favoriteViewDetailsButton"), ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton).PerformClick()
                Dim list = CType(Member(form, "_linksDataGridView"), DataGridView)
                list.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(2).Value.ToString() = "Daily").Selected = True
                For Each tags In {"news, world", "travel"}
                    CType(Member(form, "_tagsTextBox"), Control).Text = tags
                    CType(Member(form, "_tagsSaveButton"), ButtonSpecAny).PerformClick()
                Next
            End Sub)
        BookmarkDB.PeekABooDBClose()
        Assert.Equal("travel", BookmarkDB.ds.peek_bookmarks.Single(Function(b) b.bookmark_name = "Daily").GetTags())
    End Sub

    ' Two .url files written into News while News is listed, some seconds apart, handed on as the Favorites
    ' watcher hands them (each new-bookmark dialog answered Store It), give both their rows in the list beside
    ' News's others, the first its node in the tree, and no error box.
    <Fact>
    Public Sub UrlWrittenIntoFavoritesGivesItsRowAndNode()
        WithMainWindow(
            Sub(form)
                CType(Member(form, "_shortCutsWatcher"), FileSystemWatcher).EnableRaisingEvents = False
                ListFolder(form, "News")
                For Each name As String In {"Monthly", "Yearly"}
                    ' The watcher asks for a new bookmark only two seconds after the event before.
                    If name = "Yearly" Then Threading.Thread.Sleep(2100)
                    ClickWhenShown(Of frmNewBookmark)("OkButton")
                    AddFavorite("News", name, "http://example.com/" & name)
                    GetType(frmMain).GetMethod("HandleFileSystemChange", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, New FileSystemEventArgs(WatcherChangeTypes.Created, Path.Combine(Home, "Favorites", "News"), name & ".url")})
                Next
                Assert.Equal({"Daily", "Monthly", "Weekly", "Yearly"}, ListedNames(form))
                Assert.NotNull(CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView).GetNodeByKey(BookmarkDB.ds.peek_bookmarks.Single(Function(b) b.bookmark_name = "Monthly").Key))
            End Sub)
        Assert.DoesNotContain("external database", String.Concat(Directory.GetFiles(ConfigHome, "*.log", SearchOption.AllDirectories).Select(AddressOf File.ReadAllText)))
    End Sub

    ' A folder renamed on disk inside another (Work/Disk Made to Work/Disk Renamed), as the Favorites
    ' watcher hands it, takes its own name in the data set and the tree, and keeps its row after a restart.
    <Fact>
    Public Sub FolderRenamedOnDiskInsideAnotherKeepsItsOwnName()
        AddFavorite(Path.Combine("Work", "Disk Made"), "Manual", "http://example.com/manual")
        Dim id As Integer
        WithMainWindow(
            Sub(form)
                CType(Member(form, "_shortCutsWatcher"), FileSystemWatcher).EnableRaisingEvents = False
                Directory.Move(Path.Combine(Home, "Favorites", "Work", "Disk Made"), Path.Combine(Home, "Favorites", "Work", "Disk Renamed"))
                GetType(frmMain).GetMethod("HandleFileRenamed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, New RenamedEventArgs(WatcherChangeTypes.Renamed, Path.Combine(Home, "Favorites"), Path.Combine("Work", "Disk Renamed"), Path.Combine("Work", "Disk Made"))})
                id = Folder("Disk Renamed").folder_id
                Assert.Equal("Disk Renamed", CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView).GetNodeByKey(Folder("Disk Renamed").Key).Text)
            End Sub)
        WithMainWindow(Nothing)
        Assert.Equal(id, Folder("Disk Renamed").folder_id)
    End Sub

    ' Daily cut from the list of News and pasted on Calculator's row, as the Edit tab's Cut and Paste run: the
    ' page image and archive watchers, which the move switches off, are on again after it.
    <Fact>
    Public Sub PastedBookmarkLeavesTheFileWatchersOn()
        WithMainWindow(
            Sub(form)
                CType(Member(form, "_favoriteViewDetailsButton"), ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton).PerformClick()
                Dim list = CType(Member(form, "_linksDataGridView"), DataGridView)
                For Each item In {({"News", "Daily", "_favoriteEditCutButton"}), ({"Tools", "Calculator", "_favoriteEditPasteButton"})}
                    ListFolder(form, item(0))
                    list.ClearSelection()
                    list.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(2).Value.ToString() = item(1)).Selected = True
                    CType(Member(form, item(2)), ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton).PerformClick()
                Next
                Assert.Equal({True, True}, {CType(Member(form, "_imageFilesWatcher"), FileSystemWatcher).EnableRaisingEvents, CType(Member(form, "_mhtmlFilesWatcher"), FileSystemWatcher).EnableRaisingEvents})
            End Sub)
    End Sub

    ' News/Daily.url renamed on disk to "Daily Digest.URL", as the Favorites watcher hands it, gives the
    ' bookmark the name without its extension, in the data set and the tree.
    <Fact>
    Public Sub BookmarkRenamedOnDiskToAnUpperCaseExtensionTakesTheNewName()
        WithMainWindow(
            Sub(form)
                CType(Member(form, "_shortCutsWatcher"), FileSystemWatcher).EnableRaisingEvents = False
                File.Move(Path.Combine(Home, "Favorites", "News", "Daily.url"), Path.Combine(Home, "Favorites", "News", "Daily Digest.URL"))
                GetType(frmMain).GetMethod("HandleFileRenamed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, New RenamedEventArgs(WatcherChangeTypes.Renamed, Path.Combine(Home, "Favorites"), Path.Combine("News", "Daily Digest.URL"), Path.Combine("News", "Daily.url"))})
                Dim digest = BookmarkDB.ds.peek_bookmarks.Single(Function(b) b.bookmark_name = "Daily Digest")
                Assert.Equal("Daily Digest", CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView).GetNodeByKey(digest.Key).Text)
            End Sub)
    End Sub

    ' Deleting the folder News (answered Yes) takes its two bookmarks' rows out too, in the data set and
    ' in the database.
    <Fact>
    Public Sub DeletingAFolderRemovesItsBookmarksRows()
        WithMainWindow(
            Sub(form)
                ClickWhenShown(Of frmBookmarkDelete)("YesButton")
                Dim tree As SolroRa.EntrySet.Lists.TreeView = CType(Member(form, "_bookmarksTreeView"), SolroRa.EntrySet.Lists.TreeView)
                tree.SelectedNode = tree.GetNodeByKey(Folder("News").Key)
                CType(Member(form, "_favoriteDeleteButton"), ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton).PerformClick()
                Application.DoEvents()
            End Sub)
        Assert.False(Directory.Exists(Path.Combine(Home, "Favorites", "News")))
        Assert.Equal({"Calculator"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.bookmark_name))
        BookmarkDB.PeekABooDBClose()
        Assert.Equal({"Calculator"}, BookmarkDB.ds.peek_bookmarks.Select(Function(b) b.bookmark_name))
    End Sub
End Class
