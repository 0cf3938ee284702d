''' <summary>
''' Stand-in for the program's hidden strings: their texts are not in the repository, so each
''' number comes back as its own text. Nothing is decoded.
''' </summary>
Friend Module ResourceStrings
    Friend Function DecodeString(ByVal n As Integer) As String
        Return n.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
