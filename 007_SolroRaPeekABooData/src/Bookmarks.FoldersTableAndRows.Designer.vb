Option Strict Off
Option Explicit On

Partial Public Class Bookmarks
    Inherits Global.System.Data.DataSet
    
    Partial Public Class peek_foldersDataTable
        Inherits Global.System.Data.TypedTableBase(Of peek_foldersRow)
        
        Private columnbrowser_id As Global.System.Data.DataColumn
        
        Private columncomputer_name As Global.System.Data.DataColumn
        
        Private columndo_not_update_previews As Global.System.Data.DataColumn
        
        Private columnfolder_id As Global.System.Data.DataColumn
        
        Private columnfolder_name As Global.System.Data.DataColumn
        
        Private columnfolder_type As Global.System.Data.DataColumn
        
        Private columnnotes As Global.System.Data.DataColumn
        
        Private columnparent_id As Global.System.Data.DataColumn
        
        Private columnposition As Global.System.Data.DataColumn
        
        Private columnsynced As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event peek_foldersRowChanging As peek_foldersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event peek_foldersRowChanged As peek_foldersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event peek_foldersRowDeleting As peek_foldersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event peek_foldersRowDeleted As peek_foldersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnbrowser_id = New Global.System.Data.DataColumn("browser_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrowser_id)
            Me.columncomputer_name = New Global.System.Data.DataColumn("computer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomputer_name)
            Me.columndo_not_update_previews = New Global.System.Data.DataColumn("do_not_update_previews", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndo_not_update_previews)
            Me.columnfolder_id = New Global.System.Data.DataColumn("folder_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfolder_id)
            Me.columnfolder_name = New Global.System.Data.DataColumn("folder_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfolder_name)
            Me.columnfolder_type = New Global.System.Data.DataColumn("folder_type", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfolder_type)
            Me.columnnotes = New Global.System.Data.DataColumn("notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnotes)
            Me.columnparent_id = New Global.System.Data.DataColumn("parent_id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_id)
            Me.columnposition = New Global.System.Data.DataColumn("position", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnposition)
            Me.columnsynced = New Global.System.Data.DataColumn("synced", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsynced)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfolder_id}, true))
            Me.columncomputer_name.AllowDBNull = false
            Me.columncomputer_name.MaxLength = 2147483647
            Me.columnfolder_id.AutoIncrement = true
            Me.columnfolder_id.AutoIncrementSeed = -1
            Me.columnfolder_id.AutoIncrementStep = -1
            Me.columnfolder_id.AllowDBNull = false
            Me.columnfolder_id.Unique = true
            Me.columnfolder_name.AllowDBNull = false
            Me.columnfolder_name.MaxLength = 2147483647
            Me.columnfolder_type.AllowDBNull = false
            Me.columnnotes.MaxLength = 2147483647
            Me.columnposition.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newpeek_foldersRow() As peek_foldersRow
            Return CType(Me.NewRow,peek_foldersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New peek_foldersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(peek_foldersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.peek_foldersRowChangedEvent) Is Nothing) Then
                RaiseEvent peek_foldersRowChanged(Me, New peek_foldersRowChangeEvent(CType(e.Row,peek_foldersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.peek_foldersRowChangingEvent) Is Nothing) Then
                RaiseEvent peek_foldersRowChanging(Me, New peek_foldersRowChangeEvent(CType(e.Row,peek_foldersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.peek_foldersRowDeletedEvent) Is Nothing) Then
                RaiseEvent peek_foldersRowDeleted(Me, New peek_foldersRowChangeEvent(CType(e.Row,peek_foldersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.peek_foldersRowDeletingEvent) Is Nothing) Then
                RaiseEvent peek_foldersRowDeleting(Me, New peek_foldersRowChangeEvent(CType(e.Row,peek_foldersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removepeek_foldersRow(ByVal row As peek_foldersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Bookmarks = New Bookmarks()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "peek_foldersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class peek_update_historyRow
        Inherits Global.System.Data.DataRow
        
        Private tablepeek_update_history As peek_update_historyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepeek_update_history = CType(Me.Table,peek_update_historyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property update_history_id() As Long
            Get
                Return CType(Me(Me.tablepeek_update_history.update_history_idColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_update_history.update_history_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_id() As Long
            Get
                Return CType(Me(Me.tablepeek_update_history.bookmark_idColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_update_history.bookmark_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property update_date() As Date
            Get
                Return CType(Me(Me.tablepeek_update_history.update_dateColumn),Date)
            End Get
            Set
                Me(Me.tablepeek_update_history.update_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_text() As String
            Get
                If Me.Isbookmark_textNull() Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tablepeek_update_history.bookmark_textColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepeek_update_history.bookmark_textColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property image_file() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablepeek_update_history.image_fileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'image_file' in table 'peek_update_history' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_update_history.image_fileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property image_thumbnail_file() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablepeek_update_history.image_thumbnail_fileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'image_thumbnail_file' in table 'peek_update_history' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_update_history.image_thumbnail_fileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mht_file() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablepeek_update_history.mht_fileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mht_file' in table 'peek_update_history' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_update_history.mht_fileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property peek_bookmarksRow() As peek_bookmarksRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_peek_bookmarks_peek_update_history")),peek_bookmarksRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_peek_bookmarks_peek_update_history"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbookmark_textNull() As Boolean
            Return Me.IsNull(Me.tablepeek_update_history.bookmark_textColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbookmark_textNull()
            Me(Me.tablepeek_update_history.bookmark_textColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isimage_fileNull() As Boolean
            Return Me.IsNull(Me.tablepeek_update_history.image_fileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setimage_fileNull()
            Me(Me.tablepeek_update_history.image_fileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isimage_thumbnail_fileNull() As Boolean
            Return Me.IsNull(Me.tablepeek_update_history.image_thumbnail_fileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setimage_thumbnail_fileNull()
            Me(Me.tablepeek_update_history.image_thumbnail_fileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismht_fileNull() As Boolean
            Return Me.IsNull(Me.tablepeek_update_history.mht_fileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmht_fileNull()
            Me(Me.tablepeek_update_history.mht_fileColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class peek_tagsRow
        Inherits Global.System.Data.DataRow
        
        Private tablepeek_tags As peek_tagsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepeek_tags = CType(Me.Table,peek_tagsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tags_id() As Long
            Get
                Return CType(Me(Me.tablepeek_tags.tags_idColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_tags.tags_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablepeek_tags.bookmark_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bookmark_id' in table 'peek_tags' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_tags.bookmark_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tag() As String
            Get
                If Me.IstagNull() Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tablepeek_tags.tagColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepeek_tags.tagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property peek_bookmarksRow() As peek_bookmarksRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_peek_bookmarks_peek_tags")),peek_bookmarksRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_peek_bookmarks_peek_tags"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbookmark_idNull() As Boolean
            Return Me.IsNull(Me.tablepeek_tags.bookmark_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbookmark_idNull()
            Me(Me.tablepeek_tags.bookmark_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstagNull() As Boolean
            Return Me.IsNull(Me.tablepeek_tags.tagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettagNull()
            Me(Me.tablepeek_tags.tagColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class peek_bookmarksRow
        Inherits Global.System.Data.DataRow
        
        Private tablepeek_bookmarks As peek_bookmarksDataTable
        
        Private m_baseFileDirectory As String = Global.SolroRa.PeekABoo.Data.BLL.BookmarkDB.BaseFileDirectory
        Private m_bookmarkApplicationPath As String
        Private m_bookmarkIEPath As String
        Private m_htmlImagePage As String
        Private m_htmlImagePageCached As String
        Private m_mhtlmFilename As String
        Private m_schedule As ScheduleItem = New ScheduleItem
        Private m_searchMatchCount As Integer
        Private m_webSiteIconUnavailable As Boolean
        Private m_webSiteIconURL As String

        Private PreviewWidth As Integer = 60
        Private m_folderLocation As String = ""
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepeek_bookmarks = CType(Me.Table,peek_bookmarksDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_id() As Long
            Get
                Return CType(Me(Me.tablepeek_bookmarks.bookmark_idColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.bookmark_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_name() As String
            Get
                Return CType(Me(Me.tablepeek_bookmarks.bookmark_nameColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.bookmark_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bookmark_type() As Long
            Get
                Return CType(Me(Me.tablepeek_bookmarks.bookmark_typeColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.bookmark_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property browser_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.browser_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'browser_id' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.browser_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property computer_name() As String
            Get
                Return CType(Me(Me.tablepeek_bookmarks.computer_nameColumn),String)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.computer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property count_visited() As Long
            Get
                Return CType(Me(Me.tablepeek_bookmarks.count_visitedColumn),Long)
            End Get
            Set
                Me(Me.tablepeek_bookmarks.count_visitedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property country_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.country_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'country_id' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.country_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.date_createdColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_created' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_createdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_last_access() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.date_last_accessColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_last_access' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_last_accessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_last_notification() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.date_last_notificationColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_last_notification' in table 'peek_bookmarks' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_last_notificationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_last_updated() As Date
            Get
                Try 
                    Return CType(Me(Me.tablepeek_bookmarks.date_last_updatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_last_updated' in table 'peek_bookmarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablepeek_bookmarks.date_last_updatedColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
