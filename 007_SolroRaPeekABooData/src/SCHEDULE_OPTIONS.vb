''' <summary>
''' Description: This enumeration is for the radio button for the schedule option.
''' </summary>
Public Enum SCHEDULE_OPTIONS
    ''' <summary>
    ''' Members take the values 0 to 3 in this order, so reordering them renumbers them.
    ''' </summary>
    DAILY
    WEEKLY
    MONTHLY
    ONETIME
End Enum
