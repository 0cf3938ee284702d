' Represents one browser bookmark or bookmark folder, together with the files the program keeps
' for it: a page image, a web archive, a site icon and a text history. FavoritePath is built from
' the user's Favorites folder and a stored relative path, and FavoriteShortPath is derived from
' it. FavoriteApplicationPath combines BaseFileDirectory, the product name, ComputerName and the
' short path, and the per-bookmark file names are built from that folder and a cleaned Name.
' Several of these derived paths are cached, and assigning Name, FavoritePath, BaseFileDirectory
' or FileName clears the matching caches, so set those before reading derived paths. Shortcut
' files are read by ParseFile, written by URLWriteFile or URLWriteFavFile, moved by RenameCheck or
' RenameFavorite and removed by DeleteFiles, and most file errors in these methods are swallowed.
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices

<Serializable()> Public Class Favorite : Inherits FavoriteBase

Private m_computerName As String
Private m_countryID As Integer
Private m_countVisited As Integer
Private m_doNotNotify As Boolean
Private m_doNotSync As Boolean
Private m_doNotUpdate As Boolean
Private m_favoriteApplicationPath As String
Private m_favoritePath As String
''' <summary>
''' This field and the other fields ending in Cached hold derived paths; Nothing or empty means the
''' next read of the property rebuilds the path.
''' </summary>
Private m_favoritePathCached As String
Private m_favoriteShortPathCached As String
Private m_favoriteType As TypeOfFavorite = TypeOfFavorite.IE
Private m_fileName As String
Private m_fileNameCached As String
Private m_hTMLChangedPercent As Double
Private m_hTMLImagePage As String
Private m_hTMLImagePageCached As String
''' <summary>
''' Holds the compressed form of the page text; the HTMLText property compresses on set and
''' decompresses on get, and HTMLTextPrevious works the same way.
''' </summary>
Private m_hTMLText As String
Private m_hTMLTextPrevious As String
Private m_iconFile As String
Private m_isFolder As Boolean
Private m_isUpdated As Boolean
Private m_MHTLMCaptureStarted As Boolean
''' <summary>
''' Shared by the MHTLMFilename and MHTLMName getters, which both overwrite it on every read;
''' RenameCheck moves whatever file this field last named.
''' </summary>
Private m_MHTLMFilename As String
Private m_NameOriginal As String
Private m_Notes As String
''' <summary>
''' A value of -1 is the initial setting, before any change percentage has been assigned.
''' </summary>
Private m_NotifyChangedPercent As Integer = -1
Private m_NotifyUserTextChanged As Boolean
Private m_PageIsDead As Boolean
Private m_PageReqSecurity As Boolean
Private m_PageSoftError As Boolean
Private m_PageTitle As String
Private m_ParentPath As String
Private m_SecurityDomain As String
Private m_SecurityPassword As String
Private m_SecurityUserName As String
''' <summary>
''' New favorites start with a rating of 2.
''' </summary>
Private m_StarRating As Integer = 2
Private m_SyncdWithAccount As Boolean
Private m_TimeCreation As Date
Private m_TimeLastAccess As Date
Private m_TimeLastNotification As Date
Private m_TimeLastUpdated As Date
Private m_TimeLastVisited As Date
Private m_TimeLastWrite As Date
Private m_TypeFilter As String
Private m_TypeID As Integer = -1
Private m_TypeName As String
Private m_TypeRank As Integer
Private m_UseIEWebArchive As Boolean
''' <summary>
''' Starts empty rather than Nothing, so the string calls in GetWebSiteIcon work before any URL is
''' set.
''' </summary>
Private m_WebSite As String = String.Empty
Private m_WebSiteIcon As Image
Private m_WebSiteIconUnavailable As Boolean
Private m_WebSiteIconURL As String
Private m_WebSiteLocation As String

Public Enum TypeOfFavorite
    IE
    FireFox
    Opera
    Safari
    Chrome
    TopWebSite
    Library
    RemoteComputer
End Enum

Public Sub New()
    MyBase.New()
End Sub

''' <summary>
''' Fills the object from a shortcut file on disk; see ParseFile.
''' </summary>
Public Sub New(ByVal URLFileName As String)
    MyBase.New()
    Call Me.ParseFile(URLFileName)
End Sub

Public Sub New(ByVal Folder As Boolean)
    MyBase.New()
    m_isFolder = Folder
End Sub

Public Sub New(ByVal Folder As Boolean, ByVal Name As String, _
        ByVal ComputerName As String, ByVal FavoritePath As String, _
        ByVal FavoriteType As TypeOfFavorite)
    MyBase.New()
    m_isFolder = Folder
    Me.Name = Name
    Me.ComputerName = ComputerName
    Me.FavoritePath = FavoritePath
    Me.FavoriteType = FavoriteType
End Sub

''' <summary>
''' Not serialized, so a deserialized copy starts with a count of zero.
''' </summary>
<NonSerialized()> Public Shadows SearchMatchCount As Integer

