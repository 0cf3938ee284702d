Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports SolroRa.PeekABoo.Data.BLL

Partial Public Class Bookmarks
    Inherits Global.System.Data.DataSet

    Partial Public Class peek_bookmarksRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsyncd_with_accountNull()
            Me(Me.tablepeek_bookmarks.syncd_with_accountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssyncedNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.syncedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsyncedNull()
            Me(Me.tablepeek_bookmarks.syncedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.titleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettitleNull()
            Me(Me.tablepeek_bookmarks.titleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istype_filterNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.type_filterColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settype_filterNull()
            Me(Me.tablepeek_bookmarks.type_filterColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istype_idNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.type_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settype_idNull()
            Me(Me.tablepeek_bookmarks.type_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istype_nameNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.type_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settype_nameNull()
            Me(Me.tablepeek_bookmarks.type_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istype_rankNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.type_rankColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settype_rankNull()
            Me(Me.tablepeek_bookmarks.type_rankColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.urlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeturlNull()
            Me(Me.tablepeek_bookmarks.urlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isweb_siteNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.web_siteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setweb_siteNull()
            Me(Me.tablepeek_bookmarks.web_siteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isweb_site_iconNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.web_site_iconColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setweb_site_iconNull()
            Me(Me.tablepeek_bookmarks.web_site_iconColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isweb_site_locationNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.web_site_locationColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setweb_site_locationNull()
            Me(Me.tablepeek_bookmarks.web_site_locationColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Getpeek_tagsRows() As peek_tagsRow()
            ' Without the relation, an empty array is returned rather than Nothing, so callers can
            ' always loop over the result.
            If (Me.Table.ChildRelations("FK_peek_bookmarks_peek_tags") Is Nothing) Then
                Return New peek_tagsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_peek_bookmarks_peek_tags")),peek_tagsRow())
            End If
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Getpeek_update_historyRows() As peek_update_historyRow()
            If (Me.Table.ChildRelations("FK_peek_bookmarks_peek_update_history") Is Nothing) Then
                Return New peek_update_historyRow(-1) {}
            Else
                ' Newest first, as the callers read it: the relation gives the rows in the order they
                ' were loaded or added (oldest first), so that order is reversed before sorting by date.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_peek_bookmarks_peek_update_history")),peek_update_historyRow()).Reverse().OrderByDescending(Function(h) h.update_date).ToArray()
            End If
        End Function

#Region "*** Calculated Properties ***"
        Public Property BaseFileDirectory() As String
            Get
                Return m_baseFileDirectory
            End Get
            Set(ByVal Value As String)
                m_baseFileDirectory = Value
            End Set
        End Property

        ''' <summary>
        ''' Result layout is BaseFileDirectory\ProductName\computer\[Temp\]browser\folders. For
        ''' example, base "C:\Data", computer "PC1", type 1, folder "\News" and AddTempDir True
        ''' gives "C:\Data\ProductName\pc1\Temp\Firefox\News". Only the computer name is
        ''' lower-cased.
        ''' </summary>
        Public Function BookmarkApplicationPath(Optional ByVal AddTempDir As Boolean = False) As String
            Dim myFolderLocation As String = Me.FolderLocation()

            ' A root folder of "\" is dropped so that the path does not end in a stray backslash.
            If (myFolderLocation = "\") Then myFolderLocation = ""
            'up to 255 character path length
            m_bookmarkApplicationPath = String.Format("{0}\{1}\{2}\{3}{4}{5}",
                            Me.BaseFileDirectory,
                            My.Application.Info.ProductName,
                            Me.computer_name.ToLower(),
                            If(AddTempDir, "Temp" & "\", ""),
                            GetBrowserDir(),
                            myFolderLocation)
            ' Paths over 240 characters are swapped for their short form, leaving room for a file
            ' name to be appended below the 255 limit. Doubled backslashes left by empty parts are
            ' then collapsed.
            If (m_bookmarkApplicationPath.Length > 240) Then
                Return Utilities.GetShortName(m_bookmarkApplicationPath).Replace("\\", "\")
            Else
                Return m_bookmarkApplicationPath.Replace("\\", "\")
            End If
        End Function

        ''' <summary>
        ''' Builds the folder path by walking up the parent chain and prepending each name. A folder
        ''' with parent_id 0 ends the walk without adding its own name. That name is only used when
        ''' the bookmark sits directly in it. The walk stops after 100 steps so that a parent cycle
        ''' in the data cannot loop forever.
        ''' </summary>
        Public Function FolderLocation() As String
            Dim myFolder As peek_foldersRow = Me.peek_foldersRow
            Dim i As Integer = 0 'protection from bad data and infinite loops
            If (Not myFolder Is Nothing) Then
                m_folderLocation = ""
                If (myFolder.parent_id = 0) Then m_folderLocation = "\" & myFolder.folder_name
                Do While Not (myFolder Is Nothing) AndAlso (myFolder.parent_id > 0)
                    i += 1
                    m_folderLocation = "\" & myFolder.folder_name & m_folderLocation
                    myFolder = BookmarkDB.GetFolderByKey(myFolder.KeyParent)
                    If (i >= 100) Then Exit Do
                Loop
            End If
            Select Case Me.bookmark_type
                Case TypeOfBookmark.IE 'Bookmark, Webpage, IE
                Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome

                Case Else 'Unknown

            End Select
            Return m_folderLocation
        End Function

        Public Function GetTags() As String
            Dim tags As peek_tagsRow() = Me.Getpeek_tagsRows
            Dim output As New System.Text.StringBuilder

            ' Tags are joined with ", " and the trailing separator is cut off. For example, "news"
            ' and "tech" give "news, tech", and no tags give String.Empty.
            For Each row As peek_tagsRow In tags
                output.Append(row.tag)
                output.Append(", ")
            Next
            If Not (output.ToString.Length = 0) Then
                Return output.ToString.Substring(0, (output.Length - 2))
            Else
                Return String.Empty
            End If
        End Function

        Private Function GetBrowserDir(Optional ByVal BrowserType As Long = -1) As String
            ' -1 means "use this row's bookmark_type". Types not listed fall back to "IE",
            ' matching type 0.
            If (BrowserType = -1) Then BrowserType = Me.bookmark_type

            Select Case BrowserType
                Case TypeOfBookmark.Library ' ("Library")
                    'Meaning this item is a member of a library and resides on a remote computer
                    Return "Library"
                Case TypeOfBookmark.TopWebSite ' ("TopWebSite")
                    Return "TopWebSite"
                Case TypeOfBookmark.RemoteComputer ' ("Remote")
                    'Meaning this item is in the top 50 most visted and resides on a remote computer
                    Return "Remote"
                Case TypeOfBookmark.IE ' ("IE") This is a bookmark, from Internet Explorer and is located on the local computer
                    Return "IE"
                Case TypeOfBookmark.FireFox ' ("FireFox")
                    'This is a bookmark, from Firefox and is located on the local computer
                    Return "Firefox"
                Case TypeOfBookmark.Chrome ' ("Chrome")
                    'This is a bookmark, from Chrome and is located on the local computer
                    Return "Chrome"
            End Select
            Return "IE"
        End Function

        ' ReSharper disable once InconsistentNaming
        Public ReadOnly Property PathShort() As String
            Get
                Dim myFolderLocation As String = Me.FolderLocation()
                ' Only a path starting with "\other bookmarks" is rewritten, and it comes back
                ' fully lower-cased. For example, "\Other Bookmarks\Dev" becomes "\other\dev".
                If (myFolderLocation.ToLower.StartsWith("\other bookmarks")) Then _
                    myFolderLocation = myFolderLocation.ToLower.Replace("\other bookmarks", "\other")
                Return myFolderLocation
            End Get
        End Property

        ' This replace all illegal characters (SharePoint) and replace with "_" on name (Bookmark_Name)
        Public ReadOnly Property SafeFileName() As String
            Get
                ' Replaces ; $ : ? \ / with "_" and keeps at most the first 60 characters.
                ' Replacement keeps the length the same, so the cut is at the same position as in
                ' the raw name.
                If (Me.bookmark_name.Length > 60) Then
                    Return System.Text.RegularExpressions.Regex.Replace(Me.bookmark_name, "(;|\$|:|\?|\\|\/)", "_").Substring(0, 60)
                Else
                    Return System.Text.RegularExpressions.Regex.Replace(Me.bookmark_name, "(;|\$|:|\?|\\|\/)", "_")
                End If
            End Get
        End Property


        ''>When adding to PeekABoo directory, return 255 limit path
        ''>When adding to the temp directory, make sure path is mapped under 255 character limit
        ' ReSharper disable once InconsistentNaming
        Public Property HTMLImagePage(Optional ByVal AddTempDir As Boolean = False) As String
            Get
                ' The temp-dir path is rebuilt on every call and never cached. The normal path is
                ' built once and then served from m_htmlImagePageCached until Rename clears it or
                ' the setter replaces it. After a temp-dir call, m_htmlImagePage holds the temp
                ' path, but the cached normal path is left unchanged.
                If (m_htmlImagePageCached Is Nothing OrElse AddTempDir) Then
                    If (SafeFileName.Length > 60) Then
                        m_htmlImagePage = String.Format("{0}\{1}.jpg",
                            Me.BookmarkApplicationPath(AddTempDir), Left(SafeFileName, 60))
                    Else
                        m_htmlImagePage = String.Format("{0}\{1}.jpg",
                            Me.BookmarkApplicationPath(AddTempDir), SafeFileName)
                    End If

                    If (AddTempDir) Then 'Program sets AddTempDir to true when bookmark has been dropped in temp\ dir
                        If (m_htmlImagePage.Length > 255) Then
                            Return Utilities.GetShortName(m_htmlImagePage)
                        Else
                            Return m_htmlImagePage
                        End If
                    Else ' normal bookmark, not a drag n-drop operation
                        ' When the long path is over 255 characters, only its short form is
                        ' cached, so later calls keep returning the short name.
                        If (m_htmlImagePage.Length > 255) Then
                            ' Return shortName version,
                            '   Cache version will pick shortname to enforce longname is never used in future.
                            m_htmlImagePageCached = Utilities.GetShortName(m_htmlImagePage)
                        Else
                            m_htmlImagePageCached = m_htmlImagePage
                        End If
                    End If
                End If
                Return m_htmlImagePageCached
            End Get
            Set(ByVal Value As String)
                'logic- if you set, then never get when image valid, no test should be preformed!
                m_htmlImagePage = Value
                m_htmlImagePageCached = Value 'Used in class cached value 
            End Set
        End Property

        Public ReadOnly Property UrlPathFileName() As String
            Get
                ' Only the full path is cached. The short form for paths over 240 characters is
                ' produced on the first call only.
                If (String.IsNullOrEmpty(m_bookmarkIEPath)) Then
                    Dim myFolder As peek_foldersRow = Me.peek_foldersRow
                    Dim iFolderId As Int32 = -1
                    Dim myBookmarkFolder As String = ""
                    Do While (myFolder IsNot Nothing AndAlso myFolder.folder_name <> "")
                        myBookmarkFolder = "\" & myFolder.folder_name & myBookmarkFolder
                        'Found another level of folder
                        iFolderId = DAL.BookMarkDB.GetRecordId("peek_folders",
                            New String() {"folder_name='{0}' AND ",
                                            "computer_name='{0}' AND ", "parent_id = {0}"},
                            New String() {myFolder.folder_name, myFolder.computer_name, myFolder.parent_id},
                            "parent_id")
                        ' The key is built in the same layout as KeyFolder for a local folder. The
                        ' loop ends when the looked-up folder has an empty folder_name or is not
                        ' found, which is taken as the root.
                        myFolder = BookmarkDB.GetFolderByKey(String.Format("folderid:{0}:local:{1}",
                            Me.computer_name, iFolderId))
                    Loop
                    ' With no file_name, the bookmark name is used as it stands, with no ".url"
                    ' extension. Rename sets file_name to "<name>.url".
                    If (Me.file_name Is Nothing) Then
                        m_bookmarkIEPath =
                            String.Format("{0}{1}\{2}", BookmarkDB.FavoritesFolder, myBookmarkFolder, Me.bookmark_name)
                    Else
                        m_bookmarkIEPath =
                            String.Format("{0}{1}\{2}", BookmarkDB.FavoritesFolder, myBookmarkFolder, Me.file_name)
                    End If
                    m_bookmarkIEPath = m_bookmarkIEPath.Replace("\\", "\")

                    If (m_bookmarkIEPath.Length > 240) Then
                        Return Utilities.GetShortName(m_bookmarkIEPath)
                    Else
                        Return m_bookmarkIEPath
                    End If
                Else
                    Return m_bookmarkIEPath
                End If
            End Get
        End Property

        Public ReadOnly Property Key() As String
            Get
                ' Keys are lower-cased, and types 0, 1, 2 and any unknown type all share "local".
                ' For example, computer "PC1", id 42, type 1 gives "bookmarkid:pc1:local:42".
                Select Case Me.bookmark_type
                    Case TypeOfBookmark.Library ' ("Library") Meaning this item is a member of a library and resides on a remote computer
                        Return String.Format("BOOKMARKID:{0}:LIBRARY:{1}",
                            Me.computer_name, Me.bookmark_id).ToLower
                    Case TypeOfBookmark.TopWebSite ' ("TopWebSite") Meaning this item is in the top 50 most visted and resides on a remote computer
                        Return String.Format("BOOKMARKID:{0}:TOPWEBSITE:{1}",
                            Me.computer_name, Me.bookmark_id).ToLower
                    Case TypeOfBookmark.RemoteComputer ' ("Remote") Meaning this item resides on a remote computer
                        Return String.Format("BOOKMARKID:{0}:REMOTE:{1}",
                            Me.computer_name, Me.bookmark_id).ToLower
                    Case Else 'Don't know where you can from besides the ("IE"), ("FireFox") or ("Chrome") bookmarks or (LocalFolders)
                        Return String.Format("BOOKMARKID:{0}:LOCAL:{1}",
                            Me.computer_name, Me.bookmark_id).ToLower
                End Select
            End Get
        End Property

        Public ReadOnly Property KeyFolder() As String
            Get
                Select Case Me.bookmark_type
                    Case TypeOfBookmark.Library ' ("Library") Meaning this item is a member of a library and resides on a remote computer
                        Return String.Format("FOLDERID:{0}:LIBRARY:{1}",
                            Me.computer_name, Me.folder_id).ToLower
                    Case TypeOfBookmark.TopWebSite ' ("TopWebSite") Meaning this item is in the top 50 most visted and resides on a remote computer
                        Return String.Format("FOLDERID:{0}:TOPWEBSITE:{1}",
                            Me.computer_name, Me.folder_id).ToLower
                    Case TypeOfBookmark.RemoteComputer ' ("Remote") Meaning this item resides on a remote computer
                        Return String.Format("FOLDERID:{0}:REMOTE:{1}",
                            Me.computer_name, Me.folder_id).ToLower
                    Case Else 'Don't know where you can from besides the ("IE"), ("FireFox") or ("Chrome") bookmarks or (LocalFolders)
                        Return String.Format("FOLDERID:{0}:LOCAL:{1}",
                            Me.computer_name, Me.folder_id).ToLower
                End Select
            End Get
        End Property

        ' ReSharper disable once InconsistentNaming
        Public Property MHTLMFilename(Optional ByVal PreviousName As Boolean = False) As String
            Get
                'Stick with 60 limit to prevent app size from getting to big
                m_mhtlmFilename = String.Format("{0}\{1}{2}.mht",
                                                Me.BookmarkApplicationPath(), Left(System.Text.RegularExpressions.Regex.Replace(Me.bookmark_name, "(;|\$|:|\?|\\|\/)", "_"), 60), If(PreviousName, "_Previous", ""))
                If (m_mhtlmFilename.Length > 255) Then
                    Return Utilities.GetShortName(m_mhtlmFilename)
                Else
                    Return m_mhtlmFilename
                End If
            End Get
            Set(ByVal value As String)
                m_mhtlmFilename = value
            End Set
        End Property

        Public ReadOnly Property PageError() As Boolean
            Get
                Return Me.page_soft_error Or Me.page_is_dead Or Me.page_req_security
            End Get
        End Property

        Public Property ScheduleItem() As ScheduleItem
            Get
                If (Me.IsscheduleNull) Then
                    Return Nothing
                Else
                    ' m_schedule is only assigned by the setter. The getter therefore needs a
                    ' ScheduleItem to have been set on this row before the schedule column is read
                    ' into it.
                    m_schedule.SetData(Me.schedule)
                    Return m_schedule
                End If
            End Get
            Set(ByVal Value As ScheduleItem)
                m_schedule = Value
                Me.schedule = m_schedule.GetData()
            End Set
        End Property

        Public Property SearchMatchCount() As Int32
            Get
                Return m_searchMatchCount
            End Get
            Set(ByVal Value As Int32)
                m_searchMatchCount = Value
            End Set
        End Property

        ''' <summary>
        ''' I have yet to find a browser that will pick up the Favicon correctly so we just save the image 
        ''' In a hidden directory and extract the icon if needed.
        ''' </summary>
        Public Function GetWebSiteIcon(Optional ByVal DownLoadIcon As Boolean = False) As Drawing.Bitmap

            'This will be temp file with pageIcon
            Dim IconBitmap As Bitmap 'Need to save icon and use system routine to extract icon and get bitmap
            Dim web_site_favicon As String = web_site
            'Try to guess web site icon (using popular trend _
            ' "Most sites with favicon now place it in www.site.domain/favicon.ico" , outside their www. root domain)


            'This will always make URL's point to the base URL
            If Not (web_site.StartsWith("www.", StringComparison.OrdinalIgnoreCase)) Then
                Dim webSite_Parts As String() = web_site.Split(New [Char]() {"."c})
                Dim webSite_Base As String = ""
                If (webSite_Parts.Length = 1) Then
                    webSite_Base = webSite_Parts(0)
                Else
                    For i As Integer = webSite_Parts.Length - 2 To webSite_Parts.Length - 1
                        webSite_Base &= webSite_Parts(i)
                        If (i < webSite_Parts.Length - 1) Then webSite_Base &= "."
                    Next
                End If
                web_site_favicon = String.Format("www.{0}", webSite_Base)
            End If
            'Network routine to get a favicon image from a user selected web_site
            'We need a bitmap that can be used in the listview.

            'Check first to see if we have cached a favicon for this web_site
            ' - make it invalid so we can try again
            Dim webSite_Favicon_Uri As Uri
            If (m_webSiteIconURL Is Nothing) Then ' never got it, make it
                webSite_Favicon_Uri = New Uri(String.Format("http://{0}/favicon.ico", web_site_favicon))
            ElseIf Not (m_webSiteIconURL.StartsWith("http")) Then 'Need to add http call!
                If Not (m_webSiteIconURL.StartsWith("/") OrElse m_webSiteIconURL.StartsWith(".")) Then _
                    m_webSiteIconURL = String.Format("/{0}", m_webSiteIconURL)
                'Make our asp callable favicon
                webSite_Favicon_Uri = New Uri(String.Format("http://{0}{1}",
                    web_site_favicon, m_webSiteIconURL.Replace("..", "")))
            Else 'Strip bad characters that have been encoded
                m_webSiteIconURL = m_webSiteIconURL.Replace("&#58;", ":")
                m_webSiteIconURL = m_webSiteIconURL.Replace("&#36;", "$")
                m_webSiteIconURL = m_webSiteIconURL.Replace("&amp;", "&")
                webSite_Favicon_Uri = New Uri(m_webSiteIconURL)
            End If

            ' A download happens only when no icon is stored or DownLoadIcon is True. In every
            ' other case the result is Nothing, and the stored icon has to be read through
            ' WebSiteIcon.
            If (Me.Isweb_site_iconNull()) OrElse DownLoadIcon Then 'Get favicon from web_site_icon column of database

                Try
                    ' With no network, Nothing is returned and m_webSiteIconUnavailable is left
                    ' unchanged.
                    If My.Computer.Network.IsAvailable Then


                        'Download the favicon
                        Dim webSite_favicon_path As String =
                            String.Format("{0}\{1}.ico", Me.BookmarkApplicationPath(), web_site)
                        ' DownloadFile writes to "<application path>\<web_site>.ico" and replaces
                        ' any file already there. A failed download raises WebException, which is
                        ' caught below. Other exceptions are not caught here.
                        Using client As New WebClient


                            'Hard code proxy with default proxy
                            client.Proxy = WebRequest.DefaultWebProxy

                            'Downloads the resource with the specified URI to a local file.
                            client.DownloadFile(webSite_Favicon_Uri.AbsoluteUri, webSite_favicon_path)


                        End Using

                        Try

                            'This routine will return all the icons, one after another. Each one is 32x32 no matter the actual icon dimension.
                            'Quite ugly, but the rest of the image will be transparent.
                            Dim siteIcon As Icon = Icon.ExtractAssociatedIcon(webSite_favicon_path)
                            IconBitmap = siteIcon.ToBitmap()

                            ' The colour of the top-left pixel is taken as the background and made
                            ' transparent throughout the bitmap.
                            IconBitmap.MakeTransparent((IconBitmap.GetPixel(0, 0)))

                            Return IconBitmap


                        Catch ex As Exception
                            ' Only this one argument message leaves the icon marked as available.
                            ' Any other failure while reading the file marks it unavailable.
                            If (ex.Message.StartsWith(
                                "Argument 'picture' must be a picture that can be used as a Icon.")) Then
                                m_webSiteIconUnavailable = False

                            Else
                                m_webSiteIconUnavailable = True
                            End If
                        End Try
                    End If


                Catch ex As WebException
                    m_webSiteIconUnavailable = True
                End Try

            End If
            Return Nothing
        End Function


        ''' <summary>
        ''' Gets or sets the web site icon stored with the bookmark.
        ''' </summary>
        ''' <returns>Web site icon image</returns>
        Public Property WebSiteIcon() As Drawing.Image

            Get
                ' A null or zero-length column means there is no icon. Bytes that cannot be
                ' decoded also give Nothing instead of an error.
                If (Me.Isweb_site_iconNull() OrElse Me.web_site_icon.Length = 0) Then
                    Return Nothing
                End If

                Try
                    Return Utilities.ConvertByteArrayToImage(Me.web_site_icon, "image/jpeg")
                Catch ex As Exception
                    Return Nothing 'There is no icon
                End Try
            End Get
            Set(ByVal Value As Drawing.Image)
                ' The image is stored as BMP. Setting Nothing leaves the stored icon unchanged.
                If (Not Value Is Nothing) Then
                    Me.web_site_icon = Utilities.ConvertImageToByteArray(Value, Drawing.Imaging.ImageFormat.Bmp)
                End If
            End Set
        End Property

        'ReSharper disable once InconsistentNaming
        Public Property WebSiteIconURL() As String
            Get
                Return m_webSiteIconURL
            End Get
            Set(ByVal Value As String)
                m_webSiteIconURL = Value
            End Set
        End Property

        Private Function Image_abort() As Boolean

        End Function
#End Region


        'This determines the max length of the menu, defaulted to the preview width
        Public Function MenuName(Optional ByVal Width As Integer = 0) As String
            If (Width = 0) Then
                Width = PreviewWidth
            End If
            ' A name exactly Width long also gets "...". For example, Width 10 and "Daily News
            ' Digest" give "Daily News...". When both Width and PreviewWidth are 0, every name
            ' becomes "...".
            If Me.bookmark_name.Length >= Width Then
                Return Me.bookmark_name.Substring(0, Width) & "..."
            End If
            Return Me.bookmark_name
        End Function

        ''' <summary>
        ''' Both old paths are read before bookmark_name changes, because HTMLImagePage and
        ''' MHTLMFilename are built from the name. The cached values are cleared next so the
        ''' following getter calls rebuild them from the new name.
        ''' </summary>
        Public Function Rename(ByVal NewName As String) As Boolean
            Dim OldImagePage As String = Me.HTMLImagePage()
            Dim OldMhtmlFile As String = Me.MHTLMFilename()

            Me.bookmark_name = NewName 'Changes key
            m_htmlImagePageCached = Nothing
            m_mhtlmFilename = Nothing 'Clear out mhtlm file since name has changed 
            m_bookmarkIEPath = Nothing ' Clears cache
            Try
                'Change name on Application Path,
                If (File.Exists(OldImagePage) AndAlso Not (OldImagePage.ToLower = Me.HTMLImagePage.ToLower)) Then
                    If (File.Exists(Me.HTMLImagePage)) Then
                        File.Delete((Me.HTMLImagePage))
                    End If
                    File.Move(OldImagePage, Me.HTMLImagePage)
                End If
            Catch
            End Try
            Try
                'Change name on Temp Path,
                If (File.Exists(OldMhtmlFile) AndAlso Not (OldMhtmlFile.ToLower = Me.MHTLMFilename().ToLower)) Then
                    If (File.Exists(Me.MHTLMFilename())) Then
                        File.Delete((Me.MHTLMFilename()))
                    End If
                    File.Move(OldMhtmlFile, Me.MHTLMFilename())
                End If
            Catch
            End Try
            'Change filename location to reflect new name
            'Where you go with this depends on the type bookmark that you are dealing with
            Select Case Me.bookmark_type
                Case TypeOfBookmark.IE 'Bookmark, Webpage, IE Need to alert, rename the local file so we can pick it back up? Then copy the contents to a new web page 
                    ' UrlPathFileName is read while file_name still holds the old value, and its
                    ' cache was just cleared, so this is the old shortcut path. Setting
                    ' m_bookmarkIEPath to String.Empty makes the next call rebuild the path with
                    ' the new file_name. Unlike the moves above, this move is not inside a Try.
                    Dim BookmarkOldURlPath As String = UrlPathFileName() 'Does not depend on name of file
                    file_name = String.Format("{0}.url", NewName)
                    m_bookmarkIEPath = String.Empty
                    If File.Exists(BookmarkOldURlPath) Then
                        File.Move(BookmarkOldURlPath, UrlPathFileName())
                    End If

                Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                    BookmarkDB.FirefoxBookmarkUpdate(Me)
                Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome
                    BookmarkDB.ChromeBookmarkUpdate(Me)
            End Select
            ' Always returns True, including when a file move above failed and was swallowed.
            Return True
        End Function
        'See if a bookmark with the new name already exists in the same folder
        Public Function RenameCheck(ByVal NewName As String) As Boolean
            ' The name's single quotes are doubled so that it stays one literal inside the Select
            ' filter. A True result means a name clash in the same folder. The row being renamed
            ' also counts, so passing its current name returns True. Letter case is compared
            ' according to the table's CaseSensitive setting.
            Dim SearchResults() As Bookmarks.peek_bookmarksRow = BookmarkDB.ds.peek_bookmarks.Select(String.Format(
                "bookmark_name='{0}' and folder_id = {1}", NewName.Replace("'", "''"), Me.folder_id))
            If SearchResults.Length >= 1 Then Return True
            Return False
        End Function

        Public Sub Add(Optional ByVal UrlFileName As String = "")
            Select Case Me.bookmark_type
                Case TypeOfBookmark.IE 'Bookmark, Webpage, IE Need to alert, rename the local file so we can pick it back up? Then copy the contents to a new web page 
                    ' The shortcut goes under Favorites plus PathShort, so a folder under "\Other
                    ' Bookmarks" is written beneath "\other". Any UrlFileName passed in is
                    ' replaced here, and it is not used for the other types.
                    UrlFileName =
                        String.Format("{0}{1}\{2}.url", BookmarkDB.FavoritesFolder, Me.PathShort, System.Text.RegularExpressions.Regex.Replace(Me.bookmark_name, "(;|\$|:|\?|\\|\/)", "_"))
                    If UrlFileName.Length > 0 Then
                        Me.UrlWriteFile(UrlFileName)
                    End If
                Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                    BookmarkDB.FirefoxBookmarkAdd(Me)
                Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome
                    BookmarkDB.ChromeBookmarkAdd(Me)
            End Select
        End Sub

        Public Sub Delete(Optional ByVal DeleteOrginalBookmark As Boolean = True)
            Try
                If File.Exists(Me.HTMLImagePage) Then
                    File.Delete((Me.HTMLImagePage))
                End If
            Catch
            End Try
            Try
                If File.Exists(Me.HTMLImagePage(True)) Then
                    File.Delete((Me.HTMLImagePage(True)))
                End If
            Catch
            End Try
            Try
                If File.Exists(Me.MHTLMFilename()) Then
                    File.Delete((Me.MHTLMFilename()))
                End If
            Catch
            End Try

            If (DeleteOrginalBookmark) Then
                'Change filename location to reflect new name, where you go with this depends on the type bookmark that you are dealing with
                Select Case Me.bookmark_type
                    Case TypeOfBookmark.IE 'Bookmark, Webpage, IE Need to alert, rename the local file so we can pick it back up? Then copy the contents to a new web page 
                        Try
                            If (File.Exists(Me.UrlPathFileName())) Then
                                File.Delete((Me.UrlPathFileName()))
                            End If
                        Catch ex As Exception

                        End Try

                    Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                        BookmarkDB.FirefoxBookmarkDelete(Me)
                    Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome
                        BookmarkDB.ChromeBookmarkDelete(Me)
                End Select
            End If

            ' The row is deleted last because every step above reads its fields (name, type,
            ' folder), and those values cannot be read once the row is in the Deleted state. Each
            ' file removal has its own Try, so one locked file does not stop the others.
            MyBase.Delete()
        End Sub


        Public Sub Update(Optional ByVal NewUrlPathFile As String = "")

            'Change file on file system
            Select Case Me.bookmark_type
                ' An empty NewUrlPathFile writes to the bookmark's own shortcut path.
                Case TypeOfBookmark.IE 'Bookmark, Webpage, IE Need to alert, rename the local file so we can pick it back up? Then copy the contents to a new web page 
                    Me.UrlWriteFile(NewUrlPathFile)
                Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                    BookmarkDB.FirefoxBookmarkUpdate(Me)
                Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome
                    BookmarkDB.ChromeBookmarkUpdate(Me)
            End Select

        End Sub

        Public Sub UrlWriteFile(Optional ByVal FileName As String = "")
            Dim output As System.Text.StringBuilder = Nothing
            Dim URLPath As String = ""
            ' An empty FileName means the bookmark's own Favorites shortcut path.
            If FileName.Length = 0 Then
                FileName = UrlPathFileName()
                URLPath = FileName
            Else
                URLPath = FileName
            End If
            Select Case Me.bookmark_type

                'ReSharper disable once ArrangeMethodOrOperatorBody
                Case TypeOfBookmark.IE 'Bookmark, Webpage, IE Need to 
                    output = New System.Text.StringBuilder
                    ' Writes the Internet Shortcut INI layout, with the URL under both [DEFAULT]
                    ' BASEURL and [InternetShortcut] URL.
                    With output
                        .Append("[DEFAULT]")
                        .AppendLine()
                        .AppendFormat("BASEURL={0}", url)
                        .AppendLine()
                        .Append("[InternetShortcut]")
                        .AppendLine()
                        .AppendFormat("URL={0}", url)
                        .AppendLine()
                    End With

                    ' The folder is the text before the last backslash, so FileName must contain
                    ' one. Missing folders are created before the write, and an existing shortcut
                    ' is overwritten.
                    Dim path As String = URLPath.Substring(0, URLPath.LastIndexOf("\"))
                    If Not System.IO.Directory.Exists(path) Then
                        System.IO.Directory.CreateDirectory(path)
                    End If
                    My.Computer.FileSystem.WriteAllText(URLPath, output.ToString, False)
                Case TypeOfBookmark.FireFox 'Bookmark, Webpage, Firefox
                Case TypeOfBookmark.Chrome 'Bookmark, Webpage, Chrome
            End Select

        End Sub

#Region " Drag and Drop logic "

#End Region

    End Class
End Class
