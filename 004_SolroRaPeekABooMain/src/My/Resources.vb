' The resources 004 reads that 002 (which holds this namespace's Resources module) lacks:
' placeholders whose value is their name.
Namespace My.Resources
    Friend Module MissingResources
        Friend ReadOnly Property ttResultsCnt As String
            Get
                Return "ttResultsCnt"
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources.Common
    Friend Module General
        Friend ReadOnly Property DateTimeFormatShortUK As String
            Get
                Return "DateTimeFormatShortUK"
            End Get
        End Property
    End Module
End Namespace