''' <summary>
''' Copies this favorite's settings onto favExist, or onto a new Favorite when none is given, and
''' returns that target. Identity members such as Name, URL and ComputerName are not copied.
''' </summary>
Public Function Clone(Optional ByRef favExist As Favorite = Nothing) As Favorite

    If favExist Is Nothing Then favExist = New Favorite

    With favExist
        .BaseFileDirectory = BaseFileDirectory
        .DoNotNotify = DoNotNotify
        .DoNotSync = DoNotSync
        .DoNotUpdate = DoNotUpdate
        ' FavoriteShortPath is relative to the Favorites folder, and the target's FavoritePath
        ' getter puts that folder back in front, so both objects resolve to the same full path.
        .FavoritePath = FavoriteShortPath
        .FavoriteType = FavoriteType
        .PageTitle = PageTitle
        .HTMLChangedPercent = HTMLChangedPercent
        .IsUpdated = IsUpdated
        ' Reads the decompressed text and the target's setter compresses it again.
        .HTMLText = HTMLText
        .HTMLTextPrevious = HTMLTextPrevious
        .Notes = Notes
        .NotifyChangedPercent = NotifyChangedPercent
        .NotifyUserTextChanged = NotifyUserTextChanged
        ' PageError sets all three error flags at once; the assignments below then put each flag
        ' back to its own value, so this line has no lasting effect unless that order changes.
        .PageError = PageError
        .PageIsDead = PageIsDead
        .PageReqSecurity = PageReqSecurity
        .PageSoftError = PageSoftError
        .PageTitle = PageTitle
        .SecurityDomain = SecurityDomain
        .SecurityPassword = SecurityPassword
        .SecurityUserName = SecurityUserName
        .StarRating = StarRating
        .SyncdWithAccount = SyncdWithAccount
        ' The getter returns a resource image when no icon is loaded, so the copy gets that image
        ' instead of Nothing.
        .WebSiteIcon = WebSiteIcon
        .WebSiteIconUnavailable = WebSiteIconUnavailable
        .WebSiteIconURL = WebSiteIconURL
        .WebSiteLocation = WebSiteLocation
        ' Each time is copied only when it is earlier than the target's, so the target keeps the
        ' earlier value. An unset time reads as the fixed default of its getter, so on a fresh
        ' target a time is copied only when it lies before that default.
        If .TimeCreation > TimeCreation Then .TimeCreation = TimeCreation
        If .TimeLastAccess > TimeLastAccess Then .TimeLastAccess = TimeLastAccess
        If .TimeLastNotification > TimeLastNotification Then .TimeLastNotification = TimeLastNotification
        If .TimeLastUpdated > TimeLastUpdated Then .TimeLastUpdated = TimeLastUpdated
        If .TimeLastVisited > TimeLastVisited Then .TimeLastVisited = TimeLastVisited
    End With

    Return favExist
End Function

''' <summary>
''' Changing the base folder invalidates every cached path, so the setter clears all four caches.
''' </summary>
Public Property BaseFileDirectory() As String
    Get
        Return MyBase.BaseFileDirectory
    End Get
    Set(ByVal Value As String)
        MyBase.BaseFileDirectory = Value
        m_hTMLImagePageCached = String.Empty
        m_favoritePathCached = String.Empty
        m_favoriteShortPathCached = String.Empty
        m_fileNameCached = String.Empty
    End Set
End Property

Private Property WebSiteIconUnavailable() As Boolean
    Get
        Return m_WebSiteIconUnavailable
    End Get
    Set(ByVal Value As Boolean)
        m_WebSiteIconUnavailable = Value
    End Set
End Property

''' <summary>
''' Example: a 25-character Name with TextWidth 20 gives its first 20 characters plus "...". A width
''' of 0 or less returns Name unchanged.
''' </summary>
Public Function MenuName(Optional ByVal TextWidth As Integer = 0) As String
    If TextWidth > 0 AndAlso Me.Name.Length > TextWidth Then Return Me.Name.Substring(0, TextWidth) & "..."
    Return Me.Name
End Function

''' <summary>
''' Returns False only when the target shortcut, or for a folder the target folder, already
''' exists; the folder then keeps its path. Every file and directory error below is swallowed,
''' so True does not mean anything moved. Name itself is not changed here.
''' </summary>
Public Function RenameCheck(ByVal NewName As String) As Boolean
    Dim NewFileName As String

    ' The target shortcut lies in the same folder as the current one; for a folder this value is
    ' only used by the existence test, which folders skip.
    NewFileName = String.Format(EnglishData.FormatPath, Me.FavoritePath, NewName)
    If File.Exists(NewFileName) AndAlso Me.IsFolder = False Then
        Return False
    End If

    If Me.IsFolder Then
        Dim OldName As String = Me.FavoritePath
        Dim OldShortPath As String = Me.FavoriteShortPath

        ' Swaps the old folder-name segment for the new one in the lower-cased short path.
        ' Assigning FavoritePath clears its caches, so the next read resolves the new folder under
        ' Favorites.
        Me.FavoritePath = Me.FavoriteShortPath.ToLower.Replace( _
                String.Format(EnglishData.FormatFolderName, Me.Name).ToLower, _
                String.Format(EnglishData.FormatFolderName, NewName).ToLower)
        '' move favorite path
        Try
            ' An existing destination, another folder of that name, is left as it is.
            If Directory.Exists(Me.FavoritePath) Then
                Me.FavoritePath = OldShortPath
                Return False
            End If
            ' OldName still holds the full old path captured before the reassignment.
            Directory.Move(OldName, Me.FavoritePath)
        Catch exc As Exception
        End Try

        '' move favorite application path
        Try
            ' FavoriteApplicationPath now reflects the new folder name, so any data folder already
            ' there is deleted before the old one is moved onto it.
            If Directory.Exists(Me.FavoriteApplicationPath) Then Directory.Delete(Me.FavoriteApplicationPath, True)
            Dim OldApplicationName As String
            ' Reverses the name replacement to find the data folder that belonged to the old name.
            OldApplicationName = Me.FavoriteApplicationPath.ToLower.Replace( _
                    String.Format(EnglishData.FormatFolderName, NewName).ToLower, _
                    String.Format(EnglishData.FormatFolderName, Me.Name).ToLower)
            If Directory.Exists(OldApplicationName) Then
                Directory.Move(OldApplicationName, Me.FavoriteApplicationPath)
            End If
        Catch exc As Exception
        End Try
    Else
        '' move favorite path
        Try
            ' The move fails if the target exists, but that case was already rejected above.
            If File.Exists(Me.FileName) Then File.Move(Me.FileName, NewFileName)
        Catch exc As Exception
        End Try

        '' move web archive
        Try
            ' m_MHTLMFilename is only set after MHTLMFilename or MHTLMName has been read;
            ' otherwise this test sees Nothing and no archive is moved.
            If File.Exists(m_MHTLMFilename) Then
                File.Move(m_MHTLMFilename, String.Format(EnglishData.FormatLocalFile, _
                        Me.FavoriteApplicationPath, NewName))
            End If
        Catch exc As Exception
        End Try

        '' copy page image
        Try
            ' Copied with overwrite and then deleted, so an image already saved under the new name
            ' is replaced.
            If File.Exists(m_hTMLImagePage) Then
                File.Copy(m_hTMLImagePage, String.Format(EnglishData.FormatImageName, _
                        Me.FavoriteApplicationPath, NewName), True)
                File.Delete(m_hTMLImagePage)
            End If
        Catch exc As Exception
        End Try
    End If

    Return True
