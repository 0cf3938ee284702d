''' <summary>
''' Five repeat choices for a daily schedule, valued 0 to 4 in declared order.
''' </summary>
Public Enum SCHEDULE_DAILY
    EVERYMINUTE
    EVERYHOUR
    EVERYDAY
    EVERYWEEKDAY
    EVERYDAYS
End Enum
