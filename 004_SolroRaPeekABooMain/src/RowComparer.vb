' Orders DataRows by the text of one column, by index, with String.Compare, and negates the result
' for descending order. Values compare as strings, so "10" sorts before "9" in ascending order.
Imports System.ComponentModel

Public NotInheritable Class RowComparer
    Implements IComparer
    Dim m_Order As ListSortDirection
    Dim m_Column As Integer
    Friend Sub New(ByVal column As Integer, ByVal order As ListSortDirection)
        m_Order = order
        m_Column = column
    End Sub
    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer
        Dim dr1 As DataRow = CType(x, DataRow)
        Dim dr2 As DataRow = CType(y, DataRow)
        ' An ascending comparison of "apple" with "banana" is negative; with descending, the sign
        ' flips to positive.
        Return String.Compare(dr1(m_Column).ToString(), dr2(m_Column).ToString()) * (If(m_Order = ListSortDirection.Ascending, 1, -1))
    End Function
    Private Function IComparer_Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Compare(x, y)
    End Function
End Class