End Function

''' <summary>
''' Converts a long path to its short form through the Windows API, into a 255-character buffer. The
''' API's return count is not checked, and the result is whatever the buffer holds after the call.
''' </summary>
Public Function GetShortName(ByVal sLongFileName As String) As String
    Dim lpszShortPath As New StringBuilder(255)
    GetShortPathName(sLongFileName, lpszShortPath, _
        lpszShortPath.Capacity)
    Return lpszShortPath.ToString
End Function

<DllImport("kernel32.dll", EntryPoint:="GetShortPathName", CharSet:=CharSet.Auto)> _
Public Shared Function GetShortPathName( _
                <MarshalAs(UnmanagedType.LPTStr)> ByVal path As String, _
                <MarshalAs(UnmanagedType.LPTStr)> ByVal shortPath As _
                    StringBuilder, ByVal shortPathLength As Integer) As Integer
End Function

''' <summary>
''' Loads the 16x16 site icon from the favorite's data folder, downloading it first when
''' DownLoadIcon is True and no local file exists. The resource URL icon is set first, so
''' m_WebSiteIcon always holds an image even when every later step fails.
''' </summary>
Public Sub GetWebSiteIcon(Optional ByVal DownLoadIcon As Boolean = False)
    ' The icon file is named after the site with dots replaced by underscores; for example
    ' "example.com" becomes "example_com".
    Dim ICONFileName As String = String.Format(EnglishData.FormatBMPFile, _
        Me.FavoriteApplicationPath, m_WebSite.Replace(".", "_"))
    Dim DownLoadSite As String
    Dim DownLoadFile As System.Uri

    If m_WebSite.StartsWith("http://", StringComparison.OrdinalIgnoreCase) _
            Then DownLoadSite = m_WebSite _
            Else DownLoadSite = String.Format("http://{0}", m_WebSite)

    ' No icon URL means the site's root favicon.ico. An absolute http URL is used as it stands.
    ' Any other value is treated as a path on the site.
    If m_WebSiteIconURL Is Nothing Then
        DownLoadFile = New Uri(String.Format("{0}/favicon.ico", DownLoadSite))
    ElseIf m_WebSiteIconURL.StartsWith("http://") Then
        DownLoadFile = New Uri(m_WebSiteIconURL)
    Else
        ' A leading "/" is added and stored back in m_WebSiteIconURL, so the change lasts beyond
        ' this call.
        If m_WebSiteIconURL.StartsWith("/") = False AndAlso m_WebSiteIconURL.StartsWith("\") = False Then
            m_WebSiteIconURL = String.Format("/{0}", m_WebSiteIconURL)
        End If
        ' Removes a doubled "/favicon.ico/favicon.ico" segment from the relative path before it is
        ' appended.
        DownLoadFile = New Uri(String.Format("{0}{1}", DownLoadSite, m_WebSiteIconURL.Replace( _
                "/favicon.ico/favicon.ico", String.Empty)))
    End If

    m_WebSiteIcon = My.Resources.URLIcon.ToBitmap

    If File.Exists(ICONFileName) = False Then
        If DownLoadIcon Then
            Try
                ' No download is tried without a network. Only a WebException is caught here, so
                ' other download errors leave this method.
                If My.Computer.Network.IsAvailable Then
                    Using webClient As New System.Net.WebClient
                        With webClient
                            .Proxy = WebRequest.DefaultWebProxy
                            .DownloadFile(DownLoadFile, ICONFileName)
                        End With
                    End Using
                End If
            Catch exWeb As System.Net.WebException
                m_WebSiteIconUnavailable = True
            End Try
        End If

    End If

    ' An empty file is deleted. A nonempty file is only decoded when no icon URL is set; otherwise
    ' the resource icon from above stays in place.
    If File.Exists(ICONFileName) Then
        Dim prevImage As FileInfo = New FileInfo(ICONFileName)

        Try
            If prevImage.Length > 0 Then
                If m_WebSiteIconURL Is Nothing Then
                    'Returns the thumbnail of specified size
                    If prevImage.Length > 600 AndAlso prevImage.Length < 2000 Then
                        ' Files between 600 and 2000 bytes are opened as icons at 16x16 and
                        ' written back to the same file, so later loads read the reduced icon.
                        ' Other sizes go through the image thumbnail path below.
                        Dim ICONFile As New Icon(ICONFileName, New Size(16, 16))
                        Dim IcoStreamWriter As New StreamWriter(ICONFileName)
                        ICONFile.Save(IcoStreamWriter.BaseStream)
                        IcoStreamWriter.Close()
                        m_WebSiteIcon = ICONFile.ToBitmap
                    Else
                        Dim tnImage As Image = Image.FromFile(ICONFileName)
                        m_WebSiteIcon = tnImage.GetThumbnailImage(16, 16, Nothing, IntPtr.Zero)
                    End If
                    ' Returns early so the error handlers below only run when decoding fails.
                    Exit Sub
                End If
            Else
                File.Delete(ICONFileName)
            End If
        Catch OutOfMemory As OutOfMemoryException
            ' Image.FromFile throws OutOfMemoryException for files it cannot decode, so the icon
            ' is marked unavailable.
            m_WebSiteIconUnavailable = True
        Catch exc As Exception
            ' This test depends on the text of the exception message. When it matches, the file is
            ' read again as a plain image, and a second failure marks the icon unavailable.
            If exc.Message.StartsWith("Parameter is not valid") Then
                m_WebSiteIconUnavailable = False
                Try
                    Dim tnImage As Image = Image.FromFile(ICONFileName)
                    m_WebSiteIcon = tnImage.GetThumbnailImage(16, 16, Nothing, IntPtr.Zero)
                Catch subExc As Exception
                    m_WebSiteIconUnavailable = True
                End Try
            Else
                m_WebSiteIconUnavailable = True
            End If
        End Try
    End If
End Sub

''' <summary>
''' Removes the image, shortcut, web archive and icon files. Each delete has its own Try, so one
''' failure does not stop the others.
''' </summary>
Public Sub DeleteFiles()
    Try
        If File.Exists(Me.HTMLImagePage) Then File.Delete(Me.HTMLImagePage)
    Catch exc As Exception
    End Try
    Try
        If File.Exists(Me.FileName) Then File.Delete(Me.FileName)
    Catch exc As Exception
    End Try
    Try
        If File.Exists(Me.MHTLMFilename) Then File.Delete(Me.MHTLMFilename)
    Catch exc As Exception
    End Try
    Try
        If File.Exists(String.Format(EnglishData.FormatBMPFile, Me.FavoriteApplicationPath, Me.WebSite)) Then File.Delete(String.Format(EnglishData.FormatBMPFile, Me.FavoriteApplicationPath, Me.WebSite))
    Catch exc As Exception
    End Try
End Sub

''' <summary>
''' Example: a file under the user's Favorites folder named "News\Site.url" is stored as
''' "news\site.url", with the Favorites prefix removed and everything lower-cased. The name without
''' its extension ("Site") and the directory go to URLReadFile.
''' </summary>
Private Sub ParseFile(ByVal URLFileName As String)
    Dim URLFile As New FileInfo(URLFileName)

    m_fileName = URLFileName.ToLower.Replace( _
            Environment.GetFolderPath(Environment.SpecialFolder.Favorites).ToLower & "\", String.Empty)
    ' Name.Remove(length - extension length) drops the extension; for "Site.url" that is Remove(4,
    ' 4), leaving "Site".
    Me.URLReadFile(URLFileName, (URLFile.Name.Remove( _
            URLFile.Name.Length - URLFile.Extension.Length, _
            URLFile.Extension.Length)), URLFile.DirectoryName)
    ' Derives WebSite from the URL just read. The cached application path is then cleared and the
    ' file's times are copied.
    GetSiteFavoriteName()
    m_favoriteApplicationPath = Nothing
    m_TimeCreation = URLFile.CreationTime
    m_TimeLastAccess = URLFile.LastAccessTime
    m_TimeLastWrite = URLFile.LastWriteTime
End Sub

''' <summary>
''' Moves the jpg and mhtml companion files and the shortcut to NewName, then sets the name on the
''' base class directly. This skips the shadowed Name setter, so NameOriginal and the image path
''' cache keep their old values.
''' </summary>
Public Sub RenameFavorite(ByVal NewName As String)
    Dim OldFileName As String
    Dim NewFileName As String
    Dim sExtension As String

    For Each sExtension In New String() {"jpg", "mhtml"}
        OldFileName = String.Format(EnglishData.FormatID, Me.FavoriteApplicationPath, Me.Name, sExtension)
        NewFileName = String.Format(EnglishData.FormatID, Me.FavoriteApplicationPath, NewName, sExtension)
        If File.Exists(OldFileName) Then
            Try
                ' Copied with overwrite and then deleted, so existing files under the new name are
                ' replaced.
                File.Copy(OldFileName, NewFileName, True)
                File.Delete(OldFileName)
            Catch exc As Exception
            End Try
        End If
    Next
    If File.Exists(Me.FileName) Then
        Try
            ' This copy does not overwrite. If the new shortcut exists, the exception is swallowed
            ' and the old file stays, but the name below still changes.
            File.Copy(Me.FileName, String.Format(EnglishData.FormatPath, Me.FavoritePath, NewName))
            File.Delete(Me.FileName)
        Catch exc As Exception
        End Try
    End If

    MyBase.Name = NewName
End Sub

''' <summary>
''' Sets WebSite to the host part of URL. When URL is Nothing or empty, WebSite keeps its previous
''' value.
''' </summary>
Private Sub GetSiteFavoriteName()
    If Me.URL IsNot Nothing AndAlso Me.URL.Length > 0 Then
        Dim startSite As Integer
        Dim endSite As Integer

        startSite = Me.URL.IndexOf("//") + 2
        endSite = Me.URL.IndexOf("/", startSite + 2)
        If startSite > -1 Then
            If Me.URL.ToLower.StartsWith("ftp://") Then
                m_WebSite = Me.URL.Replace("ftp://", String.Empty).Substring(0, endSite - startSite)
            ElseIf endSite > -1 Then
                m_WebSite = Me.URL.Substring(startSite, endSite - startSite).Replace("www.", String.Empty)
            Else
                m_WebSite = Me.URL.Substring(startSite).Replace("www.", String.Empty)
            End If
        End If
    End If
End Sub

''' <summary>
''' Writes the shortcut file, but only for IE favorites that are not folders; the other browser
''' types do nothing.
''' </summary>
Public Sub URLWriteFile(Optional ByVal FileName As String = "")
    Dim OutputBuffer As System.Text.StringBuilder = Nothing

    ' An empty argument reuses the current FileName. A given name is stored as it stands, and the
    ' FileName getter combines it with the Favorites folder unless it is already rooted.
    If FileName.Length = 0 Then
        FileName = Me.FileName
    Else
        m_fileName = FileName
        m_fileNameCached = Nothing
    End If

    Select Case m_favoriteType
        Case TypeOfFavorite.IE
            If Not m_isFolder Then
                OutputBuffer = New System.Text.StringBuilder
                With OutputBuffer
                    .Append("[InternetShortcut]")
                    .AppendLine()
                    .AppendFormat("URL={0}", Me.URL)
                    .AppendLine()
                    .Append("[InternetShortcut]")
                    .AppendLine()
                    .AppendFormat("URL={0}", Me.URL)
                    .AppendLine()
                End With

                ' The path must contain a backslash; everything before the last one is the folder,
                ' created if missing.
                Dim ShortcutFilePath As String = Me.FileName.Substring(0, Me.FileName.LastIndexOf("\"))

                If Not Directory.Exists(ShortcutFilePath) Then
                    Directory.CreateDirectory(ShortcutFilePath)
                End If
                ' Passing False overwrites any existing shortcut file.
                My.Computer.FileSystem.WriteAllText(Me.FileName, OutputBuffer.ToString, False)
            End If
        Case TypeOfFavorite.FireFox

        Case TypeOfFavorite.Opera

        Case TypeOfFavorite.Safari

        Case TypeOfFavorite.Chrome

    End Select
End Sub

''' <summary>
''' Writes the same shortcut content as URLWriteFile to an explicit path, for any favorite type,
''' without changing the stored FileName.
''' </summary>
Public Sub URLWriteFavFile(ByVal FileName As String)
    Dim OutputBuffer As System.Text.StringBuilder = Nothing

    If m_isFolder = False Then
        OutputBuffer = New System.Text.StringBuilder
        With OutputBuffer
            .Append("[InternetShortcut]")
            .AppendLine()
            .AppendFormat("URL={0}", Me.URL)
            .AppendLine()
            .Append("[InternetShortcut]")
            .AppendLine()
            .AppendFormat("URL={0}", Me.URL)
            .AppendLine()
        End With

        Dim ShortcutFilePath As String = FileName.Substring(0, FileName.LastIndexOf("\"))

        If Not Directory.Exists(ShortcutFilePath) Then
            Directory.CreateDirectory(ShortcutFilePath)
        End If
        My.Computer.FileSystem.WriteAllText(FileName, OutputBuffer.ToString, False)
    End If
End Sub

Public Property FavoriteType() As TypeOfFavorite
    Get
        Return m_favoriteType
    End Get
    Set(ByVal Value As TypeOfFavorite)
        m_favoriteType = Value
    End Set
End Property

Public Property ComputerName() As String
    Get
        ' An unset or empty name falls back to the local machine name. The result is always
        ' upper-case, which the upper-case searches in FavoriteApplicationPath rely on.
        Return If(m_computerName Is Nothing OrElse m_computerName = String.Empty, _
                My.Computer.Name, m_computerName).ToUpper
    End Get
    Set(ByVal Value As String)
        m_computerName = Value
    End Set
End Property

Public Property TypeID() As Integer
    Get
        Return m_TypeID
    End Get
    Set(ByVal Value As Integer)
        m_TypeID = Value
    End Set
End Property

Public Property TypeRank() As Integer
    Get
        Return m_TypeRank
    End Get
    Set(ByVal Value As Integer)
        m_TypeRank = Value
    End Set
End Property

Public Property CountVisited() As Integer
    Get
        Return m_countVisited
    End Get
    Set(ByVal Value As Integer)
        m_countVisited = Value
    End Set
End Property

Public Property DoNotNotify() As Boolean
    Get
        Return m_doNotNotify
    End Get
    Set(ByVal Value As Boolean)
        m_doNotNotify = Value
    End Set
End Property

Public Property DoNotSync() As Boolean
    Get
        Return m_doNotSync
    End Get
    Set(ByVal Value As Boolean)
        m_doNotSync = Value
    End Set
End Property

Public Property DoNotUpdate() As Boolean
    Get
        Return m_doNotUpdate
    End Get
    Set(ByVal Value As Boolean)
        m_doNotUpdate = Value
    End Set
End Property

''' <summary>
''' Rebuilt on every read, as BaseFileDirectory\ProductName\ComputerName\ plus a relative part, with
''' doubled backslashes collapsed.
''' </summary>
Public ReadOnly Property FavoriteApplicationPath() As String
    Get
        Dim strDirectoryName As String

        ' If the upper-cased full path contains the computer name, the text after it is used.
        ' Otherwise the short path under Favorites is used.
        If FavoritePath.ToUpper.IndexOf(ComputerName) = -1 Then
            strDirectoryName = FavoriteShortPath.Replace("www.", "_www_").Replace("www_", "_www_")
        Else
            strDirectoryName = FavoritePath.Substring( _
                FavoritePath.ToUpper.IndexOf(ComputerName) + ComputerName.Length) _
                .Replace("www.", "_www_").Replace("www_", "_www_")
        End If
        m_favoriteApplicationPath = String.Format("{0}\{1}\{2}\{3}", _
                     BaseFileDirectory, My.Application.Info.ProductName, ComputerName, strDirectoryName)
        ' Paths over 240 characters are converted to short form through GetShortName.
        If m_favoriteApplicationPath.Length > 240 Then
            Return GetShortName(m_favoriteApplicationPath).Replace("\\", "\")
        End If
        Return m_favoriteApplicationPath.Replace("\\", "\")
    End Get
End Property

Public Property FavoritePath() As String
    Get
        ' The stored relative path is joined to the Favorites folder, lower-cased, and cached
        ' until the setter runs.
        If String.IsNullOrEmpty(m_favoritePathCached) Then m_favoritePathCached = _
                String.Format(EnglishData.FormatPath, Environment.GetFolderPath(Environment.SpecialFolder.Favorites), _
                m_favoritePath).ToLower
        Return m_favoritePathCached
    End Get
    Set(ByVal Value As String)
        ' Clearing both caches makes FavoriteShortPath, and everything derived from it, follow the
        ' new path.
        m_favoritePath = Value
        m_favoritePathCached = Nothing
        m_favoriteShortPathCached = Nothing
    End Set
End Property

Public ReadOnly Property FavoriteShortPath() As String
    Get
        ' Takes the text after "FAVORITES\" in the full path and converts it to proper case,
        ' cached until FavoritePath is set.
        If String.IsNullOrEmpty(m_favoriteShortPathCached) Then m_favoriteShortPathCached = _
                StrConv(FavoritePath.Substring( _
                (FavoritePath.ToUpper.IndexOf("FAVORITES\")) + "FAVORITES\".Length), _
                VbStrConv.ProperCase)
        Return m_favoriteShortPathCached
    End Get
End Property

''' <summary>
''' The getter never returns Nothing; a name stored relative to the Favorites folder comes back
''' with that folder in front. For file-based browser types, the setter re-reads the file
''' and resets the name, site and file times from it.
''' </summary>
Public Property FileName() As String
    Get
        ' Path.Combine returns m_fileName itself when it is already rooted, so full paths from
        ' URLWriteFile also work.
        If String.IsNullOrEmpty(m_fileNameCached) AndAlso Not String.IsNullOrEmpty(m_fileName) Then m_fileNameCached = _
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), m_fileName)
        Return If(m_fileNameCached Is Nothing, String.Empty, m_fileNameCached)
    End Get
    Set(ByVal Value As String)
        Select Case m_favoriteType
            Case TypeOfFavorite.IE, _
                 TypeOfFavorite.FireFox, _
                 TypeOfFavorite.Opera, _
                 TypeOfFavorite.Safari
                ParseFile(Value)
            ' Chrome, TopWebSite, Library and RemoteComputer entries keep the value as given,
            ' without reading any file.
            Case Else
                m_fileName = Value
                m_fileNameCached = Nothing
        End Select
    End Set
