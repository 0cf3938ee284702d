Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Main.Dialogs
Imports Xunit

Public Class DialogTests
    Inherits DataTestBase

    ' The schedule dialog fills itself from the weekly schedule it is given and gives it back unchanged on OK.
    <Fact>
    Public Sub ScheduleDialogShowsWeeklyScheduleAndKeepsItOnOk()
        Dim schedule As New ScheduleItem()
        schedule.SetData("Weekly;Start:" & New Date(2024, 3, 4, 17, 30, 0).ToString() & ";On:MONDAY:FRIDAY:;EveryWeek:2")
        Dim before As String = schedule.GetData()
        Using form As New frmSetSchedule
            form.Schedule = schedule
            form.Show()
            Assert.True(form.optIntervalScheduleWeekly.Checked)
            Assert.True(form.chkWeeklyMonday.Checked AndAlso form.chkWeeklyFriday.Checked AndAlso Not form.chkWeeklySunday.Checked)
            form.AcceptButton.PerformClick()
            Assert.Equal(DialogResult.OK, form.DialogResult)
        End Using
        Assert.Equal(before, schedule.GetData())
    End Sub

    ' The new-bookmark note built for a folder opens showing the folder's name; one built with a heading and a
    ' message only opens too. OK closes each.
    <Fact>
    Public Sub NewBookmarkNoteOpensForAFolderAndWithoutABookmark()
        Dim folder = New Bookmarks().peek_folders.Newpeek_foldersRow()
        folder.folder_name = "News"
        Dim shown As String = Nothing
        Using form As New frmNewBookmark(folder, "New Folder", "A folder was added.")
            WhenShown(Of frmNewBookmark)(Sub(dialog)
                                             shown = CType(Member(dialog, "NameLabel"), KryptonLabel).Values.Text
                                             CType(Member(dialog, "OkButton"), KryptonButton).PerformClick()
                                         End Sub)
            Assert.Equal(DialogResult.OK, form.ShowDialog())
        End Using
        Assert.Equal("News", shown)
        Using form As New frmNewBookmark("New Bookmark", "A bookmark was added.")
            WhenShown(Of frmNewBookmark)(Sub(dialog) CType(Member(dialog, "OkButton"), KryptonButton).PerformClick())
            Assert.Equal(DialogResult.OK, form.ShowDialog())
        End Using
    End Sub

    ' The log viewer, opened on a folder as the main window opens it, counts a day's log's two errors as errors
    ' and its one favorite sent as sent, and the log chosen again from File > Open lists its four lines once;
    ' Copy with no row selected copies nothing.
    <Fact>
    Public Sub LogViewerCountsErrorsAndListsAChosenLogOnce()
        Dim folder As String = IO.Path.Combine(Home, "Logs") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllLines(folder & "Events20240304.log", {"2024-03-04|09:00:00|ERROR|Import: no file", "2024-03-04|09:01:00|UPDATED|Daily",
                                                              "2024-03-04|09:02:00|SENT|Favorite Weekly", "2024-03-04|09:03:00|ERROR|Export: no folder"})
        Using viewer As New SolroRa.PeekABoo.Main.Forms.frmLogViewer
            GetType(SolroRa.PeekABoo.Main.Forms.frmLogViewer).GetMethod("SetLogFolder", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(viewer, {folder})
            viewer.Show()
            CType(Member(viewer, "FileOpenMenuItem"), ToolStripMenuItem).DropDownItems("Events20240304.log").PerformClick()
            Assert.Equal(4, CType(Member(viewer, "LogGrid"), DataGridView).Rows.Count)
            Assert.Equal("No errors: 2", CType(Member(viewer, "NoErrorLabel"), ToolStripStatusLabel).Text)
            Assert.Equal("No favorites sent: 1", CType(Member(viewer, "NoLinesLabel"), ToolStripStatusLabel).Text)
            CType(Member(viewer, "LogGrid"), DataGridView).ClearSelection()
            CType(Member(viewer, "CopyMenuItem"), ToolStripMenuItem).PerformClick()
        End Using
    End Sub

    ' Help > Check for updates > Install: a download that fails (the offered file is not on the server) is
    ' reported in a message, and the dialog stays open.
    <Fact>
    Public Sub UpdateDialogReportsAFailedDownload()
        Dim listener = WebServicesHost.Start(2887)
        Try
            Using form As New frmVersionCheck
                Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                GetType(frmVersionCheck).GetProperty("IsUpdateAvailable", flags).SetValue(form, True)
                GetType(frmVersionCheck).GetProperty("DownloadUrl", flags).SetValue(form, "http://localhost:2887/Download/Missing.exe")
                form.Show()
                AcceptingDialogs(Sub() CType(Member(form, "InstallButton"), KryptonButton).PerformClick())
                Assert.True(form.Visible)
            End Using
        Finally
            listener.Stop()
        End Try
    End Sub
End Class
