Imports System.IO
Imports System.Reflection
Imports ComponentFactory.Krypton.Ribbon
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

    ' A due update schedule's tick runs LoadThumbnails, whose browser filter (a hidden string) fails here: the
    ' timer's exception goes to the program's OnThreadException, which logs it, and the window runs on.
    <Fact>
    Public Sub DueScheduleTickLogsItsErrorAndTheWindowRunsOn()
        AddFavorite("", "Daily", "http://example.com/Daily")
        WithMainWindow(Sub(form)
                           Dim settings = GetType(frmMain).Assembly.GetType("SolroRa.PeekABoo.Main.My.MySettings").GetProperty("Default").GetValue(Nothing, Nothing)
                           CType(settings, System.Configuration.ApplicationSettingsBase)("Update_Default_Schedule_Check") = "Daily;Start:01/01/2009 05:00:00;On:Minutes:1"
                           Dim timer = Member(form, "_scheduleUpdateTimer")
                           timer.GetType().GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, {EventArgs.Empty})
                           Assert.True(form.Visible AndAlso CType(Member(form, "_optionsToolsReindexButton"), KryptonRibbonGroupButton).Enabled)
                       End Sub)
        Assert.Contains("OnScheduleTick", String.Concat(Directory.GetFiles(ConfigHome, "*.log", SearchOption.AllDirectories).Select(AddressOf File.ReadAllText)))
    End Sub
End Class
