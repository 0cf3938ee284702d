Imports SolroRa.PeekABoo.Data
Imports SolroRa.PeekABoo.Main.Dialogs
Imports Xunit

Public Class DialogTests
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
End Class
