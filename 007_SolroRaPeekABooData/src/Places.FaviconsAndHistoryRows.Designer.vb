Partial Public Class Places
    Inherits Global.System.Data.DataSet
    
    Partial Public Class moz_bookmarks_rootsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property folder_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_bookmarks_roots.folder_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'folder_id' in table 'moz_bookmarks_roots' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_bookmarks_roots.folder_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isroot_nameNull() As Boolean
            Return Me.IsNull(Me.tablemoz_bookmarks_roots.root_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setroot_nameNull()
            Me(Me.tablemoz_bookmarks_roots.root_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfolder_idNull() As Boolean
            Return Me.IsNull(Me.tablemoz_bookmarks_roots.folder_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfolder_idNull()
            Me(Me.tablemoz_bookmarks_roots.folder_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class moz_faviconsRow
        Inherits Global.System.Data.DataRow
        
        Private tablemoz_favicons As moz_faviconsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_favicons = CType(Me.Table,moz_faviconsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_favicons.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_favicons.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property url() As String
            Get
                Try 
                    Return CType(Me(Me.tablemoz_favicons.urlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'url' in table 'moz_favicons' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_favicons.urlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property data() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablemoz_favicons.dataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'moz_favicons' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_favicons.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mime_type() As String
            Get
                Try 
                    Return CType(Me(Me.tablemoz_favicons.mime_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mime_type' in table 'moz_favicons' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_favicons.mime_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property expiration() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_favicons.expirationColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'expiration' in table 'moz_favicons' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_favicons.expirationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tablemoz_favicons.urlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SeturlNull()
            Me(Me.tablemoz_favicons.urlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tablemoz_favicons.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdataNull()
            Me(Me.tablemoz_favicons.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismime_typeNull() As Boolean
            Return Me.IsNull(Me.tablemoz_favicons.mime_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmime_typeNull()
            Me(Me.tablemoz_favicons.mime_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsexpirationNull() As Boolean
            Return Me.IsNull(Me.tablemoz_favicons.expirationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetexpirationNull()
            Me(Me.tablemoz_favicons.expirationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Getmoz_placesRows() As moz_placesRow()
            If (Me.Table.ChildRelations("moz_places_moz_favicons") Is Nothing) Then
                Return New moz_placesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("moz_places_moz_favicons")),moz_placesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class moz_historyvisitsRow
        Inherits Global.System.Data.DataRow
        
        Private tablemoz_historyvisits As moz_historyvisitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_historyvisits = CType(Me.Table,moz_historyvisitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_historyvisits.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_historyvisits.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property from_visit() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_historyvisits.from_visitColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'from_visit' in table 'moz_historyvisits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_historyvisits.from_visitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property place_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_historyvisits.place_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'place_id' in table 'moz_historyvisits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_historyvisits.place_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visit_date() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_historyvisits.visit_dateColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'visit_date' in table 'moz_historyvisits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_historyvisits.visit_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visit_type() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_historyvisits.visit_typeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'visit_type' in table 'moz_historyvisits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_historyvisits.visit_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property session() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_historyvisits.sessionColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'session' in table 'moz_historyvisits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_historyvisits.sessionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property moz_placesRow() As moz_placesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_moz_historyvisits_moz_places")),moz_placesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_moz_historyvisits_moz_places"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfrom_visitNull() As Boolean
            Return Me.IsNull(Me.tablemoz_historyvisits.from_visitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfrom_visitNull()
            Me(Me.tablemoz_historyvisits.from_visitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isplace_idNull() As Boolean
            Return Me.IsNull(Me.tablemoz_historyvisits.place_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setplace_idNull()
            Me(Me.tablemoz_historyvisits.place_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isvisit_dateNull() As Boolean
            Return Me.IsNull(Me.tablemoz_historyvisits.visit_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setvisit_dateNull()
            Me(Me.tablemoz_historyvisits.visit_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isvisit_typeNull() As Boolean
            Return Me.IsNull(Me.tablemoz_historyvisits.visit_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setvisit_typeNull()
            Me(Me.tablemoz_historyvisits.visit_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssessionNull() As Boolean
            Return Me.IsNull(Me.tablemoz_historyvisits.sessionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsessionNull()
            Me(Me.tablemoz_historyvisits.sessionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class moz_inputhistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablemoz_inputhistory As moz_inputhistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_inputhistory = CType(Me.Table,moz_inputhistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property place_id() As Long
            Get
                Return CType(Me(Me.tablemoz_inputhistory.place_idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_inputhistory.place_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property input() As String
            Get
                Return CType(Me(Me.tablemoz_inputhistory.inputColumn),String)
            End Get
            Set
                Me(Me.tablemoz_inputhistory.inputColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property use_count() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_inputhistory.use_countColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'use_count' in table 'moz_inputhistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_inputhistory.use_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property moz_placesRow() As moz_placesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("moz_places_moz_inputhistory")),moz_placesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("moz_places_moz_inputhistory"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isuse_countNull() As Boolean
            Return Me.IsNull(Me.tablemoz_inputhistory.use_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setuse_countNull()
            Me(Me.tablemoz_inputhistory.use_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class moz_items_annosRow
        Inherits Global.System.Data.DataRow
        
        Private tablemoz_items_annos As moz_items_annosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemoz_items_annos = CType(Me.Table,moz_items_annosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Long
            Get
                Return CType(Me(Me.tablemoz_items_annos.idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_items_annos.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property item_id() As Long
            Get
                Return CType(Me(Me.tablemoz_items_annos.item_idColumn),Long)
            End Get
            Set
                Me(Me.tablemoz_items_annos.item_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property anno_attribute_id() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.anno_attribute_idColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anno_attribute_id' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.anno_attribute_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mime_type() As String
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.mime_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mime_type' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.mime_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property content() As String
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.contentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'content' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.contentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property flags() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.flagsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flags' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.flagsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property expiration() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.expirationColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'expiration' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.expirationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property type() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.typeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateAdded() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.dateAddedColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateAdded' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.dateAddedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lastModified() As Long
            Get
                Try 
                    Return CType(Me(Me.tablemoz_items_annos.lastModifiedColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lastModified' in table 'moz_items_annos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablemoz_items_annos.lastModifiedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property moz_bookmarksRow() As moz_bookmarksRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("moz_bookmarks_moz_items_annos")),moz_bookmarksRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("moz_bookmarks_moz_items_annos"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property moz_anno_attributesRow() As moz_anno_attributesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("moz_anno_attributes_moz_items_annos")),moz_anno_attributesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("moz_anno_attributes_moz_items_annos"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isanno_attribute_idNull() As Boolean
            Return Me.IsNull(Me.tablemoz_items_annos.anno_attribute_idColumn)
        End Function
        
    End Class
    
End Class
