Option Strict Off
Option Explicit On

' The parts of the Places DataSet (Firefox's places.sqlite) that the designer pieces
' (Places*.Designer.vb) lack: the missing tables, rows, columns, constructors and row events.
Partial Public Class Places
    Inherits Global.System.Data.DataSet
    Partial Public Class moz_anno_attributesDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_anno_attributesRow)
        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_anno_attributes"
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
        End Sub
        Public Function Newmoz_anno_attributesRow() As moz_anno_attributesRow
            Return CType(Me.NewRow,moz_anno_attributesRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_anno_attributesRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_anno_attributesRow)
        End Function
    End Class
    Partial Public Class moz_anno_attributesRow
        Inherits Global.System.Data.DataRow
        Private tablemoz_anno_attributes As moz_anno_attributesDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_anno_attributes = CType(Me.Table,moz_anno_attributesDataTable)
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_anno_attributes.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_anno_attributes.idColumn) = value
            End Set
        End Property
        Public Property name() As String
            Get
                If Me.IsnameNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablemoz_anno_attributes.nameColumn),String)
            End Get
            Set
                Me(Me.tablemoz_anno_attributes.nameColumn) = value
            End Set
        End Property
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tablemoz_anno_attributes.nameColumn)
        End Function
        Public Sub SetnameNull()
            Me(Me.tablemoz_anno_attributes.nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class moz_placesDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_placesRow)
        Public Event moz_placesRowChanging As moz_placesRowChangeEventHandler
        Public Event moz_placesRowChanged As moz_placesRowChangeEventHandler
        Public Event moz_placesRowDeleting As moz_placesRowChangeEventHandler
        Public Event moz_placesRowDeleted As moz_placesRowChangeEventHandler
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_places"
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property urlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnurl
            End Get
        End Property
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property
        Public ReadOnly Property rev_hostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrev_host
            End Get
        End Property
        Public ReadOnly Property visit_countColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvisit_count
            End Get
        End Property
        Public ReadOnly Property hiddenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhidden
            End Get
        End Property
        Public ReadOnly Property typedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntyped
            End Get
        End Property
        Public ReadOnly Property favicon_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfavicon_id
            End Get
        End Property
        Public ReadOnly Property frecencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrecency
            End Get
        End Property
        Public ReadOnly Property last_visit_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlast_visit_date
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnurl = MyBase.Columns("url")
            Me.columntitle = MyBase.Columns("title")
            Me.columnrev_host = MyBase.Columns("rev_host")
            Me.columnvisit_count = MyBase.Columns("visit_count")
            Me.columnhidden = MyBase.Columns("hidden")
            Me.columntyped = MyBase.Columns("typed")
            Me.columnfavicon_id = MyBase.Columns("favicon_id")
            Me.columnfrecency = MyBase.Columns("frecency")
            Me.columnlast_visit_date = MyBase.Columns("last_visit_date")
        End Sub
    End Class
    Partial Public Class moz_placesRow
        Inherits Global.System.Data.DataRow
        Private tablemoz_places As moz_placesDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_places = CType(Me.Table,moz_placesDataTable)
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_places.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_places.idColumn) = value
            End Set
        End Property
        Public Property url() As String
            Get
                If Me.IsurlNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablemoz_places.urlColumn),String)
            End Get
            Set
                Me(Me.tablemoz_places.urlColumn) = value
            End Set
        End Property
        Public Property title() As String
            Get
                If Me.IstitleNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablemoz_places.titleColumn),String)
            End Get
            Set
                Me(Me.tablemoz_places.titleColumn) = value
            End Set
        End Property
        Public Property rev_host() As String
            Get
                If Me.Isrev_hostNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablemoz_places.rev_hostColumn),String)
            End Get
            Set
                Me(Me.tablemoz_places.rev_hostColumn) = value
            End Set
        End Property
        Public Property visit_count() As Long
            Get
                Try
                    Return CType(Me(Me.tablemoz_places.visit_countColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'visit_count' in table 'moz_places' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_places.visit_countColumn) = value
            End Set
        End Property
        Public Property hidden() As Long
            Get
                Return CType(Me(Me.tablemoz_places.hiddenColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_places.hiddenColumn) = value
            End Set
        End Property
        Public Property typed() As Long
            Get
                Return CType(Me(Me.tablemoz_places.typedColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_places.typedColumn) = value
            End Set
        End Property
        Public Property favicon_id() As Long
            Get
                Try
                    Return CType(Me(Me.tablemoz_places.favicon_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'favicon_id' in table 'moz_places' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_places.favicon_idColumn) = value
            End Set
        End Property
        Public Property frecency() As Long
            Get
                Return CType(Me(Me.tablemoz_places.frecencyColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_places.frecencyColumn) = value
            End Set
        End Property
        Public Property last_visit_date() As Long
            Get
                Try
                    Return CType(Me(Me.tablemoz_places.last_visit_dateColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'last_visit_date' in table 'moz_places' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_places.last_visit_dateColumn) = value
            End Set
        End Property
        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.urlColumn)
        End Function
        Public Sub SeturlNull()
            Me(Me.tablemoz_places.urlColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.titleColumn)
        End Function
        Public Sub SettitleNull()
            Me(Me.tablemoz_places.titleColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isrev_hostNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.rev_hostColumn)
        End Function
        Public Sub Setrev_hostNull()
            Me(Me.tablemoz_places.rev_hostColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isvisit_countNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.visit_countColumn)
        End Function
        Public Sub Setvisit_countNull()
            Me(Me.tablemoz_places.visit_countColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isfavicon_idNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.favicon_idColumn)
        End Function
        Public Sub Setfavicon_idNull()
            Me(Me.tablemoz_places.favicon_idColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Islast_visit_dateNull() As Boolean
            Return Me.IsNull(Me.tablemoz_places.last_visit_dateColumn)
        End Function
        Public Sub Setlast_visit_dateNull()
            Me(Me.tablemoz_places.last_visit_dateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class moz_annosRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_annos = CType(Me.Table,moz_annosDataTable)
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_annos.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_annos.idColumn) = value
            End Set
        End Property
        Public Property place_id() As Long
            Get
                Try
                    Return CType(Me(Me.tablemoz_annos.place_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'place_id' in table 'moz_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_annos.place_idColumn) = value
            End Set
        End Property
    End Class
    Partial Public Class moz_bookmarksDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_bookmarksRow)
        Private columnid As Global.System.Data.DataColumn
        Private columntype As Global.System.Data.DataColumn
        Private columnfk As Global.System.Data.DataColumn
        Private columnparent As Global.System.Data.DataColumn
        Private columnposition As Global.System.Data.DataColumn
        Private columntitle As Global.System.Data.DataColumn
        Private columnkeyword_id As Global.System.Data.DataColumn
        Private columnfolder_type As Global.System.Data.DataColumn
        Private columndateAdded As Global.System.Data.DataColumn
        Private columnlastModified As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_bookmarks"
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype
            End Get
        End Property
        Public ReadOnly Property fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk
            End Get
        End Property
        Public ReadOnly Property parentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent
            End Get
        End Property
        Public ReadOnly Property positionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnposition
            End Get
        End Property
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property
        Public ReadOnly Property keyword_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeyword_id
            End Get
        End Property
        Public ReadOnly Property folder_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_type
            End Get
        End Property
        Public ReadOnly Property dateAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateAdded
            End Get
        End Property
        Public ReadOnly Property lastModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlastModified
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columntype = MyBase.Columns("type")
            Me.columnfk = MyBase.Columns("fk")
            Me.columnparent = MyBase.Columns("parent")
            Me.columnposition = MyBase.Columns("position")
            Me.columntitle = MyBase.Columns("title")
            Me.columnkeyword_id = MyBase.Columns("keyword_id")
            Me.columnfolder_type = MyBase.Columns("folder_type")
            Me.columndateAdded = MyBase.Columns("dateAdded")
            Me.columnlastModified = MyBase.Columns("lastModified")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columntype = New Global.System.Data.DataColumn("type", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype)
            Me.columnfk = New Global.System.Data.DataColumn("fk", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk)
            Me.columnparent = New Global.System.Data.DataColumn("parent", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent)
            Me.columnposition = New Global.System.Data.DataColumn("position", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnposition)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columnkeyword_id = New Global.System.Data.DataColumn("keyword_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeyword_id)
            Me.columnfolder_type = New Global.System.Data.DataColumn("folder_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfolder_type)
            Me.columndateAdded = New Global.System.Data.DataColumn("dateAdded", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAdded)
            Me.columnlastModified = New Global.System.Data.DataColumn("lastModified", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastModified)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
        End Sub
        Public Function Newmoz_bookmarksRow() As moz_bookmarksRow
            Return CType(Me.NewRow,moz_bookmarksRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_bookmarksRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_bookmarksRow)
        End Function
    End Class
    Partial Public Class moz_bookmarks_rootsDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_bookmarks_rootsRow)
        Public Event moz_bookmarks_rootsRowChanging As moz_bookmarks_rootsRowChangeEventHandler
        Public Event moz_bookmarks_rootsRowChanged As moz_bookmarks_rootsRowChangeEventHandler
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_bookmarks_roots"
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
        Public ReadOnly Property root_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnroot_name
            End Get
        End Property
        Public ReadOnly Property folder_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfolder_id
            End Get
        End Property
    End Class
    Partial Public Class moz_historyvisitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_historyvisitsRow)
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.CaseSensitive = table.CaseSensitive
            Me.Locale = table.Locale
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property from_visitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrom_visit
            End Get
        End Property
        Public ReadOnly Property place_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplace_id
            End Get
        End Property
        Public ReadOnly Property visit_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvisit_date
            End Get
        End Property
        Public ReadOnly Property visit_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvisit_type
            End Get
        End Property
        Public ReadOnly Property sessionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsession
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnfrom_visit = MyBase.Columns("from_visit")
            Me.columnplace_id = MyBase.Columns("place_id")
            Me.columnvisit_date = MyBase.Columns("visit_date")
            Me.columnvisit_type = MyBase.Columns("visit_type")
            Me.columnsession = MyBase.Columns("session")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnfrom_visit = New Global.System.Data.DataColumn("from_visit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrom_visit)
            Me.columnplace_id = New Global.System.Data.DataColumn("place_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplace_id)
            Me.columnvisit_date = New Global.System.Data.DataColumn("visit_date", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvisit_date)
            Me.columnvisit_type = New Global.System.Data.DataColumn("visit_type", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvisit_type)
            Me.columnsession = New Global.System.Data.DataColumn("session", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsession)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
        End Sub
        Public Function Newmoz_historyvisitsRow() As moz_historyvisitsRow
            Return CType(Me.NewRow,moz_historyvisitsRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_historyvisitsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_historyvisitsRow)
        End Function
    End Class
    Partial Public Class moz_inputhistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_inputhistoryRow)
        Private columnplace_id As Global.System.Data.DataColumn
        Private columninput As Global.System.Data.DataColumn
        Private columnuse_count As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_inputhistory"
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
        Public ReadOnly Property place_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplace_id
            End Get
        End Property
        Public ReadOnly Property inputColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninput
            End Get
        End Property
        Public ReadOnly Property use_countColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuse_count
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnplace_id = MyBase.Columns("place_id")
            Me.columninput = MyBase.Columns("input")
            Me.columnuse_count = MyBase.Columns("use_count")
        End Sub
        Private Sub InitClass()
            Me.columnplace_id = New Global.System.Data.DataColumn("place_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplace_id)
            Me.columninput = New Global.System.Data.DataColumn("input", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninput)
            Me.columnuse_count = New Global.System.Data.DataColumn("use_count", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuse_count)
            Me.columnplace_id.AllowDBNull = false
            Me.columninput.AllowDBNull = false
        End Sub
        Public Function Newmoz_inputhistoryRow() As moz_inputhistoryRow
            Return CType(Me.NewRow,moz_inputhistoryRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_inputhistoryRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_inputhistoryRow)
        End Function
    End Class
    Partial Public Class moz_items_annosDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_items_annosRow)
        Private columnid As Global.System.Data.DataColumn
        Private columnitem_id As Global.System.Data.DataColumn
        Private columnanno_attribute_id As Global.System.Data.DataColumn
        Private columnmime_type As Global.System.Data.DataColumn
        Private columncontent As Global.System.Data.DataColumn
        Private columnflags As Global.System.Data.DataColumn
        Private columnexpiration As Global.System.Data.DataColumn
        Private columntype As Global.System.Data.DataColumn
        Private columndateAdded As Global.System.Data.DataColumn
        Private columnlastModified As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_items_annos"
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property item_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem_id
            End Get
        End Property
        Public ReadOnly Property anno_attribute_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanno_attribute_id
            End Get
        End Property
        Public ReadOnly Property mime_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmime_type
            End Get
        End Property
        Public ReadOnly Property contentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontent
            End Get
        End Property
        Public ReadOnly Property flagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflags
            End Get
        End Property
        Public ReadOnly Property expirationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexpiration
            End Get
        End Property
        Public ReadOnly Property typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype
            End Get
        End Property
        Public ReadOnly Property dateAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateAdded
            End Get
        End Property
        Public ReadOnly Property lastModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlastModified
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnitem_id = MyBase.Columns("item_id")
            Me.columnanno_attribute_id = MyBase.Columns("anno_attribute_id")
            Me.columnmime_type = MyBase.Columns("mime_type")
            Me.columncontent = MyBase.Columns("content")
            Me.columnflags = MyBase.Columns("flags")
            Me.columnexpiration = MyBase.Columns("expiration")
            Me.columntype = MyBase.Columns("type")
            Me.columndateAdded = MyBase.Columns("dateAdded")
            Me.columnlastModified = MyBase.Columns("lastModified")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnitem_id = New Global.System.Data.DataColumn("item_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem_id)
            Me.columnanno_attribute_id = New Global.System.Data.DataColumn("anno_attribute_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanno_attribute_id)
            Me.columnmime_type = New Global.System.Data.DataColumn("mime_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmime_type)
            Me.columncontent = New Global.System.Data.DataColumn("content", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontent)
            Me.columnflags = New Global.System.Data.DataColumn("flags", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflags)
            Me.columnexpiration = New Global.System.Data.DataColumn("expiration", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexpiration)
            Me.columntype = New Global.System.Data.DataColumn("type", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype)
            Me.columndateAdded = New Global.System.Data.DataColumn("dateAdded", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAdded)
            Me.columnlastModified = New Global.System.Data.DataColumn("lastModified", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastModified)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
        End Sub
        Public Function Newmoz_items_annosRow() As moz_items_annosRow
            Return CType(Me.NewRow,moz_items_annosRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_items_annosRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_items_annosRow)
        End Function
    End Class
    Partial Public Class moz_keywordsDataTable
        Inherits Global.System.Data.TypedTableBase(Of moz_keywordsRow)
        Private columnid As Global.System.Data.DataColumn
        Private columnkeyword As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "moz_keywords"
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property keywordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeyword
            End Get
        End Property
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnkeyword = MyBase.Columns("keyword")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnkeyword = New Global.System.Data.DataColumn("keyword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeyword)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
        End Sub
        Public Function Newmoz_keywordsRow() As moz_keywordsRow
            Return CType(Me.NewRow,moz_keywordsRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New moz_keywordsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(moz_keywordsRow)
        End Function
    End Class
    Partial Public Class moz_keywordsRow
        Inherits Global.System.Data.DataRow
        Private tablemoz_keywords As moz_keywordsDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_keywords = CType(Me.Table,moz_keywordsDataTable)
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_keywords.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_keywords.idColumn) = value
            End Set
        End Property
        Public Property keyword() As String
            Get
                If Me.IskeywordNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tablemoz_keywords.keywordColumn),String)
            End Get
            Set
                Me(Me.tablemoz_keywords.keywordColumn) = value
            End Set
        End Property
        Public Function IskeywordNull() As Boolean
            Return Me.IsNull(Me.tablemoz_keywords.keywordColumn)
        End Function
        Public Sub SetkeywordNull()
            Me(Me.tablemoz_keywords.keywordColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Public Class moz_placesRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As moz_placesRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As moz_placesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As moz_placesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub moz_placesRowChangeEventHandler(ByVal sender As Object, ByVal e As moz_placesRowChangeEvent)
    Public Class moz_annosRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As moz_annosRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As moz_annosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As moz_annosRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub moz_annosRowChangeEventHandler(ByVal sender As Object, ByVal e As moz_annosRowChangeEvent)
    Public Class moz_bookmarks_rootsRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As moz_bookmarks_rootsRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As moz_bookmarks_rootsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As moz_bookmarks_rootsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub moz_bookmarks_rootsRowChangeEventHandler(ByVal sender As Object, ByVal e As moz_bookmarks_rootsRowChangeEvent)
    Public Class moz_faviconsRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As moz_faviconsRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As moz_faviconsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As moz_faviconsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub moz_faviconsRowChangeEventHandler(ByVal sender As Object, ByVal e As moz_faviconsRowChangeEvent)
End Class
