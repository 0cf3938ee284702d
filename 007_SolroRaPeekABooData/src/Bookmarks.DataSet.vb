Option Strict Off
Option Explicit On

' The Bookmarks DataSet's own body, the tables and row members that the designer pieces
' (Bookmarks*.Designer.vb) lack, written from the tables' CREATE TABLE text in DAL/BookMarkDB.vb.
Partial Public Class Bookmarks
    Inherits Global.System.Data.DataSet
    Private tablepeek_folders As peek_foldersDataTable
    Private tablepeek_bookmarks As peek_bookmarksDataTable
    Private tablepeek_tags As peek_tagsDataTable
    Private tablepeek_update_history As peek_update_historyDataTable
    Private relationFK_peek_folders_peek_bookmarks As Global.System.Data.DataRelation
    Private relationpeek_folders_peek_folders As Global.System.Data.DataRelation
    Private relationFK_peek_bookmarks_peek_tags As Global.System.Data.DataRelation
    Private relationFK_peek_bookmarks_peek_update_history As Global.System.Data.DataRelation
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property peek_folders() As peek_foldersDataTable
        Get
            Return Me.tablepeek_folders
        End Get
    End Property
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property peek_bookmarks() As peek_bookmarksDataTable
        Get
            Return Me.tablepeek_bookmarks
        End Get
    End Property
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property peek_tags() As peek_tagsDataTable
        Get
            Return Me.tablepeek_tags
        End Get
    End Property
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property peek_update_history() As peek_update_historyDataTable
        Get
            Return Me.tablepeek_update_history
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Bookmarks = CType(MyBase.Clone,Bookmarks)
        cln.InitVars
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tablepeek_folders = CType(MyBase.Tables("peek_folders"),peek_foldersDataTable)
        If (Not (Me.tablepeek_folders) Is Nothing) Then
            Me.tablepeek_folders.InitVars
        End If
        Me.tablepeek_bookmarks = CType(MyBase.Tables("peek_bookmarks"),peek_bookmarksDataTable)
        If (Not (Me.tablepeek_bookmarks) Is Nothing) Then
            Me.tablepeek_bookmarks.InitVars
        End If
        Me.tablepeek_tags = CType(MyBase.Tables("peek_tags"),peek_tagsDataTable)
        If (Not (Me.tablepeek_tags) Is Nothing) Then
            Me.tablepeek_tags.InitVars
        End If
        Me.tablepeek_update_history = CType(MyBase.Tables("peek_update_history"),peek_update_historyDataTable)
        If (Not (Me.tablepeek_update_history) Is Nothing) Then
            Me.tablepeek_update_history.InitVars
        End If
        Me.relationFK_peek_folders_peek_bookmarks = Me.Relations("FK_peek_folders_peek_bookmarks")
        Me.relationpeek_folders_peek_folders = Me.Relations("peek_folders_peek_folders")
        Me.relationFK_peek_bookmarks_peek_tags = Me.Relations("FK_peek_bookmarks_peek_tags")
        Me.relationFK_peek_bookmarks_peek_update_history = Me.Relations("FK_peek_bookmarks_peek_update_history")
    End Sub
    Private Sub InitClass()
        Me.DataSetName = "Bookmarks"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Bookmarks.xsd"
        Me.EnforceConstraints = true
        Me.tablepeek_folders = New peek_foldersDataTable
        MyBase.Tables.Add(Me.tablepeek_folders)
        Me.tablepeek_bookmarks = New peek_bookmarksDataTable
        MyBase.Tables.Add(Me.tablepeek_bookmarks)
        Me.tablepeek_tags = New peek_tagsDataTable
        MyBase.Tables.Add(Me.tablepeek_tags)
        Me.tablepeek_update_history = New peek_update_historyDataTable
        MyBase.Tables.Add(Me.tablepeek_update_history)
        ' The relations carry no constraints: root folders point at parent 0, which no row holds.
        Me.relationFK_peek_folders_peek_bookmarks = New Global.System.Data.DataRelation("FK_peek_folders_peek_bookmarks", New Global.System.Data.DataColumn() {Me.tablepeek_folders.folder_idColumn}, New Global.System.Data.DataColumn() {Me.tablepeek_bookmarks.folder_idColumn}, false)
        Me.Relations.Add(Me.relationFK_peek_folders_peek_bookmarks)
        Me.relationpeek_folders_peek_folders = New Global.System.Data.DataRelation("peek_folders_peek_folders", New Global.System.Data.DataColumn() {Me.tablepeek_folders.folder_idColumn}, New Global.System.Data.DataColumn() {Me.tablepeek_folders.parent_idColumn}, false)
        Me.Relations.Add(Me.relationpeek_folders_peek_folders)
        Me.relationFK_peek_bookmarks_peek_tags = New Global.System.Data.DataRelation("FK_peek_bookmarks_peek_tags", New Global.System.Data.DataColumn() {Me.tablepeek_bookmarks.bookmark_idColumn}, New Global.System.Data.DataColumn() {Me.tablepeek_tags.bookmark_idColumn}, false)
        Me.Relations.Add(Me.relationFK_peek_bookmarks_peek_tags)
        Me.relationFK_peek_bookmarks_peek_update_history = New Global.System.Data.DataRelation("FK_peek_bookmarks_peek_update_history", New Global.System.Data.DataColumn() {Me.tablepeek_bookmarks.bookmark_idColumn}, New Global.System.Data.DataColumn() {Me.tablepeek_update_history.bookmark_idColumn}, false)
        Me.Relations.Add(Me.relationFK_peek_bookmarks_peek_update_history)
    End Sub
    Partial Public Class peek_foldersDataTable
        Inherits Global.System.Data.TypedTableBase(Of peek_foldersRow)
        Public Sub New()
            MyBase.New
            Me.TableName = "peek_folders"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.CaseSensitive = table.CaseSensitive
            Me.Locale = table.Locale
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        Public ReadOnly Property browser_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrowser_id
            End Get
        End Property
        Public ReadOnly Property computer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomputer_name
            End Get
        End Property
        Public ReadOnly Property do_not_update_previewsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndo_not_update_previews
            End Get
        End Property
        Public ReadOnly Property folder_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_id
            End Get
        End Property
        Public ReadOnly Property folder_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_name
            End Get
        End Property
        Public ReadOnly Property folder_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_type
            End Get
        End Property
        Public ReadOnly Property notesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnotes
            End Get
        End Property
        Public ReadOnly Property parent_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent_id
            End Get
        End Property
        Public ReadOnly Property positionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnposition
            End Get
        End Property
        Public ReadOnly Property syncedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsynced
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As peek_foldersRow
            Get
                Return CType(Me.Rows(index),peek_foldersRow)
            End Get
        End Property
        Public Overloads Sub Addpeek_foldersRow(ByVal row As peek_foldersRow)
            Me.Rows.Add(row)
        End Sub
        Public Function FindByfolder_id(ByVal folder_id As Long) As peek_foldersRow
            Return CType(Me.Rows.Find(New Object() {folder_id}),peek_foldersRow)
        End Function
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As peek_foldersDataTable = CType(MyBase.Clone,peek_foldersDataTable)
            cln.InitVars
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New peek_foldersDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnbrowser_id = MyBase.Columns("browser_id")
            Me.columncomputer_name = MyBase.Columns("computer_name")
            Me.columndo_not_update_previews = MyBase.Columns("do_not_update_previews")
            Me.columnfolder_id = MyBase.Columns("folder_id")
            Me.columnfolder_name = MyBase.Columns("folder_name")
            Me.columnfolder_type = MyBase.Columns("folder_type")
            Me.columnnotes = MyBase.Columns("notes")
            Me.columnparent_id = MyBase.Columns("parent_id")
            Me.columnposition = MyBase.Columns("position")
            Me.columnsynced = MyBase.Columns("synced")
        End Sub
    End Class
    Partial Public Class peek_update_historyDataTable
        Inherits Global.System.Data.TypedTableBase(Of peek_update_historyRow)
        Public Sub New()
            MyBase.New
            Me.TableName = "peek_update_history"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.CaseSensitive = table.CaseSensitive
            Me.Locale = table.Locale
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        Public ReadOnly Property update_history_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnupdate_history_id
            End Get
        End Property
        Public ReadOnly Property bookmark_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbookmark_id
            End Get
        End Property
        Public ReadOnly Property update_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnupdate_date
            End Get
        End Property
        Public ReadOnly Property bookmark_textColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbookmark_text
            End Get
        End Property
        Public ReadOnly Property image_fileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimage_file
            End Get
        End Property
        Public ReadOnly Property image_thumbnail_fileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimage_thumbnail_file
            End Get
        End Property
        Public ReadOnly Property mht_fileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmht_file
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As peek_update_historyRow
            Get
                Return CType(Me.Rows(index),peek_update_historyRow)
            End Get
        End Property
        Public Overloads Sub Addpeek_update_historyRow(ByVal row As peek_update_historyRow)
            Me.Rows.Add(row)
        End Sub
    End Class
    <Global.System.Serializable()>
    Partial Public Class peek_bookmarksDataTable
        Inherits Global.System.Data.TypedTableBase(Of peek_bookmarksRow)
        Private columnbookmark_id As Global.System.Data.DataColumn
        Private columnbookmark_name As Global.System.Data.DataColumn
        Private columnbookmark_type As Global.System.Data.DataColumn
        Private columnbrowser_id As Global.System.Data.DataColumn
        Private columncomputer_name As Global.System.Data.DataColumn
        Private columncount_visited As Global.System.Data.DataColumn
        Private columncountry_id As Global.System.Data.DataColumn
        Private columndate_created As Global.System.Data.DataColumn
        Private columndate_last_access As Global.System.Data.DataColumn
        Private columndate_last_notification As Global.System.Data.DataColumn
        Private columndate_last_updated As Global.System.Data.DataColumn
        Private columndate_last_visited As Global.System.Data.DataColumn
        Private columndate_last_write As Global.System.Data.DataColumn
        Private columndo_not_notify As Global.System.Data.DataColumn
        Private columndo_not_sync As Global.System.Data.DataColumn
        Private columndo_not_update As Global.System.Data.DataColumn
        Private columnfile_name As Global.System.Data.DataColumn
        Private columnfolder_id As Global.System.Data.DataColumn
        Private columnhtml_changed_percent As Global.System.Data.DataColumn
        Private columnis_updated As Global.System.Data.DataColumn
        Private columnmhtlm_capture_started As Global.System.Data.DataColumn
        Private columnnotes As Global.System.Data.DataColumn
        Private columnnotify_changed_percent As Global.System.Data.DataColumn
        Private columnnotify_user_text_changed As Global.System.Data.DataColumn
        Private columnpage_is_dead As Global.System.Data.DataColumn
        Private columnpage_req_security As Global.System.Data.DataColumn
        Private columnpage_soft_error As Global.System.Data.DataColumn
        Private columnschedule As Global.System.Data.DataColumn
        Private columnsecurity_domain As Global.System.Data.DataColumn
        Private columnsecurity_password As Global.System.Data.DataColumn
        Private columnsecurity_user_name As Global.System.Data.DataColumn
        Private columnstar_rating As Global.System.Data.DataColumn
        Private columnsyncd_with_account As Global.System.Data.DataColumn
        Private columnsynced As Global.System.Data.DataColumn
        Private columntitle As Global.System.Data.DataColumn
        Private columntype_filter As Global.System.Data.DataColumn
        Private columntype_id As Global.System.Data.DataColumn
        Private columntype_name As Global.System.Data.DataColumn
        Private columntype_rank As Global.System.Data.DataColumn
        Private columnurl As Global.System.Data.DataColumn
        Private columnuse_ie_web_archive As Global.System.Data.DataColumn
        Private columnweb_site As Global.System.Data.DataColumn
        Private columnweb_site_icon As Global.System.Data.DataColumn
        Private columnweb_site_location As Global.System.Data.DataColumn
        Public Event peek_bookmarksRowChanging As peek_bookmarksRowChangeEventHandler
        Public Event peek_bookmarksRowChanged As peek_bookmarksRowChangeEventHandler
        Public Event peek_bookmarksRowDeleting As peek_bookmarksRowChangeEventHandler
        Public Event peek_bookmarksRowDeleted As peek_bookmarksRowChangeEventHandler
        Public Sub New()
            MyBase.New
            Me.TableName = "peek_bookmarks"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.CaseSensitive = table.CaseSensitive
            Me.Locale = table.Locale
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        Public ReadOnly Property bookmark_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbookmark_id
            End Get
        End Property
        Public ReadOnly Property bookmark_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbookmark_name
            End Get
        End Property
        Public ReadOnly Property bookmark_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbookmark_type
            End Get
        End Property
        Public ReadOnly Property browser_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrowser_id
            End Get
        End Property
        Public ReadOnly Property computer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomputer_name
            End Get
        End Property
        Public ReadOnly Property count_visitedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncount_visited
            End Get
        End Property
        Public ReadOnly Property country_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncountry_id
            End Get
        End Property
        Public ReadOnly Property date_createdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_created
            End Get
        End Property
        Public ReadOnly Property date_last_accessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_last_access
            End Get
        End Property
        Public ReadOnly Property date_last_notificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_last_notification
            End Get
        End Property
        Public ReadOnly Property date_last_updatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_last_updated
            End Get
        End Property
        Public ReadOnly Property date_last_visitedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_last_visited
            End Get
        End Property
        Public ReadOnly Property date_last_writeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_last_write
            End Get
        End Property
        Public ReadOnly Property do_not_notifyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndo_not_notify
            End Get
        End Property
        Public ReadOnly Property do_not_syncColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndo_not_sync
            End Get
        End Property
        Public ReadOnly Property do_not_updateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndo_not_update
            End Get
        End Property
        Public ReadOnly Property file_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfile_name
            End Get
        End Property
        Public ReadOnly Property folder_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_id
            End Get
        End Property
        Public ReadOnly Property html_changed_percentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhtml_changed_percent
            End Get
        End Property
        Public ReadOnly Property is_updatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_updated
            End Get
        End Property
        Public ReadOnly Property mhtlm_capture_startedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmhtlm_capture_started
            End Get
        End Property
        Public ReadOnly Property notesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnotes
            End Get
        End Property
        Public ReadOnly Property notify_changed_percentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnotify_changed_percent
            End Get
        End Property
        Public ReadOnly Property notify_user_text_changedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnotify_user_text_changed
            End Get
        End Property
        Public ReadOnly Property page_is_deadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpage_is_dead
            End Get
        End Property
        Public ReadOnly Property page_req_securityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpage_req_security
            End Get
        End Property
        Public ReadOnly Property page_soft_errorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpage_soft_error
            End Get
        End Property
        Public ReadOnly Property scheduleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnschedule
            End Get
        End Property
        Public ReadOnly Property security_domainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsecurity_domain
            End Get
        End Property
        Public ReadOnly Property security_passwordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsecurity_password
            End Get
        End Property
        Public ReadOnly Property security_user_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsecurity_user_name
            End Get
        End Property
        Public ReadOnly Property star_ratingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstar_rating
            End Get
        End Property
        Public ReadOnly Property syncd_with_accountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyncd_with_account
            End Get
        End Property
        Public ReadOnly Property syncedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsynced
            End Get
        End Property
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property
        Public ReadOnly Property type_filterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype_filter
            End Get
        End Property
        Public ReadOnly Property type_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype_id
            End Get
        End Property
        Public ReadOnly Property type_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype_name
            End Get
        End Property
        Public ReadOnly Property type_rankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype_rank
            End Get
        End Property
        Public ReadOnly Property urlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnurl
            End Get
        End Property
        Public ReadOnly Property use_ie_web_archiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuse_ie_web_archive
            End Get
        End Property
        Public ReadOnly Property web_siteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweb_site
            End Get
        End Property
        Public ReadOnly Property web_site_iconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweb_site_icon
            End Get
        End Property
        Public ReadOnly Property web_site_locationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweb_site_location
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As peek_bookmarksRow
            Get
                Return CType(Me.Rows(index),peek_bookmarksRow)
            End Get
        End Property
        Public Overloads Sub Addpeek_bookmarksRow(ByVal row As peek_bookmarksRow)
            Me.Rows.Add(row)
        End Sub
        Public Function FindBybookmark_id(ByVal bookmark_id As Long) As peek_bookmarksRow
            Return CType(Me.Rows.Find(New Object() {bookmark_id}),peek_bookmarksRow)
        End Function
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As peek_bookmarksDataTable = CType(MyBase.Clone,peek_bookmarksDataTable)
            cln.InitVars
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New peek_bookmarksDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnbookmark_id = MyBase.Columns("bookmark_id")
            Me.columnbookmark_name = MyBase.Columns("bookmark_name")
            Me.columnbookmark_type = MyBase.Columns("bookmark_type")
            Me.columnbrowser_id = MyBase.Columns("browser_id")
            Me.columncomputer_name = MyBase.Columns("computer_name")
            Me.columncount_visited = MyBase.Columns("count_visited")
            Me.columncountry_id = MyBase.Columns("country_id")
            Me.columndate_created = MyBase.Columns("date_created")
            Me.columndate_last_access = MyBase.Columns("date_last_access")
            Me.columndate_last_notification = MyBase.Columns("date_last_notification")
            Me.columndate_last_updated = MyBase.Columns("date_last_updated")
            Me.columndate_last_visited = MyBase.Columns("date_last_visited")
            Me.columndate_last_write = MyBase.Columns("date_last_write")
            Me.columndo_not_notify = MyBase.Columns("do_not_notify")
            Me.columndo_not_sync = MyBase.Columns("do_not_sync")
            Me.columndo_not_update = MyBase.Columns("do_not_update")
            Me.columnfile_name = MyBase.Columns("file_name")
            Me.columnfolder_id = MyBase.Columns("folder_id")
            Me.columnhtml_changed_percent = MyBase.Columns("html_changed_percent")
            Me.columnis_updated = MyBase.Columns("is_updated")
            Me.columnmhtlm_capture_started = MyBase.Columns("mhtlm_capture_started")
            Me.columnnotes = MyBase.Columns("notes")
            Me.columnnotify_changed_percent = MyBase.Columns("notify_changed_percent")
            Me.columnnotify_user_text_changed = MyBase.Columns("notify_user_text_changed")
            Me.columnpage_is_dead = MyBase.Columns("page_is_dead")
            Me.columnpage_req_security = MyBase.Columns("page_req_security")
            Me.columnpage_soft_error = MyBase.Columns("page_soft_error")
            Me.columnschedule = MyBase.Columns("schedule")
            Me.columnsecurity_domain = MyBase.Columns("security_domain")
            Me.columnsecurity_password = MyBase.Columns("security_password")
            Me.columnsecurity_user_name = MyBase.Columns("security_user_name")
            Me.columnstar_rating = MyBase.Columns("star_rating")
            Me.columnsyncd_with_account = MyBase.Columns("syncd_with_account")
            Me.columnsynced = MyBase.Columns("synced")
            Me.columntitle = MyBase.Columns("title")
            Me.columntype_filter = MyBase.Columns("type_filter")
            Me.columntype_id = MyBase.Columns("type_id")
            Me.columntype_name = MyBase.Columns("type_name")
            Me.columntype_rank = MyBase.Columns("type_rank")
            Me.columnurl = MyBase.Columns("url")
            Me.columnuse_ie_web_archive = MyBase.Columns("use_ie_web_archive")
            Me.columnweb_site = MyBase.Columns("web_site")
            Me.columnweb_site_icon = MyBase.Columns("web_site_icon")
            Me.columnweb_site_location = MyBase.Columns("web_site_location")
        End Sub
        Private Sub InitClass()
            Me.columnbookmark_id = New Global.System.Data.DataColumn("bookmark_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbookmark_id)
            Me.columnbookmark_name = New Global.System.Data.DataColumn("bookmark_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbookmark_name)
            Me.columnbookmark_type = New Global.System.Data.DataColumn("bookmark_type", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbookmark_type)
            Me.columnbrowser_id = New Global.System.Data.DataColumn("browser_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrowser_id)
            Me.columncomputer_name = New Global.System.Data.DataColumn("computer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomputer_name)
            Me.columncount_visited = New Global.System.Data.DataColumn("count_visited", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncount_visited)
            Me.columncountry_id = New Global.System.Data.DataColumn("country_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncountry_id)
            Me.columndate_created = New Global.System.Data.DataColumn("date_created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_created)
            Me.columndate_last_access = New Global.System.Data.DataColumn("date_last_access", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_last_access)
            Me.columndate_last_notification = New Global.System.Data.DataColumn("date_last_notification", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_last_notification)
            Me.columndate_last_updated = New Global.System.Data.DataColumn("date_last_updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_last_updated)
            Me.columndate_last_visited = New Global.System.Data.DataColumn("date_last_visited", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_last_visited)
            Me.columndate_last_write = New Global.System.Data.DataColumn("date_last_write", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_last_write)
            Me.columndo_not_notify = New Global.System.Data.DataColumn("do_not_notify", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndo_not_notify)
            Me.columndo_not_sync = New Global.System.Data.DataColumn("do_not_sync", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndo_not_sync)
            Me.columndo_not_update = New Global.System.Data.DataColumn("do_not_update", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndo_not_update)
            Me.columnfile_name = New Global.System.Data.DataColumn("file_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfile_name)
            Me.columnfolder_id = New Global.System.Data.DataColumn("folder_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfolder_id)
            Me.columnhtml_changed_percent = New Global.System.Data.DataColumn("html_changed_percent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhtml_changed_percent)
            Me.columnis_updated = New Global.System.Data.DataColumn("is_updated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_updated)
            Me.columnmhtlm_capture_started = New Global.System.Data.DataColumn("mhtlm_capture_started", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmhtlm_capture_started)
            Me.columnnotes = New Global.System.Data.DataColumn("notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnotes)
            Me.columnnotify_changed_percent = New Global.System.Data.DataColumn("notify_changed_percent", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnotify_changed_percent)
            Me.columnnotify_user_text_changed = New Global.System.Data.DataColumn("notify_user_text_changed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnotify_user_text_changed)
            Me.columnpage_is_dead = New Global.System.Data.DataColumn("page_is_dead", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpage_is_dead)
            Me.columnpage_req_security = New Global.System.Data.DataColumn("page_req_security", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpage_req_security)
            Me.columnpage_soft_error = New Global.System.Data.DataColumn("page_soft_error", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpage_soft_error)
            Me.columnschedule = New Global.System.Data.DataColumn("schedule", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnschedule)
            Me.columnsecurity_domain = New Global.System.Data.DataColumn("security_domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsecurity_domain)
            Me.columnsecurity_password = New Global.System.Data.DataColumn("security_password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsecurity_password)
            Me.columnsecurity_user_name = New Global.System.Data.DataColumn("security_user_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsecurity_user_name)
            Me.columnstar_rating = New Global.System.Data.DataColumn("star_rating", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstar_rating)
            Me.columnsyncd_with_account = New Global.System.Data.DataColumn("syncd_with_account", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncd_with_account)
            Me.columnsynced = New Global.System.Data.DataColumn("synced", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsynced)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columntype_filter = New Global.System.Data.DataColumn("type_filter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_filter)
            Me.columntype_id = New Global.System.Data.DataColumn("type_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_id)
            Me.columntype_name = New Global.System.Data.DataColumn("type_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_name)
            Me.columntype_rank = New Global.System.Data.DataColumn("type_rank", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_rank)
            Me.columnurl = New Global.System.Data.DataColumn("url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnurl)
            Me.columnuse_ie_web_archive = New Global.System.Data.DataColumn("use_ie_web_archive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuse_ie_web_archive)
            Me.columnweb_site = New Global.System.Data.DataColumn("web_site", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweb_site)
            Me.columnweb_site_icon = New Global.System.Data.DataColumn("web_site_icon", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweb_site_icon)
            Me.columnweb_site_location = New Global.System.Data.DataColumn("web_site_location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweb_site_location)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnbookmark_id}, true))
            Me.columnbookmark_id.AllowDBNull = false
            Me.columnbookmark_name.AllowDBNull = false
            Me.columnbookmark_type.AllowDBNull = false
            Me.columncomputer_name.AllowDBNull = false
            Me.columncount_visited.AllowDBNull = false
            Me.columndo_not_notify.AllowDBNull = false
            Me.columndo_not_sync.AllowDBNull = false
            Me.columndo_not_update.AllowDBNull = false
            Me.columnfile_name.AllowDBNull = false
            Me.columnfolder_id.AllowDBNull = false
            Me.columnhtml_changed_percent.AllowDBNull = false
            Me.columnis_updated.AllowDBNull = false
            Me.columnmhtlm_capture_started.AllowDBNull = false
            Me.columnnotify_user_text_changed.AllowDBNull = false
            Me.columnpage_is_dead.AllowDBNull = false
            Me.columnpage_req_security.AllowDBNull = false
            Me.columnpage_soft_error.AllowDBNull = false
            Me.columnuse_ie_web_archive.AllowDBNull = false
            Me.columnbookmark_id.AutoIncrement = true
            Me.columnbookmark_id.AutoIncrementSeed = -1
            Me.columnbookmark_id.AutoIncrementStep = -1
            Me.columnbookmark_id.Unique = true
        End Sub
        Public Function Newpeek_bookmarksRow() As peek_bookmarksRow
            Return CType(Me.NewRow,peek_bookmarksRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New peek_bookmarksRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(peek_bookmarksRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent peek_bookmarksRowChanged(Me, New peek_bookmarksRowChangeEvent(CType(e.Row,peek_bookmarksRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent peek_bookmarksRowChanging(Me, New peek_bookmarksRowChangeEvent(CType(e.Row,peek_bookmarksRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent peek_bookmarksRowDeleted(Me, New peek_bookmarksRowChangeEvent(CType(e.Row,peek_bookmarksRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent peek_bookmarksRowDeleting(Me, New peek_bookmarksRowChangeEvent(CType(e.Row,peek_bookmarksRow), e.Action))
        End Sub
        Public Sub Removepeek_bookmarksRow(ByVal row As peek_bookmarksRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    Partial Public Class peek_bookmarksRow
        Inherits Global.System.Data.DataRow
        Public Property date_last_visited() As Date
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.date_last_visitedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_last_visited' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_last_visitedColumn) = value
            End Set
        End Property
        Public Property date_last_write() As Date
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.date_last_writeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_last_write' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_last_writeColumn) = value
            End Set
        End Property
        Public Property do_not_notify() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.do_not_notifyColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.do_not_notifyColumn) = value
            End Set
        End Property
        Public Property do_not_sync() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.do_not_syncColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.do_not_syncColumn) = value
            End Set
        End Property
        Public Property do_not_update() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.do_not_updateColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.do_not_updateColumn) = value
            End Set
        End Property
        Public Property file_name() As String
            Get
                Return CType(Me(Me.tablepeek_bookmarks.file_nameColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.file_nameColumn) = value
            End Set
        End Property
        Public Property folder_id() As Long
            Get
                Return CType(Me(Me.tablepeek_bookmarks.folder_idColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.folder_idColumn) = value
            End Set
        End Property
        Public Property html_changed_percent() As Double
            Get
                Return CType(Me(Me.tablepeek_bookmarks.html_changed_percentColumn),Double)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.html_changed_percentColumn) = value
            End Set
        End Property
        Public Property is_updated() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.is_updatedColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.is_updatedColumn) = value
            End Set
        End Property
        Public Property mhtlm_capture_started() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.mhtlm_capture_startedColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.mhtlm_capture_startedColumn) = value
            End Set
        End Property
        Public Property notes() As String
            Get
                If Me.IsnotesNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.notesColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.notesColumn) = value
            End Set
        End Property
        Public Property notify_changed_percent() As Long
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.notify_changed_percentColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'notify_changed_percent' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.notify_changed_percentColumn) = value
            End Set
        End Property
        Public Property notify_user_text_changed() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.notify_user_text_changedColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.notify_user_text_changedColumn) = value
            End Set
        End Property
        Public Property page_is_dead() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.page_is_deadColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.page_is_deadColumn) = value
            End Set
        End Property
        Public Property page_req_security() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.page_req_securityColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.page_req_securityColumn) = value
            End Set
        End Property
        Public Property page_soft_error() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.page_soft_errorColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.page_soft_errorColumn) = value
            End Set
        End Property
        Public Property schedule() As String
            Get
                If Me.IsscheduleNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.scheduleColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.scheduleColumn) = value
            End Set
        End Property
        Public Property security_domain() As String
            Get
                If Me.Issecurity_domainNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.security_domainColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.security_domainColumn) = value
            End Set
        End Property
        Public Property security_password() As String
            Get
                If Me.Issecurity_passwordNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.security_passwordColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.security_passwordColumn) = value
            End Set
        End Property
        Public Property security_user_name() As String
            Get
                If Me.Issecurity_user_nameNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.security_user_nameColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.security_user_nameColumn) = value
            End Set
        End Property
        Public Property star_rating() As Long
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.star_ratingColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'star_rating' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.star_ratingColumn) = value
            End Set
        End Property
        Public Property syncd_with_account() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.syncd_with_accountColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncd_with_account' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.syncd_with_accountColumn) = value
            End Set
        End Property
        Public Property synced() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.syncedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'synced' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.syncedColumn) = value
            End Set
        End Property
        Public Property title() As String
            Get
                If Me.IstitleNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.titleColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.titleColumn) = value
            End Set
        End Property
        Public Property type_filter() As String
            Get
                If Me.Istype_filterNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.type_filterColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.type_filterColumn) = value
            End Set
        End Property
        Public Property type_id() As Long
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.type_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type_id' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.type_idColumn) = value
            End Set
        End Property
        Public Property type_name() As String
            Get
                If Me.Istype_nameNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.type_nameColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.type_nameColumn) = value
            End Set
        End Property
        Public Property type_rank() As Long
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.type_rankColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type_rank' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.type_rankColumn) = value
            End Set
        End Property
        Public Property url() As String
            Get
                If Me.IsurlNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.urlColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.urlColumn) = value
            End Set
        End Property
        Public Property use_ie_web_archive() As Boolean
            Get
                Return CType(Me(Me.tablepeek_bookmarks.use_ie_web_archiveColumn),Boolean)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.use_ie_web_archiveColumn) = value
            End Set
        End Property
        Public Property web_site() As String
            Get
                If Me.Isweb_siteNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.web_siteColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.web_siteColumn) = value
            End Set
        End Property
        Public Property web_site_icon() As Byte()
            Get
                Try
                    Return CType(Me(Me.tablepeek_bookmarks.web_site_iconColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'web_site_icon' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.web_site_iconColumn) = value
            End Set
        End Property
        Public Property web_site_location() As String
            Get
                If Me.Isweb_site_locationNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablepeek_bookmarks.web_site_locationColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.web_site_locationColumn) = value
            End Set
        End Property
        Public Function Isbrowser_idNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.browser_idColumn)
        End Function
        Public Sub Setbrowser_idNull()
            Me(Me.tablepeek_bookmarks.browser_idColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Iscountry_idNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.country_idColumn)
        End Function
        Public Sub Setcountry_idNull()
            Me(Me.tablepeek_bookmarks.country_idColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_createdNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_createdColumn)
        End Function
        Public Sub Setdate_createdNull()
            Me(Me.tablepeek_bookmarks.date_createdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_last_accessNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_last_accessColumn)
        End Function
        Public Sub Setdate_last_accessNull()
            Me(Me.tablepeek_bookmarks.date_last_accessColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_last_notificationNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_last_notificationColumn)
        End Function
        Public Sub Setdate_last_notificationNull()
            Me(Me.tablepeek_bookmarks.date_last_notificationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_last_updatedNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_last_updatedColumn)
        End Function
        Public Sub Setdate_last_updatedNull()
            Me(Me.tablepeek_bookmarks.date_last_updatedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_last_visitedNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_last_visitedColumn)
        End Function
        Public Sub Setdate_last_visitedNull()
            Me(Me.tablepeek_bookmarks.date_last_visitedColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isdate_last_writeNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.date_last_writeColumn)
        End Function
        Public Sub Setdate_last_writeNull()
            Me(Me.tablepeek_bookmarks.date_last_writeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsnotesNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.notesColumn)
        End Function
        Public Sub SetnotesNull()
            Me(Me.tablepeek_bookmarks.notesColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isnotify_changed_percentNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.notify_changed_percentColumn)
        End Function
        Public Sub Setnotify_changed_percentNull()
            Me(Me.tablepeek_bookmarks.notify_changed_percentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsscheduleNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.scheduleColumn)
        End Function
        Public Sub SetscheduleNull()
            Me(Me.tablepeek_bookmarks.scheduleColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Issecurity_domainNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.security_domainColumn)
        End Function
        Public Sub Setsecurity_domainNull()
            Me(Me.tablepeek_bookmarks.security_domainColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Issecurity_passwordNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.security_passwordColumn)
        End Function
        Public Sub Setsecurity_passwordNull()
            Me(Me.tablepeek_bookmarks.security_passwordColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Issecurity_user_nameNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.security_user_nameColumn)
        End Function
        Public Sub Setsecurity_user_nameNull()
            Me(Me.tablepeek_bookmarks.security_user_nameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isstar_ratingNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.star_ratingColumn)
        End Function
        Public Sub Setstar_ratingNull()
            Me(Me.tablepeek_bookmarks.star_ratingColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Issyncd_with_accountNull() As Boolean
            Return Me.IsNull(Me.tablepeek_bookmarks.syncd_with_accountColumn)
        End Function
        Public Property peek_foldersRow() As peek_foldersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_peek_folders_peek_bookmarks")),peek_foldersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_peek_folders_peek_bookmarks"))
            End Set
        End Property
    End Class
End Class
