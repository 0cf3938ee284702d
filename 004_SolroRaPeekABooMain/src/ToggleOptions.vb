''' <summary>
''' Groups seven assembly-visible Boolean flags and one Label string, with no behaviour of their
''' own.
''' </summary>
Public NotInheritable Class ToggleOptions
    Friend IsVisible As Boolean
    Friend IsLocked As Boolean
    Friend IsDefault As Boolean
    Friend IsHidden As Boolean
    Friend Label As String
    Friend IsReadOnly As Boolean
    Friend IsSelected As Boolean
    Friend IsPinned As Boolean
End Class