End Property

Public Property HTMLChangedPercent() As Double
    Get
        Return m_hTMLChangedPercent
    End Get
    Set(ByVal Value As Double)
        m_hTMLChangedPercent = Value
    End Set
End Property

''' <summary>
''' The image name is Name with ~|%*:?\/&gt;&lt;" removed. It is cut to 60 characters when
''' longer, and only then are underscores removed. The result is cached until this setter, Name or
''' BaseFileDirectory is assigned.
''' </summary>
Public Property HTMLImagePage() As String
    Get
        If String.IsNullOrEmpty(m_hTMLImagePageCached) Then
            If Name.Length > 60 Then
                m_hTMLImagePage = String.Format(EnglishData.FormatImageName, _
                        Me.FavoriteApplicationPath, _
                        Left(Regex.Replace(MyBase.Name, _
                        "[~|%*:?\/><""]", String.Empty), 60).Replace("_", String.Empty))
            Else
                m_hTMLImagePage = String.Format(EnglishData.FormatImageName, _
                        Me.FavoriteApplicationPath, _
                        Regex.Replace(MyBase.Name, _
                        "[~|%*:?\/><""]", String.Empty).Replace("_", String.Empty))
            End If
            ' Only results over 255 characters switch to the short path form.
            If m_hTMLImagePage.Length > 255 Then
                m_hTMLImagePageCached = GetShortName(m_hTMLImagePage)
            Else
                m_hTMLImagePageCached = m_hTMLImagePage
            End If
        End If

        Return m_hTMLImagePageCached
    End Get
    Set(ByVal Value As String)
        m_hTMLImagePage = Value
        m_hTMLImagePageCached = Nothing
    End Set
End Property

''' <summary>
''' Reads the text-history file for this favorite and returns its newest entry, or with GetPrevious
''' the one before it. It returns empty when Name is empty, the file is missing or empty, or
''' GetPrevious finds only one entry.
''' </summary>
Public Function HTMLTextGet(Optional ByVal GetPrevious As Boolean = False) As String
    Dim LoadBuffer As String
    Dim lstBuffer As String()
    Dim FileName As String

    HTMLTextGet = String.Empty
    If Not String.IsNullOrEmpty(MyBase.Name) Then
        ' Uses Name without the forbidden characters, cut to 60 characters; unlike HTMLImagePage,
        ' underscores are kept. HTMLTextPut builds the same name.
        FileName = String.Format(EnglishData.FormatTextFile, Me.FavoriteApplicationPath, _
                Left(Regex.Replace(MyBase.Name, _
                "[~|%*:?\/><""]", String.Empty), 60))
        If File.Exists(FileName) Then
            LoadBuffer = My.Computer.FileSystem.ReadAllText(FileName)
            If LoadBuffer.Length > 0 Then
                lstBuffer = Split(LoadBuffer, EnglishData.FormatTextSplit)
                If GetPrevious Then
                    If lstBuffer.Length > 1 Then
                        HTMLTextGet = lstBuffer(lstBuffer.Length - 2)
                    Else
                        HTMLTextGet = String.Empty
                    End If
                Else
                    HTMLTextGet = lstBuffer(lstBuffer.Length - 1)
                End If
                ' The first 12 characters of an entry are skipped before decompressing. Entries of
                ' 12 characters or fewer are returned as read.
                If HTMLTextGet.Length > 12 Then HTMLTextGet = Compress.StringDecompress(HTMLTextGet.Substring(12))
            End If
            LoadBuffer = Nothing
        End If
    End If
