Imports System.IO
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports Devart.Data.SQLite
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Main.Forms
Imports Xunit

' The data layer and other tests set the user folders through environment variables, which the whole
' process shares: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own database file and home (Favorites) folder. The configuration and data
''' folders (where Firefox's and Chrome's files are looked for) stay the same for the run, since the
''' data layer reads them once; a test's browser files there are removed after it.
''' </summary>
Public MustInherit Class DataTestBase
    Implements IDisposable
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected Shared ReadOnly ConfigHome As String = Path.Combine(Root, "config")
    Protected Shared ReadOnly DataHome As String = Path.Combine(Root, "data")
    Protected ReadOnly Home As String = Path.Combine(Root, Path.GetRandomFileName())
    Private ReadOnly saved As New Dictionary(Of String, String)

    Protected Sub New()
        For Each pair In New Dictionary(Of String, String) From {{"XDG_CONFIG_HOME", ConfigHome}, {"XDG_DATA_HOME", DataHome}, {"HOME", Home}}
            saved(pair.Key) = Environment.GetEnvironmentVariable(pair.Key)
            Environment.SetEnvironmentVariable(pair.Key, pair.Value)
        Next
        Directory.CreateDirectory(Path.Combine(Home, "Favorites"))
        BLL.BookmarkDB.PeekABooDBClose()
        DAL.BookMarkDB.DBFileName = Path.Combine(Home, "Peek-A-Boo.Data")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The programs' exits end with Application.Exit, whose quit message would end the next test's modal dialog at once.
        Application.DoEvents()
        BLL.BookmarkDB.PeekABooDBClose()
        For Each folder In {ConfigHome, DataHome}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        For Each pair In saved
            Environment.SetEnvironmentVariable(pair.Key, pair.Value)
        Next
    End Sub

    ''' <summary>
    ''' Writes a favourite (an Internet Explorer .url file) into a folder of the Favorites folder ("" for
    ''' the Favorites folder itself).
    ''' </summary>
    Protected Sub AddFavorite(ByVal folder As String, ByVal name As String, ByVal url As String)
        Directory.CreateDirectory(Path.Combine(Home, "Favorites", folder))
        File.WriteAllText(Path.Combine(Home, "Favorites", folder, name & ".url"), "[InternetShortcut]" & vbCrLf & "URL=" & url & vbCrLf)
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does (Show runs its Load), runs the job on it and
    ''' closes it; its message boxes are answered OK.
    ''' </summary>
    Protected Shared Sub WithMainWindow(ByVal job As Action(Of frmMain))
        KryptonMessageBox.Answer = DialogResult.OK
        Try
            Using form As New frmMain()
                form.Show()
                job?.Invoke(form)
                form.Close()
            End Using
        Finally
            KryptonMessageBox.Answer = Nothing
        End Try
    End Sub

    ''' <summary>Answers the dialog of that type once it shows.</summary>
    Protected Shared Sub WhenShown(Of T As Form)(ByVal answerDialog As Action(Of T))
        Dim answer As EventHandler = Nothing
        answer = Sub()
                     Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                     If dialog Is Nothing OrElse Not dialog.Visible Then Exit Sub
                     RemoveHandler Application.Idle, answer
                     answerDialog(dialog)
                 End Sub
        AddHandler Application.Idle, answer
    End Sub

    ''' <summary>
    ''' Runs the job while each modal dialog that shows is answered with its accept button.
    ''' </summary>
    Protected Shared Sub AcceptingDialogs(ByVal job As Action)
        Using answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing).ToList()
                                            dialog.AcceptButton.PerformClick()
                                        Next
                                    End Sub
            answer.Start()
            job()
        End Using
    End Sub

    ''' <summary>Lists the bookmarks of the folder of that name in the main window (its LoadFolder).</summary>
    Protected Shared Sub ListFolder(ByVal form As frmMain, ByVal name As String)
        GetType(frmMain).GetMethod("LoadFolder", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {BLL.BookmarkDB.ds.peek_folders.First(Function(f) f.RowState <> DataRowState.Deleted AndAlso f.folder_name = name).Key})
    End Sub

    ''' <summary>The names of the bookmarks in the main window's list, in alphabetical order.</summary>
    Protected Shared Function ListedNames(ByVal form As frmMain) As String()
        Return CType(Member(form, "_linksDataGridView"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(2).Value.ToString()).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>
    ''' A property or field of a form by its name, public or not (the forms keep their controls to
    ''' themselves).
    ''' </summary>
    Protected Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim prop As PropertyInfo = owner.GetType().GetProperty(name, flags)
        Return If(prop IsNot Nothing, prop.GetValue(owner), owner.GetType().GetField(name, flags).GetValue(owner))
    End Function

    ''' <summary>
    ''' Gives every column a plain value (empty text, zero, False, now) so the row can be written.
    ''' </summary>
    Protected Shared Function Filled(Of T As DataRow)(ByVal row As T) As T
        For Each col As DataColumn In row.Table.Columns
            If col.AutoIncrement Then Continue For
            row(col) = If(col.DataType Is GetType(String), "", If(col.DataType Is GetType(Date), CObj(Now), If(col.DataType Is GetType(Byte()), New Byte() {}, Activator.CreateInstance(col.DataType))))
        Next
        Return row
    End Function

    Protected Shared Function Sql(ByVal file As String, ByVal text As String) As Object
        Using conn As New SQLiteConnection("Data Source=" & file)
            conn.Open()
            Return New SQLiteCommand(text, conn).ExecuteScalar
        End Using
    End Function
End Class

Public Class DataTests
    Inherits DataTestBase

    <Fact>
    Public Sub NewDatabaseKeepsFolderAndBookmarkWrittenThroughAdapters()
        DAL.BookMarkDB.DatabaseVerify()
        Dim data As New Bookmarks
        Dim folder = Filled(data.peek_folders.Newpeek_foldersRow)
        folder.folder_name = "News"
        folder.computer_name = "pc1"
        data.peek_folders.Addpeek_foldersRow(folder)
        Dim folderId = DAL.BookMarkDB.UpdateFolder(folder, DataRowState.Added)
        Dim bookmark = Filled(data.peek_bookmarks.Newpeek_bookmarksRow)
        bookmark.bookmark_name = "Example"
        bookmark.url = "http://example.com/"
        bookmark.folder_id = folderId
        bookmark.date_last_visited = New Date(2020, 5, 6, 7, 8, 9)
        data.peek_bookmarks.Addpeek_bookmarksRow(bookmark)
        Dim bookmarkId = DAL.BookMarkDB.UpdateBookmark(bookmark)
        ' A changed row goes through the adapter's Update, whose icon and location come in its own order.
        bookmark.AcceptChanges()
        bookmark.web_site_location = "Reading"
        bookmark.web_site_icon = New Byte() {1, 2, 3}
        DAL.BookMarkDB.UpdateBookmark(bookmark)

        BLL.BookmarkDB.LoadBookmarks(False)
        Dim back = BLL.BookmarkDB.ds.peek_bookmarks.FindBybookmark_id(bookmarkId)
        Assert.Equal("News", back.peek_foldersRow.folder_name)
        Assert.Equal("pc1", back.peek_foldersRow.computer_name)
        Assert.Equal("http://example.com/", back.url)
        Assert.Equal(New Date(2020, 5, 6, 7, 8, 9), back.date_last_visited)
        Assert.Equal("Reading", back.web_site_location)
        Assert.Equal(New Byte() {1, 2, 3}, back.web_site_icon)
    End Sub

    <Fact>
    Public Sub DatabaseVerifyAddsMissingColumnAndTables()
        Sql(DAL.BookMarkDB.DBFileName, "CREATE TABLE peek_tags (tags_id integer PRIMARY KEY AUTOINCREMENT NOT NULL, bookmark_id integer)")
        DAL.BookMarkDB.DatabaseVerify()
        BLL.BookmarkDB.PeekABooDBClose()
        Assert.Equal(0L, Sql(DAL.BookMarkDB.DBFileName, "SELECT COUNT(tag) FROM peek_tags"))
        Assert.Equal(0L, Sql(DAL.BookMarkDB.DBFileName, "SELECT COUNT(*) FROM peek_bookmarks"))
    End Sub
End Class
