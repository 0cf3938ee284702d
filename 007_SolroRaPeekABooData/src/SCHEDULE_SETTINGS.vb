''' <summary>
''' Groups fixed numbering for schedule settings as Short constants from 0 to 6, plus string labels
''' for the weekly, monthly and one-time kinds. Start time and start date are 1 and 2 in every kind.
''' Some values coincide: DATA_FIELD and DAILY_START_TIME are both 1, DAILY_DAYS and DAILY_MINUTES
''' are both 4, and MONTHLY_EVERY and MONTHLY_THE are both 4, so the number alone cannot tell them
''' apart.
''' </summary>
Public NotInheritable Class SCHEDULE_SETTINGS
    Public Const INTERVAL_TIME As Short = 0
    Public Const DATA_FIELD As Short = 1
    Public Const DAILY_START_TIME As Short = 1
    Public Const DAILY_START_DATE As Short = 2
    Public Const DAILY_OPTION As Short = 3
    Public Const DAILY_DAYS As Short = 4
    Public Const DAILY_MINUTES As Short = 4

    Public Const WEEKLY_INTERVAL_TIME As String = "Weekly"
    Public Const WEEKLY_START_TIME As Short = 1
    Public Const WEEKLY_START_DATE As Short = 2
    Public Const WEEKLY_EVERY As Short = 3
    Public Const WEEKLY_DAYS As Short = 4

    Public Const MONTHLY_INTERVAL_TIME As String = "Monthly"
    Public Const MONTHLY_START_TIME As Short = 1
    Public Const MONTHLY_START_DATE As Short = 2
    Public Const MONTHLY_OPTION As Short = 3
    Public Const MONTHLY_EVERY As Short = 4
    Public Const MONTHLY_THE As Short = 4
    Public Const MONTHLY_THE_ON As Short = 5
    Public Const MONTHLY_THE_EVERY As Short = 6

    Public Const ONETIME_INTERVAL_TIME As String = "One Time"
    Public Const ONETIME_START_TIME As Short = 1
    Public Const ONETIME_START_DATE As Short = 2

    Public Const MEASURE_KEY As Short = 0
    Public Const MEASURE_NAME As Short = 1
End Class
