''' <summary>
''' Carries one message string to event handlers; it is set by the constructor and can be replaced
''' later.
''' </summary>
Public NotInheritable Class MessageEventArgs
    Inherits EventArgs

    Public Sub New(ByVal Message As String)
        _Message = Message
    End Sub

    Public Function GetMessage() As String
        Return _Message
    End Function

    Public Sub SetMessage(ByVal value As String)
        _Message = value
    End Sub

    Private _Message As String

End Class