End Function

''' <summary>
''' Appends one timestamped, compressed entry to the text-history file, after first trimming the
''' file when it has grown long.
''' </summary>
Public Sub HTMLTextPut(ByVal HTMLText As String)
    Dim FileName As String = String.Format(EnglishData.FormatTextFile, Me.FavoriteApplicationPath, _
        Left(Regex.Replace(MyBase.Name, _
        "[~|%*:?\/><""]", String.Empty), 60))

    If File.Exists(FileName) Then
        Dim LoadBuffer As String

        LoadBuffer = My.Computer.FileSystem.ReadAllText(FileName)
        Dim lstBuffer As String() = Split(LoadBuffer, EnglishData.FormatTextSplit)

        ' With more than 6 entries, the file is rewritten starting at the first separator found at
        ' or after character 20, which drops the oldest entry.
        If lstBuffer.Length > 6 AndAlso LoadBuffer.Length > 20 AndAlso _
                LoadBuffer.IndexOf(EnglishData.FormatTextSplit, 20) < LoadBuffer.Length Then
            My.Computer.FileSystem.WriteAllText(FileName, LoadBuffer.Substring( _
                    LoadBuffer.IndexOf(EnglishData.FormatTextSplit, 20)), False)
        End If
    End If
    ' The data folder is created before the append, so the write has a target folder.
    If Not Directory.Exists(Me.FavoriteApplicationPath) Then
        Directory.CreateDirectory(Me.FavoriteApplicationPath)
    End If

    ' Empty text adds no entry, but the trimming above has already happened.
    If HTMLText.Length > 0 Then
        My.Computer.FileSystem.WriteAllText(FileName, String.Format(EnglishData.FormatText, _
                DateAndTime.Now.ToString(EnglishData.FormatTextDate), Compress.StringCompress(HTMLText)), True)
    End If
