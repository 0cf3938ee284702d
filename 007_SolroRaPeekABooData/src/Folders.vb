''' <summary>
''' Folder and bookmark types besides the browsers' own (TypeOfBookmark): community search results
''' take the top-web-site (5) and library (6) types that the row keys tell apart.
''' </summary>
Public Class Folders
    Public Enum eFolderType
        tCommunityTopSearchResults = 5
        tCommunitySearchResults = 6
    End Enum
End Class
