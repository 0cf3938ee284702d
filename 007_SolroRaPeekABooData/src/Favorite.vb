' Holds one bookmark or bookmark folder: its name, URL, file location, owning computer,
' notification and page-error flags, security fields and timestamps. It can load itself from an
' Internet shortcut file and write one back. ReadBookmark fills the object from a file on disk,
' either through the file-name constructor or through the FileName setter for file-backed browser
' types. URLWriteFile and URLWriteFavFile write the URL in the [DEFAULT]/[InternetShortcut]
' layout. Paths are stored relative to BLL.BookmarkDB.FavoritesFolder and rebuilt on read, with
' lower-cased cached copies that the setters clear, and KeyFolder and KeyParentFolder turn type,
' computer and path into lower-case lookup keys.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

<Serializable()> _
Partial Friend Class Favorite

    ''' <summary>
    ''' Win32 import that converts a long file path to its short form, writing the result into the
    ''' caller-supplied StringBuilder of the given length.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetShortPathName", CharSet:=CharSet.Auto)> _
    Public Shared Function GetShortPathName(<MarshalAs(UnmanagedType.LPTStr)> ByVal path As String, _
        <MarshalAs(UnmanagedType.LPTStr)> ByVal shortPath As StringBuilder, ByVal shortPathLength As Integer) As Integer
    End Function

    ''' <summary>
    ''' Leaves every field at its declared default, for example StarRating 2, TypeID -1,
    ''' NotifyChangedPercent -1 and BookmarkType IE.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads name, URL, file times and web site from an existing shortcut file, so the file must be
    ''' readable when the object is built.
    ''' </summary>
    Public Sub New(ByVal URLFileName As String)
        ReadBookmark(URLFileName)
    End Sub

    ''' <summary>
    ''' Builds an empty folder or bookmark entry; only the folder flag is set and everything else
    ''' keeps its default.
    ''' </summary>
    Public Sub New(ByVal Folder As Boolean)
        m_IsFolder = Folder
    End Sub

    ''' <summary>
    ''' Assigns through the properties rather than the fields, so the BookmarkPath setter also
    ''' clears both cached path values.
    ''' </summary>
    Public Sub New(ByVal Folder As Boolean, ByVal Name As String, ByVal ComputerName As String, _
        ByVal BookmarkPath As String, ByVal BookmarkType As BLL.TypeOfBookmark)
        m_IsFolder = Folder
        Me.Name = Name
        Me.ComputerName = ComputerName
        Me.BookmarkPath = BookmarkPath
        Me.BookmarkType = BookmarkType
    End Sub

    ''' <summary>
    ''' Passes the builder's capacity of 255 as the buffer length and returns whatever text the
    ''' builder holds afterwards; the API's return value is discarded.
    ''' </summary>
    Public Function GetShortName(ByVal sLongFileName As String) As String
        Dim sShortFileName As New System.Text.StringBuilder(255)
        GetShortPathName(sLongFileName, sShortFileName, sShortFileName.Capacity())
        Return sShortFileName.ToString()
    End Function

    ''' <summary>
    ''' Shared by the file-name constructor and the FileName setter, so assigning FileName for a
    ''' file-backed type re-reads the file and overwrites URL-derived state and timestamps.
    ''' </summary>
    Private Sub ReadBookmark(ByVal URLFileName As String)
        Dim fiBookmarkFileInfo As New FileInfo(URLFileName)
        ' Stores the path relative to the favorites folder and lower-cased, for example with
        ' FavoritesFolder "C:\Fav", "C:\Fav\News\Site.url" becomes "news\site.url"; clearing the
        ' cache makes the next FileName read pick up this value.
        m_FileName = URLFileName.ToLower.Replace(BLL.BookmarkDB.FavoritesFolder.ToLower + "\", "")
        m_FileNameCached = Nothing
        ' The second argument is the file name minus its extension: for "Site.url", length 8 minus
        ' extension ".url" length 4 gives Remove(4, 4), leaving "Site".
        URLReadFile(URLFileName, fiBookmarkFileInfo.Name.Remove(fiBookmarkFileInfo.Name.Length - fiBookmarkFileInfo.Extension.Length, fiBookmarkFileInfo.Extension.Length), fiBookmarkFileInfo.DirectoryName)
        m_TimeCreation = fiBookmarkFileInfo.CreationTime
        m_TimeLastAccess = fiBookmarkFileInfo.LastAccessTime
        m_TimeLastWrite = fiBookmarkFileInfo.LastWriteTime
        ' Runs after URLReadFile so that URL is already set. A missing or relative URL makes the
        ' Uri constructor throw, which is swallowed, leaving WebSite at its previous value (empty
        ' string by default).
        Try
            Dim bookmarkURI = New Uri(URL)
            m_WebSite = bookmarkURI.Host
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty argument writes to the current FileName; a non-empty one first replaces m_FileName
    ''' and clears its cache, so the object then points at the new file.
    ''' </summary>
    Public Sub URLWriteFile(Optional ByVal FileName As String = "")

        Dim MSIE As StringBuilder = Nothing
        If FileName.Length = 0 Then
            FileName = Me.FileName
        Else
            m_FileName = FileName
            m_FileNameCached = Nothing
        End If

        Dim BookmarkFolder As String
        ' Only the IE case writes anything; IE folders and every other bookmark type return
        ' without touching disk.
        Select Case m_BookmarkType
            Case BLL.TypeOfBookmark.IE
                If Not m_IsFolder Then
                    MSIE = New StringBuilder()
                    With MSIE
                        .Append("[DEFAULT]")
                        .AppendLine()
                        .AppendFormat("BASEURL={0}", URL)
                        .AppendLine()
                        .Append("[InternetShortcut]")
                        .AppendLine()
                        .AppendFormat("URL={0}", URL)
                        .AppendLine()
                    End With
                    ' The folder is everything before the last backslash, so the file name must
                    ' contain one, since LastIndexOf would return -1 and make Substring throw.
                    BookmarkFolder = Me.FileName.Substring(0, Me.FileName.LastIndexOf("\"))
                    If Not Directory.Exists(BookmarkFolder) Then Directory.CreateDirectory(BookmarkFolder)
                    ' False means overwrite, so any existing content of the file is replaced
                    ' rather than appended to.
                    My.Computer.FileSystem.WriteAllText(Me.FileName, MSIE.ToString, False)
                End If
            Case BLL.TypeOfBookmark.FireFox

            Case BLL.TypeOfBookmark.Chrome

            Case BLL.TypeOfBookmark.Safari

            Case BLL.TypeOfBookmark.Opera

        End Select
    End Sub

    ''' <summary>
    ''' Unlike URLWriteFile, this ignores BookmarkType and does not change m_FileName; it writes the
    ''' same shortcut text for any non-folder entry to the path given.
    ''' </summary>
    Public Sub URLWriteFavFile(ByVal FileName As String)
        ' Create a new file     
        Dim MSIE As StringBuilder = Nothing
        If Not m_IsFolder Then
            MSIE = New StringBuilder()
            With MSIE
                .Append("[DEFAULT]")
                .AppendLine()
                .AppendFormat("BASEURL={0}", m_URL)
                .AppendLine()
                .Append("[InternetShortcut]")
                .AppendLine()
                .AppendFormat("URL={0}", URL)
                .AppendLine()
            End With
            ' Creates any missing parent folders first so WriteAllText does not fail on a new
            ' directory path.
            Dim BookmarkFolder As String = FileName.Substring(0, FileName.LastIndexOf("\"))
            If Not Directory.Exists(BookmarkFolder) Then
                Directory.CreateDirectory(BookmarkFolder)
            End If
            My.Computer.FileSystem.WriteAllText(FileName, MSIE.ToString, False)
        End If
    End Sub

    Private m_ComputerName As String
    Private m_CountryID As Integer
    Private m_CountVisited As Integer
    Private m_DoNotNotify As Boolean
    Private m_DoNotSync As Boolean
    Private m_BookmarkPath As String
    ''' <summary>
    ''' Caches derived from m_BookmarkPath; the BookmarkPath setter clears both, and their getters
    ''' rebuild them when empty.
    ''' </summary>
    Private m_bookmarkPathCached As String
    Private m_bookmarkShortPathCached As String
    Private m_BookmarkType As BLL.TypeOfBookmark = BLL.TypeOfBookmark.IE
    Private m_FileName As String
    ''' <summary>
    ''' Copy of m_FileName handed out by the FileName getter; set to Nothing wherever m_FileName is
    ''' replaced.
    ''' </summary>
    Private m_FileNameCached As String
    Private m_HTMLChangedPercent As Double
    Private m_HTMLImagePage As String
    Private m_IconFile As String
    Private m_IsFolder As Boolean
    Private m_IsUpdated As Boolean
    Private m_DoNotUpdate As Boolean
    Private m_MHTLMCaptureStarted As Boolean
    Private m_NameOriginal As String
    Private m_Notes As String
    ''' <summary>
    ''' -1 is the initial value until a caller assigns a threshold.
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
    ''' New bookmarks start with a rating of 2.
    ''' </summary>
    Private m_StarRating As Integer = 2
    Private m_SyncdWithAccount As Boolean
    Private m_TimeCreation As DateTime
    Private m_TimeLastAccess As DateTime
    Private m_TimeLastNotification As DateTime
    Private m_TimeLastUpdated As DateTime
    Private m_TimeLastVisited As DateTime
    Private m_TimeLastWrite As DateTime
    Private m_TypeFilter As String
    ''' <summary>
    ''' -1 is the initial value until a type is assigned.
    ''' </summary>
    Private m_TypeID As Integer = -1
    Private m_TypeName As String
    Private m_TypeRank As Integer
    Private m_UseIEWebArchive As Boolean
    ''' <summary>
    ''' Starts empty rather than Nothing so callers reading WebSite before a successful URL parse
    ''' get a usable string.
    ''' </summary>
    Private m_WebSite As String = String.Empty
    Private m_WebSiteIconUnavailable As Boolean
    Private m_WebSiteIconURL As String
    ''' <summary>
    ''' Marked NonSerialized, so it is not written when the object is serialized and reads as 0
    ''' after deserialization.
    ''' </summary>
    <NonSerialized()> Public SearchMatchCount As Integer
    Private m_WebSiteLocation As String
    Private m_URL As String

    Public Property BookmarkType() As BLL.TypeOfBookmark
        Get
            Return m_BookmarkType
        End Get
        Set(ByVal value As BLL.TypeOfBookmark)
            m_BookmarkType = value
        End Set
    End Property

    Public Property ComputerName() As String
        Get
            ' Falls back to the local machine name when unset or empty, and always returns upper
            ' case: a stored "pc1" reads back as "PC1".
            Return If(m_ComputerName Is Nothing OrElse m_ComputerName = "", My.Computer.Name, m_ComputerName).ToUpper()
        End Get
        Set(ByVal Value As String)
            m_ComputerName = Value
        End Set
    End Property

    Public Property TypeID() As Integer
        Get
            Return m_TypeID
        End Get
        Set(ByVal value As Integer)
            m_TypeID = value
        End Set
    End Property

    Public Property TypeRank() As Integer
        Get
            Return m_TypeRank
        End Get
        Set(ByVal value As Integer)
            m_TypeRank = Value
        End Set
    End Property

    Public Property CountVisited() As Integer
        Get
            Return m_CountVisited
        End Get
        Set(ByVal Value As Integer)
            m_CountVisited = Value
        End Set
    End Property

    Public Property DoNotNotify() As Boolean
        Get
            Return m_DoNotNotify
        End Get
        Set(ByVal Value As Boolean)
            m_DoNotNotify = Value
        End Set
    End Property

    Public Property DoNotSync() As Boolean
        Get
            Return m_DoNotSync
        End Get
        Set(ByVal value As Boolean)
            m_DoNotSync = value
        End Set
    End Property

    Public Property DoNotUpdate() As Boolean
        Get
            Return m_DoNotUpdate
        End Get
        Set(ByVal value As Boolean)
            m_DoNotUpdate = value
        End Set
    End Property

    ''' <summary>
    ''' Bookmark Path is the path without the root folder.
    ''' </summary>
    Public Property BookmarkPath() As String
        Get
            ' The cached value keeps whatever FavoritesFolder was when first read; only the setter
            ' clears it. For example, with folder "C:\Fav" and path "\News", it reads
            ' "c:\fav\news".
            If String.IsNullOrEmpty(m_bookmarkPathCached) Then
                ' NOTE: cache by lower case path to avoid comparison errors later
                m_bookmarkPathCached = String.Format("{0}{1}", BLL.BookmarkDB.FavoritesFolder, m_BookmarkPath).ToLower()
            End If
            Return m_bookmarkPathCached
        End Get
        Set(ByVal value As String)
            m_BookmarkPath = value
            ' BookmarkShortPath is derived from BookmarkPath, so both caches must be cleared
            ' together or the short path would go stale.
            m_bookmarkPathCached = Nothing
            m_bookmarkShortPathCached = Nothing
        End Set
    End Property

    Public ReadOnly Property BookmarkShortPath() As String
        Get
            If String.IsNullOrEmpty(m_bookmarkShortPathCached) Then
                ' Takes the text after the first "FAVORITES" and proper-cases it, so
                ' "c:\x\favorites\news\tech" gives "\News\Tech". If the word is absent, IndexOf
                ' returns -1, so the substring starts at index 8.
                m_bookmarkShortPathCached = StrConv(BookmarkPath.Substring(BookmarkPath.ToUpper().IndexOf("FAVORITES") + "FAVORITES".Length), VbStrConv.ProperCase)
            End If
            Return m_bookmarkShortPathCached
        End Get
    End Property

    Public Property FileName() As String
        Get
            ' The cache is filled on the first read and is cleared wherever m_FileName changes.
            If String.IsNullOrEmpty(m_FileNameCached) Then
                m_FileNameCached = m_FileName
            End If
            Return m_FileNameCached
        End Get
        Set(ByVal value As String)
            ' For IE, FireFox, Safari and Opera, assigning a path loads that file from disk
            ' through ReadBookmark, so the file must exist. Other types such as Chrome only store
            ' the value and clear the cache.
            Select Case m_BookmarkType
                Case BLL.TypeOfBookmark.IE, BLL.TypeOfBookmark.FireFox, BLL.TypeOfBookmark.Safari, BLL.TypeOfBookmark.Opera
                    ReadBookmark(value)
                Case Else
                    m_FileName = value
                    m_FileNameCached = Nothing
            End Select
        End Set
    End Property

    Public Property HTMLChangedPercent() As Double
        Get
            Return m_HTMLChangedPercent
        End Get
        Set(ByVal Value As Double)
            m_HTMLChangedPercent = Value
        End Set
    End Property

    Public Property IconFileURL() As String
        Get
            Return m_IconFile
        End Get
        Set(ByVal Value As String)
            m_IconFile = Value
        End Set
    End Property

    Public Property IsUpdated() As Boolean
        Get
            Return m_IsUpdated
        End Get
        Set(ByVal Value As Boolean)
            m_IsUpdated = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_NameOriginal
        End Get
        Set(ByVal Value As String)
            ' Also clears the cached image page, which NameOriginal's setter does not do even
            ' though both write the same field.
            m_NameOriginal = Value
            m_HTMLImagePage = Nothing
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
            Return m_Notes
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
            ' Sets all three flags to the same value, so assigning False clears every error state
            ' and True marks all three at once.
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
            ' Rebuilt on every read, not cached: the favorites folder is prefixed to the stored
            ' relative path and the whole is lower-cased.
            Return String.Format("{0}{1}", BLL.BookmarkDB.FavoritesFolder, m_ParentPath).ToLower()
        End Get
        Set(ByVal Value As String)
            m_ParentPath = Value
        End Set
    End Property

    Public Property SecurityDomain() As String
        Get
            Return m_SecurityDomain
        End Get
        Set(ByVal Value As String)
            m_SecurityDomain = Value
        End Set
    End Property

    Public Property SecurityPassword() As String
        Get
            Return m_SecurityPassword
        End Get
        Set(ByVal Value As String)
            m_SecurityPassword = Value
        End Set
    End Property

    Public Property SecurityUserName() As String
        Get
            Return m_SecurityUserName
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

    Public Property TimeCreation() As DateTime
        Get
            ' Comparing with Nothing tests for the default DateTime, so an unset time is reported
            ' as a fixed tick-count date instead of the minimum value; the same rule is repeated
            ' in each time property below.
            If m_TimeCreation = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeCreation
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeCreation = Value
        End Set
    End Property

    Public Property TimeLastAccess() As DateTime
        Get
            ' Same substitution of the fixed fallback date for an unset value.
            If m_TimeLastAccess = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeLastAccess
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeLastAccess = Value
        End Set
    End Property

    Public Property TimeLastNotification() As DateTime
        Get
            ' Same substitution of the fixed fallback date for an unset value.
            If m_TimeLastNotification = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeLastNotification
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeLastNotification = Value
        End Set
    End Property

    Public Property TimeLastUpdated() As DateTime
        Get
            ' Same substitution of the fixed fallback date for an unset value.
            If m_TimeLastUpdated = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeLastUpdated
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeLastUpdated = Value
        End Set
    End Property

    Public Property TimeLastVisited() As DateTime
        Get
            ' Same substitution of the fixed fallback date for an unset value.
            If m_TimeLastVisited = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeLastVisited
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeLastVisited = Value
        End Set
    End Property

    Public Property TimeLastWrite() As DateTime
        Get
            ' Same substitution of the fixed fallback date for an unset value.
            If m_TimeLastWrite = Nothing Then
                Return New DateTime(633979008000000000)
            Else
                Return m_TimeLastWrite
            End If
        End Get
        Set(ByVal Value As DateTime)
            m_TimeLastWrite = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return m_URL
        End Get
        Set(ByVal Value As String)
            m_URL = Value
        End Set
    End Property

    Public Property WebSite() As String
        Get
            ' Filled automatically from the URL's host by ReadBookmark; setting URL alone does not
            ' update it.
            Return m_WebSite
        End Get
        Set(ByVal Value As String)
            m_WebSite = Value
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

    Public Property WebSiteLocation() As String
        Get
            Return m_WebSiteLocation
        End Get
        Set(ByVal Value As String)
            m_WebSiteLocation = Value
        End Set
    End Property

    Public Property TypeName() As String
        Get
            Return m_TypeName
        End Get
        Set(ByVal value As String)
            m_TypeName = value
        End Set
    End Property

    Public Property TypeFilter() As String
        Get
            Return m_TypeFilter
        End Get
        Set(ByVal value As String)
            m_TypeFilter = value
        End Set
    End Property

    Public Property UseIEWebArchive() As Boolean
        Get
            Return m_UseIEWebArchive
        End Get
        Set(ByVal value As Boolean)
            m_UseIEWebArchive = value
        End Set
    End Property

    Public Property WebSiteIconURL() As String
        Get
            Return m_WebSiteIconURL
        End Get
        Set(ByVal value As String)
            m_WebSiteIconURL = value
        End Set
    End Property

    Public Property CountryId() As Integer
        Get
            Return m_CountryID
        End Get
        Set(ByVal value As Integer)
            m_CountryID = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a lower-cased key from a type prefix, the upper-cased ComputerName and
    ''' BookmarkShortPath, for example "folder:pc1:\news\tech"; the final ToLower also undoes the
    ''' proper-casing of the short path.
    ''' </summary>
    Public ReadOnly Property KeyFolder() As String
        Get
            Select Case BookmarkType
                Case BLL.TypeOfBookmark.RemoteComputer
                    Return String.Format("RemoteFolder:{0}:{1}", ComputerName, BookmarkShortPath).ToLower
                Case BLL.TypeOfBookmark.Library
                    Return String.Format("LibraryFolder:{0}:{1}", ComputerName, BookmarkShortPath).ToLower
                Case BLL.TypeOfBookmark.TopWebSite
                    Return String.Format("TopWebSiteFolder:{0}:{1}", ComputerName, BookmarkShortPath).ToLower
                Case Else
                    Return String.Format("Folder:{0}:{1}", ComputerName, BookmarkShortPath).ToLower
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Uses the raw relative m_ParentPath rather than the prefixed ParentPath, so it matches the
    ''' format of a parent's KeyFolder only when the two path forms agree.
    ''' </summary>
    Public ReadOnly Property KeyParentFolder() As String
        Get
            Select Case BookmarkType
                Case BLL.TypeOfBookmark.RemoteComputer
                    Return String.Format("RemoteFolder:{0}:{1}", ComputerName, m_ParentPath).ToLower
                Case BLL.TypeOfBookmark.Library
                    Return String.Format("LibraryFolder:{0}:{1}", ComputerName, m_ParentPath).ToLower
                Case BLL.TypeOfBookmark.TopWebSite
                    Return String.Format("TopWebSiteFolder:{0}:{1}", ComputerName, m_ParentPath).ToLower
                Case Else
                    Return String.Format("Folder:{0}:{1}", ComputerName, m_ParentPath).ToLower
            End Select
        End Get
    End Property

    Public Property MHTLMCaptureStarted() As Boolean
        Get
            Return m_MHTLMCaptureStarted
        End Get
        Set(ByVal value As Boolean)
            m_MHTLMCaptureStarted = value
        End Set
    End Property

End Class