End Sub

''' <summary>
''' Stored compressed in memory; each read decompresses again.
''' </summary>
Public Property HTMLText() As String
    Get
        Return Compress.StringDecompress(m_hTMLText)
    End Get
    Set(ByVal Value As String)
        m_hTMLText = Compress.StringCompress(Value)
    End Set
End Property

Public Property HTMLTextPrevious() As String
    Get
        Return Compress.StringDecompress(m_hTMLTextPrevious)
    End Get
    Set(ByVal Value As String)
        m_hTMLTextPrevious = Compress.StringCompress(Value)
    End Set
End Property

Public Property IconFileURL() As String
    Get
        Return m_iconFile
    End Get
    Set(ByVal Value As String)
        m_iconFile = Value
    End Set
End Property

Public Property IsFolder() As Boolean
    Get
        Return m_isFolder
    End Get
    Set(ByVal Value As Boolean)
        m_isFolder = Value
    End Set
End Property

Public Property IsUpdated() As Boolean
    Get
        Return m_isUpdated
    End Get
    Set(ByVal Value As Boolean)
        m_isUpdated = Value
    End Set
End Property

''' <summary>
''' Every read rebuilds the archive path from the data folder and the cleaned Name cut to 60
''' characters, and stores it in m_MHTLMFilename. PreviousName adds the FormatMHTLMOld part to
''' select the older copy. A value set through the setter lasts only until the next read.
''' </summary>
Public Property MHTLMFilename(Optional ByVal PreviousName As Boolean = False) As String
    Get
        m_MHTLMFilename = String.Format(EnglishData.FormatMHTLM, _
                Me.FavoriteApplicationPath, Left(Regex.Replace(MyBase.Name, _
                "[~|%*:?\/><""]", String.Empty), 60), _
                If(PreviousName, EnglishData.FormatMHTLMOld, String.Empty))
        ' Over 255 characters the short path form is returned, while the field keeps the long
        ' form.
        If m_MHTLMFilename.Length > 255 Then
            Return GetShortName(m_MHTLMFilename)
        Else
            Return m_MHTLMFilename
        End If
    End Get
    Set(ByVal Value As String)
        m_MHTLMFilename = Value
    End Set
