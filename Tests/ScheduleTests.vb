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

    ' A repeating schedule is checked against its last run, which lies at or after its start time; each
    ' runs again on its next day, weekday, week or month. A weekly check last run in December runs in
    ' January, and one never run runs.
    <Fact>
    Public Sub RepeatingSchedulesRunAgainAfterTheirLastRun()
        Dim clock As Date = Now
        Dim start As TimeSpan = TimeSpan.FromMinutes(Math.Floor(clock.TimeOfDay.TotalMinutes))
        Dim runs = Function(kind As String, processing As Date, lastRun As Date, lastUpdate As Date) As Boolean
                       Dim schedule As New SolroRa.PeekABoo.Data.ScheduleItem(String.Format(kind, clock.Date.Add(start))) With {.StartedProcessingDate = processing.Add(clock.TimeOfDay), .LastUpdateDate = lastUpdate}
                       Return schedule.RunUpdateNow(lastRun)
                   End Function
        Dim wednesday As New Date(2024, 3, 6)
        Assert.True(runs("Daily;Start:{0};On:Days:2", wednesday, wednesday.AddDays(-2).Add(start), Nothing))
        Assert.True(runs("Daily;Start:{0};On:WeekDay", wednesday, wednesday.AddDays(-1).Add(start), Nothing))
        Assert.True(runs("Weekly;Start:{0};On:WEDNESDAY:;EveryWeek:1", wednesday, wednesday.AddDays(-7).Add(start), Nothing))
        Assert.True(runs("Monthly;Start:{0};Option:0;Days:6;The:0:monday;Months:FEB:MAR:", wednesday, wednesday.AddMonths(-1).Add(start), Nothing))
        Assert.True(runs("Weekly;Start:{0};On:MONDAY:;EveryWeek:1", New Date(2025, 1, 6), Nothing, New Date(2024, 12, 30).Add(start)))
        Assert.True(runs("Weekly;Start:{0};On:WEDNESDAY:;EveryWeek:1", wednesday, Nothing, Nothing))
    End Sub
End Class
