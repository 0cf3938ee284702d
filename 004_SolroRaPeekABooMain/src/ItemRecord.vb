' Holds one item's title, path and source text, a category, and three integer values, all visible
' within the assembly.
Partial Public NotInheritable Class ItemRecord
    Friend Title As String
    Friend Path As String
    Friend Source As String
    Friend Priority As Integer
    Friend Category As ItemCategory
    Friend Count As Integer
    Friend Weight As Integer
End Class