End Property

''' <summary>
''' Same pattern as MHTLMFilename but with FormatLocalFile, the format RenameCheck uses when it
''' moves the archive.
''' </summary>
Public Property MHTLMName() As String
    Get
        m_MHTLMFilename = String.Format(EnglishData.FormatLocalFile, _
                Me.FavoriteApplicationPath, Left(Regex.Replace(MyBase.Name, _
                "[~|%*:?\/><""]", String.Empty), 60))
        If m_MHTLMFilename.Length > 255 Then
            Return GetShortName(m_MHTLMFilename)
        Else
            Return m_MHTLMFilename
        End If
    End Get
    Set(ByVal Value As String)
        m_MHTLMFilename = Value
    End Set
End Property

''' <summary>
''' Assigning a name also resets NameOriginal and clears the image path caches, so HTMLImagePage
''' follows the new name.
''' </summary>
Public Shadows Property Name() As String
    Get
        Return MyBase.Name
    End Get
    Set(ByVal Value As String)
        MyBase.Name = Value
        m_NameOriginal = Value
        m_hTMLImagePage = Nothing
        m_hTMLImagePageCached = Nothing
    End Set
End Property

Public Property NameOriginal() As String
    Get
        Return m_NameOriginal
    End Get
    Set(ByVal Value As String)
        m_NameOriginal = Value
    End Set
End Property

Public Property Notes() As String
    Get
        Return If(m_Notes Is Nothing, String.Empty, m_Notes)
    End Get
    Set(ByVal Value As String)
        m_Notes = Value
    End Set
End Property

Public Property NotifyChangedPercent() As Integer
    Get
        Return m_NotifyChangedPercent
    End Get
    Set(ByVal Value As Integer)
        m_NotifyChangedPercent = Value
    End Set
End Property

Public Property NotifyUserTextChanged() As Boolean
    Get
        Return m_NotifyUserTextChanged
    End Get
    Set(ByVal Value As Boolean)
        m_NotifyUserTextChanged = Value
    End Set
End Property

Public Property PageError() As Boolean
    Get
        ' True when any one of the three error flags is set.
        Return m_PageSoftError Or m_PageIsDead Or m_PageReqSecurity
    End Get
    Set(ByVal Value As Boolean)
        ' Setting this property sets or clears all three flags together.
        m_PageSoftError = Value
        m_PageIsDead = Value
        m_PageReqSecurity = Value
    End Set
End Property

Public Property PageIsDead() As Boolean
    Get
        Return m_PageIsDead
    End Get
    Set(ByVal Value As Boolean)
        m_PageIsDead = Value
    End Set
End Property

Public Property PageReqSecurity() As Boolean
    Get
        Return m_PageReqSecurity
    End Get
    Set(ByVal Value As Boolean)
        m_PageReqSecurity = Value
    End Set
End Property

Public Property PageSoftError() As Boolean
    Get
        Return m_PageSoftError
    End Get
    Set(ByVal Value As Boolean)
        m_PageSoftError = Value
    End Set
End Property

Public Property PageTitle() As String
    Get
        Return m_PageTitle
    End Get
    Set(ByVal Value As String)
        m_PageTitle = Value
    End Set
End Property

Public Property ParentPath() As String
    Get
        ' The getter returns the full lower-cased path under Favorites, while KeyParentFolder uses
        ' the raw stored value.
        Return String.Format(EnglishData.FormatPath, Environment.GetFolderPath(Environment.SpecialFolder.Favorites), _
                m_ParentPath).ToLower
    End Get
    Set(ByVal Value As String)
        m_ParentPath = Value
    End Set
End Property

Public Property SecurityDomain() As String
    Get
        Return If(m_SecurityDomain Is Nothing, String.Empty, m_SecurityDomain)
    End Get
    Set(ByVal Value As String)
        m_SecurityDomain = Value
    End Set
End Property

Public Property SecurityPassword() As String
    Get
        Return If(m_SecurityPassword Is Nothing, String.Empty, m_SecurityPassword)
    End Get
    Set(ByVal Value As String)
        m_SecurityPassword = Value
    End Set
End Property

Public Property SecurityUserName() As String
    Get
        Return If(m_SecurityUserName Is Nothing, String.Empty, m_SecurityUserName)
    End Get
    Set(ByVal Value As String)
        m_SecurityUserName = Value
    End Set
End Property

Public Property StarRating() As Integer
    Get
        Return m_StarRating
    End Get
    Set(ByVal Value As Integer)
        m_StarRating = Value
    End Set
End Property

Public Property SyncdWithAccount() As Boolean
    Get
        Return m_SyncdWithAccount
    End Get
    Set(ByVal Value As Boolean)
        m_SyncdWithAccount = Value
    End Set
End Property

