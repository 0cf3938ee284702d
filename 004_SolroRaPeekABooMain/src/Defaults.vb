Friend Module Defaults
    ''' <summary>
    ''' A public field rather than a constant, so any code can change it at run time.
    ''' </summary>
    Public DefaultLimit As Integer = 17


End Module
