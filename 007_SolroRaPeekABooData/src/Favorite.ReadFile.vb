Imports System.IO

Partial Friend Class Favorite

    ''' <summary>
    ''' Reads an Internet shortcut: Name is the file name without extension, URL the URL= line and
    ''' IconFileURL the IconFile= line of its [InternetShortcut] section, ParentPath the folder
    ''' below Favorites. A file without a URL leaves URL as it was.
    ''' </summary>
    Private Sub URLReadFile(ByVal FileName As String, ByVal Name As String, ByVal Path As String)
        Dim inShortcut As Boolean
        Dim favorites As String = BLL.BookmarkDB.FavoritesFolder
        Me.Name = Name
        m_ParentPath = If(Path.StartsWith(favorites, StringComparison.OrdinalIgnoreCase), Path.Substring(favorites.Length), Path)
        For Each line As String In File.ReadAllLines(FileName)
            line = line.Trim
            If line.StartsWith("[") Then
                inShortcut = String.Equals(line, "[InternetShortcut]", StringComparison.OrdinalIgnoreCase)
            ElseIf inShortcut AndAlso line.StartsWith("URL=", StringComparison.OrdinalIgnoreCase) Then
                m_URL = line.Substring(4)
            ElseIf inShortcut AndAlso line.StartsWith("IconFile=", StringComparison.OrdinalIgnoreCase) Then
                m_IconFile = line.Substring(9)
            End If
        Next
    End Sub
End Class
