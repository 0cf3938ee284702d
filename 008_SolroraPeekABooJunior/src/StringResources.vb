' Stand-in for the hidden strings (the maker's StringResources): their texts are not in the repository,
' so each number is handed back as its text; nothing is decoded.
Friend NotInheritable Class StringResources
    Friend Shared Function GetString(ByVal n As Integer) As String
        Return n.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
