''' <summary>
''' Holds a title and an optional description as a mutable pair. Each field is read by a
''' parameterless function and written by a Sub overload of the same name. The constructors may
''' leave either field Nothing.
''' </summary>
Friend NotInheritable Class LabelPair

    Private m_Title As String
    Private m_Description As String

    Friend Sub New()
    End Sub

    Friend Sub New(newTitle As String)
        m_Title = newTitle
    End Sub

    Friend Sub New(newTitle As String, newDescription As String)
        m_Title = newTitle
        m_Description = newDescription
    End Sub

    Friend Function Title() As String
        Return m_Title
    End Function

    Friend Sub Title(value As String)
        m_Title = value
    End Sub

    Friend Function Description() As String
        Return m_Description
    End Function

    Friend Sub Description(value As String)
        m_Description = value
    End Sub

End Class
