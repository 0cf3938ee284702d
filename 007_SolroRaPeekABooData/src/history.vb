Option Strict Off
Option Explicit On

' The "history" DataSet: the urls table of Chrome's History database, as urlsTableAdapter fills it.
Partial Public Class history
    Inherits Global.System.Data.DataSet
    Private tableurls As urlsDataTable
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.DataSetName = "history"
        Me.tableurls = New urlsDataTable
        MyBase.Tables.Add(Me.tableurls)
        Me.EndInit
    End Sub
    Public ReadOnly Property urls() As urlsDataTable
        Get
            Return Me.tableurls
        End Get
    End Property
    Partial Public Class urlsDataTable
        Inherits Global.System.Data.TypedTableBase(Of urlsRow)
        Private columnid As Global.System.Data.DataColumn
        Private columnurl As Global.System.Data.DataColumn
        Private columntitle As Global.System.Data.DataColumn
        Private columnvisit_count As Global.System.Data.DataColumn
        Private columntyped_count As Global.System.Data.DataColumn
        Private columnlast_visit_time As Global.System.Data.DataColumn
        Private columnhidden As Global.System.Data.DataColumn
        Private columnfavicon_id As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New
            Me.TableName = "urls"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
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
        Public ReadOnly Property visit_countColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvisit_count
            End Get
        End Property
        Public ReadOnly Property typed_countColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntyped_count
            End Get
        End Property
        Public ReadOnly Property last_visit_timeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlast_visit_time
            End Get
        End Property
        Public ReadOnly Property hiddenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhidden
            End Get
        End Property
        Public ReadOnly Property favicon_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfavicon_id
            End Get
        End Property
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnurl = New Global.System.Data.DataColumn("url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnurl)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columnvisit_count = New Global.System.Data.DataColumn("visit_count", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvisit_count)
            Me.columntyped_count = New Global.System.Data.DataColumn("typed_count", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntyped_count)
            Me.columnlast_visit_time = New Global.System.Data.DataColumn("last_visit_time", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlast_visit_time)
            Me.columnhidden = New Global.System.Data.DataColumn("hidden", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhidden)
            Me.columnfavicon_id = New Global.System.Data.DataColumn("favicon_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfavicon_id)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnvisit_count.AllowDBNull = false
            Me.columntyped_count.AllowDBNull = false
            Me.columnlast_visit_time.AllowDBNull = false
            Me.columnhidden.AllowDBNull = false
        End Sub
        Public Function NewurlsRow() As urlsRow
            Return CType(Me.NewRow,urlsRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New urlsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(urlsRow)
        End Function
    End Class
    Partial Public Class urlsRow
        Inherits Global.System.Data.DataRow
        Private tableurls As urlsDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableurls = CType(Me.Table,urlsDataTable)
        End Sub
        Public Property id() As Long
            Get
                Return CType(Me(Me.tableurls.idColumn),Long)
            End Get
            Set
                Me(Me.tableurls.idColumn) = value
            End Set
        End Property
        Public Property url() As String
            Get
                If Me.IsurlNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tableurls.urlColumn),String)
            End Get
            Set
                Me(Me.tableurls.urlColumn) = value
            End Set
        End Property
        Public Property title() As String
            Get
                If Me.IstitleNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tableurls.titleColumn),String)
            End Get
            Set
                Me(Me.tableurls.titleColumn) = value
            End Set
        End Property
        Public Property visit_count() As Long
            Get
                Return CType(Me(Me.tableurls.visit_countColumn),Long)
            End Get
            Set
                Me(Me.tableurls.visit_countColumn) = value
            End Set
        End Property
        Public Property typed_count() As Long
            Get
                Return CType(Me(Me.tableurls.typed_countColumn),Long)
            End Get
            Set
                Me(Me.tableurls.typed_countColumn) = value
            End Set
        End Property
        Public Property last_visit_time() As Long
            Get
                Return CType(Me(Me.tableurls.last_visit_timeColumn),Long)
            End Get
            Set
                Me(Me.tableurls.last_visit_timeColumn) = value
            End Set
        End Property
        Public Property hidden() As Long
            Get
                Return CType(Me(Me.tableurls.hiddenColumn),Long)
            End Get
            Set
                Me(Me.tableurls.hiddenColumn) = value
            End Set
        End Property
        Public Property favicon_id() As Long
            Get
                Try
                    Return CType(Me(Me.tableurls.favicon_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'favicon_id' in table 'urls' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableurls.favicon_idColumn) = value
            End Set
        End Property
        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tableurls.urlColumn)
        End Function
        Public Sub SeturlNull()
            Me(Me.tableurls.urlColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableurls.titleColumn)
        End Function
        Public Sub SettitleNull()
            Me(Me.tableurls.titleColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function Isfavicon_idNull() As Boolean
            Return Me.IsNull(Me.tableurls.favicon_idColumn)
        End Function
        Public Sub Setfavicon_idNull()
            Me(Me.tableurls.favicon_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
