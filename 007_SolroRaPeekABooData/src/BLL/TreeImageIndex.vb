Namespace BLL
    ''' <summary>
    ''' The folder tree's images: a folder's folder_type read as the browser root it hangs under.
    ''' </summary>
    Public Class TreeImageIndex
        Public Enum FolderType
            IERoot = TypeOfBookmark.IE
            FirefoxRoot = TypeOfBookmark.FireFox
            ChromeRoot = TypeOfBookmark.Chrome
        End Enum
    End Class
End Namespace