Public Property TimeCreation() As Date
    Get
        ' This getter and the other five time getters below return a fixed default date when the
        ' field was never set.
        Return If(m_TimeCreation = Nothing, #1/1/2010#, m_TimeCreation)
    End Get
    Set(ByVal Value As Date)
        m_TimeCreation = Value
    End Set
End Property

Public Property TimeLastAccess() As Date
    Get
        Return If(m_TimeLastAccess = Nothing, #1/1/2010#, m_TimeLastAccess)
    End Get
    Set(ByVal Value As Date)
        m_TimeLastAccess = Value
    End Set
End Property

Public Property TimeLastNotification() As Date
    Get
        Return If(m_TimeLastNotification = Nothing, #1/1/2010#, m_TimeLastNotification)
    End Get
    Set(ByVal Value As Date)
        m_TimeLastNotification = Value
    End Set
End Property

Public Property TimeLastUpdated() As Date
    Get
        Return If(m_TimeLastUpdated = Nothing, #1/1/2010#, m_TimeLastUpdated)
    End Get
    Set(ByVal Value As Date)
        m_TimeLastUpdated = Value
    End Set
End Property

Public Property TimeLastVisited() As Date
    Get
        Return If(m_TimeLastVisited = Nothing, #1/1/2010#, m_TimeLastVisited)
    End Get
    Set(ByVal Value As Date)
        m_TimeLastVisited = Value
    End Set
End Property

Public Property TimeLastWrite() As Date
    Get
        Return If(m_TimeLastWrite = Nothing, #1/1/2010#, m_TimeLastWrite)
    End Get
    Set(ByVal Value As Date)
        m_TimeLastWrite = Value
    End Set
End Property

Public Shadows Property URL() As String
    Get
        Return MyBase.URL
    End Get
    Set(ByVal Value As String)
        ' Setting URL also updates WebSite. Setting WebSite does not change URL.
        MyBase.URL = Value
        Me.GetSiteFavoriteName()
    End Set
End Property

Public Property WebSite() As String
    Get
        Return m_WebSite
    End Get
    Set(ByVal Value As String)
        m_WebSite = Value
    End Set
End Property

Public Property WebSiteIcon() As Image
    Get
        ' Falls back to a resource image, so callers never get Nothing.
        Return If(m_WebSiteIcon Is Nothing, My.Resources.URLImage, m_WebSiteIcon)
    End Get
    Set(ByVal Value As Image)
        m_WebSiteIcon = Value
    End Set
End Property

Public Property WebSiteLocation() As String
    Get
        Return If(m_WebSiteLocation Is Nothing, String.Empty, m_WebSiteLocation)
    End Get
    Set(ByVal Value As String)
        m_WebSiteLocation = Value
    End Set
End Property

Public Property TypeName() As String
    Get
        Return If(m_TypeName Is Nothing, String.Empty, m_TypeName)
    End Get
    Set(ByVal Value As String)
        m_TypeName = Value
    End Set
End Property

Public Property TypeFilter() As String
    Get
        Return If(m_TypeFilter Is Nothing, String.Empty, m_TypeFilter)
    End Get
    Set(ByVal Value As String)
        m_TypeFilter = Value
    End Set
End Property

Public Property UseIEWebArchive() As Boolean
    Get
        Return m_UseIEWebArchive
    End Get
    Set(ByVal Value As Boolean)
        m_UseIEWebArchive = Value
    End Set
End Property

Public Property WebSiteIconURL() As String
    Get
        Return If(m_WebSiteIconURL Is Nothing, String.Empty, m_WebSiteIconURL)
    End Get
    Set(ByVal Value As String)
        m_WebSiteIconURL = Value
    End Set
End Property

'' Used to store a numerical value for the country this favorite belongs to.
Public Property CountryId() As Integer
    Get
        Return m_countryID
    End Get
    Set(ByVal Value As Integer)
        m_countryID = Value
    End Set
End Property

Public ReadOnly Property Key() As String
    Get
        ' Folders use KeyFolder. Other favorites combine the computer name, short path and name in
        ' FormatFile, lower-cased, so keys compare case-insensitively.
        Return If(Me.IsFolder, KeyFolder, String.Format(EnglishData.FormatFile, Me.ComputerName, Me.FavoriteShortPath, Me.Name).ToLower)
    End Get
End Property

Public ReadOnly Property KeyFolder() As String
    Get
        ' RemoteComputer, Library and TopWebSite each use their own format. The browser types
        ' share FormatDirectory.
        Select Case Me.FavoriteType
            Case TypeOfFavorite.RemoteComputer
                Return String.Format(EnglishData.FormatRemoteDirectory, Me.ComputerName, Me.FavoriteShortPath).ToLower
            Case TypeOfFavorite.Library
                Return String.Format(EnglishData.FormatLibDirectory, Me.ComputerName, Me.FavoriteShortPath).ToLower
            Case TypeOfFavorite.TopWebSite
                Return String.Format(EnglishData.FormatTopDirectory, Me.ComputerName, Me.FavoriteShortPath).ToLower
            Case Else
                Return String.Format(EnglishData.FormatDirectory, Me.ComputerName, Me.FavoriteShortPath).ToLower
        End Select
    End Get
End Property

''' <summary>
''' Same format choice as KeyFolder, but applied to the stored parent path rather than this entry's
''' short path.
''' </summary>
Public ReadOnly Property KeyParentFolder() As String
    Get
        Select Case Me.FavoriteType
            Case TypeOfFavorite.RemoteComputer
                Return String.Format(EnglishData.FormatRemoteDirectory, Me.ComputerName, m_ParentPath).ToLower
            Case TypeOfFavorite.Library
                Return String.Format(EnglishData.FormatLibDirectory, Me.ComputerName, m_ParentPath).ToLower
            Case TypeOfFavorite.TopWebSite
                Return String.Format(EnglishData.FormatTopDirectory, Me.ComputerName, m_ParentPath).ToLower
            Case Else
                Return String.Format(EnglishData.FormatDirectory, Me.ComputerName, m_ParentPath).ToLower
        End Select
    End Get
End Property

Public Property MHTLMCaptureStarted() As Boolean
    Get
        Return Me.m_MHTLMCaptureStarted
    End Get
    Set(ByVal Value As Boolean)
        Me.m_MHTLMCaptureStarted = Value
    End Set
End Property

End Class
