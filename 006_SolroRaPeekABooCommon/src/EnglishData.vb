''' <summary>
''' The format strings Favorite builds its file names, paths and keys with. {0} is a folder (or the
''' computer name in keys), {1} a name or path, {2} an extension or suffix.
''' </summary>
Friend NotInheritable Class EnglishData
    Public Const FormatPath As String = "{0}\{1}"
    Public Const FormatFolderName As String = "{0}"
    Public Const FormatID As String = "{0}\{1}.{2}"
    Public Const FormatImageName As String = "{0}\{1}.jpg"
    Public Const FormatBMPFile As String = "{0}\{1}.ico"
    Public Const FormatLocalFile As String = "{0}\{1}.mhtml"
    Public Const FormatMHTLM As String = "{0}\{1}{2}.mht"
    Public Const FormatMHTLMOld As String = "_Previous"
    Public Const FormatTextFile As String = "{0}\{1}.txt"
    ' History entries: each starts with the separator, then the 12-character date, then the text.
    Public Const FormatTextSplit As String = vbCrLf
    Public Const FormatTextDate As String = "yyyyMMddHHmm"
    Public Const FormatText As String = FormatTextSplit & "{0}{1}"
    Public Const FormatFile As String = "File:{0}:{1}\{2}"
    Public Const FormatDirectory As String = "Folder:{0}:{1}"
    Public Const FormatRemoteDirectory As String = "RemoteFolder:{0}:{1}"
    Public Const FormatLibDirectory As String = "LibraryFolder:{0}:{1}"
    Public Const FormatTopDirectory As String = "TopWebSiteFolder:{0}:{1}"
End Class
