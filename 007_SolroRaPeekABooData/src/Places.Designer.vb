Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Places"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Places
    Inherits Global.System.Data.DataSet
    
    Private tablemoz_anno_attributes As moz_anno_attributesDataTable
    
    Private tablemoz_places As moz_placesDataTable
    
    Private tablemoz_annos As moz_annosDataTable
    
    Private tablemoz_bookmarks As moz_bookmarksDataTable
    
    Private tablemoz_bookmarks_roots As moz_bookmarks_rootsDataTable
    
    Private tablemoz_favicons As moz_faviconsDataTable
    
    Private tablemoz_historyvisits As moz_historyvisitsDataTable
    
    Private tablemoz_inputhistory As moz_inputhistoryDataTable
    
    Private tablemoz_items_annos As moz_items_annosDataTable
    
    Private tablemoz_keywords As moz_keywordsDataTable
    
    Private relationmoz_places_moz_inputhistory As Global.System.Data.DataRelation
    
    Private relationmoz_places_moz_favicons As Global.System.Data.DataRelation
    
    Private relationFK_moz_historyvisits_moz_places As Global.System.Data.DataRelation
    
    Private relationFK_moz_bookmarks_moz_keywords As Global.System.Data.DataRelation
    
    Private relationmoz_bookmarks_moz_items_annos As Global.System.Data.DataRelation
    
    Private relationmoz_anno_attributes_moz_items_annos As Global.System.Data.DataRelation
    
    Private relationmoz_anno_attributes_moz_annos As Global.System.Data.DataRelation
    
    Private relationmoz_places_moz_annos As Global.System.Data.DataRelation
    
    Private relationmoz_bookmarks_moz_bookmarks As Global.System.Data.DataRelation
    
    Private relationmoz_places_moz_bookmarks As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("moz_anno_attributes")) Is Nothing) Then
                MyBase.Tables.Add(New moz_anno_attributesDataTable(ds.Tables("moz_anno_attributes")))
            End If
            If (Not (ds.Tables("moz_places")) Is Nothing) Then
                MyBase.Tables.Add(New moz_placesDataTable(ds.Tables("moz_places")))
            End If
            If (Not (ds.Tables("moz_annos")) Is Nothing) Then
                MyBase.Tables.Add(New moz_annosDataTable(ds.Tables("moz_annos")))
            End If
            If (Not (ds.Tables("moz_bookmarks")) Is Nothing) Then
                MyBase.Tables.Add(New moz_bookmarksDataTable(ds.Tables("moz_bookmarks")))
            End If
            If (Not (ds.Tables("moz_bookmarks_roots")) Is Nothing) Then
                MyBase.Tables.Add(New moz_bookmarks_rootsDataTable(ds.Tables("moz_bookmarks_roots")))
            End If
            If (Not (ds.Tables("moz_favicons")) Is Nothing) Then
                MyBase.Tables.Add(New moz_faviconsDataTable(ds.Tables("moz_favicons")))
            End If
            If (Not (ds.Tables("moz_historyvisits")) Is Nothing) Then
                MyBase.Tables.Add(New moz_historyvisitsDataTable(ds.Tables("moz_historyvisits")))
            End If
            If (Not (ds.Tables("moz_inputhistory")) Is Nothing) Then
                MyBase.Tables.Add(New moz_inputhistoryDataTable(ds.Tables("moz_inputhistory")))
            End If
            If (Not (ds.Tables("moz_items_annos")) Is Nothing) Then
                MyBase.Tables.Add(New moz_items_annosDataTable(ds.Tables("moz_items_annos")))
            End If
            If (Not (ds.Tables("moz_keywords")) Is Nothing) Then
                MyBase.Tables.Add(New moz_keywordsDataTable(ds.Tables("moz_keywords")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_anno_attributes() As moz_anno_attributesDataTable
        Get
            Return Me.tablemoz_anno_attributes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_places() As moz_placesDataTable
        Get
            Return Me.tablemoz_places
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_annos() As moz_annosDataTable
        Get
            Return Me.tablemoz_annos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_bookmarks() As moz_bookmarksDataTable
        Get
            Return Me.tablemoz_bookmarks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_bookmarks_roots() As moz_bookmarks_rootsDataTable
        Get
            Return Me.tablemoz_bookmarks_roots
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_favicons() As moz_faviconsDataTable
        Get
            Return Me.tablemoz_favicons
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_historyvisits() As moz_historyvisitsDataTable
        Get
            Return Me.tablemoz_historyvisits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_inputhistory() As moz_inputhistoryDataTable
        Get
            Return Me.tablemoz_inputhistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_items_annos() As moz_items_annosDataTable
        Get
            Return Me.tablemoz_items_annos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property moz_keywords() As moz_keywordsDataTable
        Get
            Return Me.tablemoz_keywords
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Places = CType(MyBase.Clone,Places)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("moz_anno_attributes")) Is Nothing) Then
                MyBase.Tables.Add(New moz_anno_attributesDataTable(ds.Tables("moz_anno_attributes")))
            End If
            If (Not (ds.Tables("moz_places")) Is Nothing) Then
                MyBase.Tables.Add(New moz_placesDataTable(ds.Tables("moz_places")))
            End If
            If (Not (ds.Tables("moz_annos")) Is Nothing) Then
                MyBase.Tables.Add(New moz_annosDataTable(ds.Tables("moz_annos")))
            End If
            If (Not (ds.Tables("moz_bookmarks")) Is Nothing) Then
                MyBase.Tables.Add(New moz_bookmarksDataTable(ds.Tables("moz_bookmarks")))
            End If
            If (Not (ds.Tables("moz_bookmarks_roots")) Is Nothing) Then
                MyBase.Tables.Add(New moz_bookmarks_rootsDataTable(ds.Tables("moz_bookmarks_roots")))
            End If
            If (Not (ds.Tables("moz_favicons")) Is Nothing) Then
                MyBase.Tables.Add(New moz_faviconsDataTable(ds.Tables("moz_favicons")))
            End If
            If (Not (ds.Tables("moz_historyvisits")) Is Nothing) Then
                MyBase.Tables.Add(New moz_historyvisitsDataTable(ds.Tables("moz_historyvisits")))
            End If
            If (Not (ds.Tables("moz_inputhistory")) Is Nothing) Then
                MyBase.Tables.Add(New moz_inputhistoryDataTable(ds.Tables("moz_inputhistory")))
            End If
            If (Not (ds.Tables("moz_items_annos")) Is Nothing) Then
                MyBase.Tables.Add(New moz_items_annosDataTable(ds.Tables("moz_items_annos")))
            End If
            If (Not (ds.Tables("moz_keywords")) Is Nothing) Then
                MyBase.Tables.Add(New moz_keywordsDataTable(ds.Tables("moz_keywords")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablemoz_anno_attributes = CType(MyBase.Tables("moz_anno_attributes"),moz_anno_attributesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_anno_attributes) Is Nothing) Then
                Me.tablemoz_anno_attributes.InitVars
            End If
        End If
        Me.tablemoz_places = CType(MyBase.Tables("moz_places"),moz_placesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_places) Is Nothing) Then
                Me.tablemoz_places.InitVars
            End If
        End If
        Me.tablemoz_annos = CType(MyBase.Tables("moz_annos"),moz_annosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_annos) Is Nothing) Then
                Me.tablemoz_annos.InitVars
            End If
        End If
        Me.tablemoz_bookmarks = CType(MyBase.Tables("moz_bookmarks"),moz_bookmarksDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_bookmarks) Is Nothing) Then
                Me.tablemoz_bookmarks.InitVars
            End If
        End If
        Me.tablemoz_bookmarks_roots = CType(MyBase.Tables("moz_bookmarks_roots"),moz_bookmarks_rootsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_bookmarks_roots) Is Nothing) Then
                Me.tablemoz_bookmarks_roots.InitVars
            End If
        End If
        Me.tablemoz_favicons = CType(MyBase.Tables("moz_favicons"),moz_faviconsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_favicons) Is Nothing) Then
                Me.tablemoz_favicons.InitVars
            End If
        End If
        Me.tablemoz_historyvisits = CType(MyBase.Tables("moz_historyvisits"),moz_historyvisitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_historyvisits) Is Nothing) Then
                Me.tablemoz_historyvisits.InitVars
            End If
        End If
        Me.tablemoz_inputhistory = CType(MyBase.Tables("moz_inputhistory"),moz_inputhistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_inputhistory) Is Nothing) Then
                Me.tablemoz_inputhistory.InitVars
            End If
        End If
        Me.tablemoz_items_annos = CType(MyBase.Tables("moz_items_annos"),moz_items_annosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_items_annos) Is Nothing) Then
                Me.tablemoz_items_annos.InitVars
            End If
        End If
        Me.tablemoz_keywords = CType(MyBase.Tables("moz_keywords"),moz_keywordsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemoz_keywords) Is Nothing) Then
                Me.tablemoz_keywords.InitVars
            End If
        End If
        Me.relationmoz_places_moz_inputhistory = Me.Relations("moz_places_moz_inputhistory")
        Me.relationmoz_places_moz_favicons = Me.Relations("moz_places_moz_favicons")
        Me.relationFK_moz_historyvisits_moz_places = Me.Relations("FK_moz_historyvisits_moz_places")
        Me.relationFK_moz_bookmarks_moz_keywords = Me.Relations("FK_moz_bookmarks_moz_keywords")
        Me.relationmoz_bookmarks_moz_items_annos = Me.Relations("moz_bookmarks_moz_items_annos")
        Me.relationmoz_anno_attributes_moz_items_annos = Me.Relations("moz_anno_attributes_moz_items_annos")
        Me.relationmoz_anno_attributes_moz_annos = Me.Relations("moz_anno_attributes_moz_annos")
        Me.relationmoz_places_moz_annos = Me.Relations("moz_places_moz_annos")
        Me.relationmoz_bookmarks_moz_bookmarks = Me.Relations("moz_bookmarks_moz_bookmarks")
        Me.relationmoz_places_moz_bookmarks = Me.Relations("moz_places_moz_bookmarks")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Places"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Places.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablemoz_anno_attributes = New moz_anno_attributesDataTable
        MyBase.Tables.Add(Me.tablemoz_anno_attributes)
        Me.tablemoz_places = New moz_placesDataTable
        MyBase.Tables.Add(Me.tablemoz_places)
        Me.tablemoz_annos = New moz_annosDataTable
        MyBase.Tables.Add(Me.tablemoz_annos)
        Me.tablemoz_bookmarks = New moz_bookmarksDataTable
        MyBase.Tables.Add(Me.tablemoz_bookmarks)
        Me.tablemoz_bookmarks_roots = New moz_bookmarks_rootsDataTable
        MyBase.Tables.Add(Me.tablemoz_bookmarks_roots)
        Me.tablemoz_favicons = New moz_faviconsDataTable
        MyBase.Tables.Add(Me.tablemoz_favicons)
        Me.tablemoz_historyvisits = New moz_historyvisitsDataTable
        MyBase.Tables.Add(Me.tablemoz_historyvisits)
        Me.tablemoz_inputhistory = New moz_inputhistoryDataTable
        MyBase.Tables.Add(Me.tablemoz_inputhistory)
        Me.tablemoz_items_annos = New moz_items_annosDataTable
        MyBase.Tables.Add(Me.tablemoz_items_annos)
        Me.tablemoz_keywords = New moz_keywordsDataTable
        MyBase.Tables.Add(Me.tablemoz_keywords)
        Me.relationmoz_places_moz_inputhistory = New Global.System.Data.DataRelation("moz_places_moz_inputhistory", New Global.System.Data.DataColumn() {Me.tablemoz_places.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_inputhistory.place_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_places_moz_inputhistory)
        Me.relationmoz_places_moz_favicons = New Global.System.Data.DataRelation("moz_places_moz_favicons", New Global.System.Data.DataColumn() {Me.tablemoz_favicons.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_places.favicon_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_places_moz_favicons)
        Me.relationFK_moz_historyvisits_moz_places = New Global.System.Data.DataRelation("FK_moz_historyvisits_moz_places", New Global.System.Data.DataColumn() {Me.tablemoz_places.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_historyvisits.place_idColumn}, false)
        Me.Relations.Add(Me.relationFK_moz_historyvisits_moz_places)
        Me.relationFK_moz_bookmarks_moz_keywords = New Global.System.Data.DataRelation("FK_moz_bookmarks_moz_keywords", New Global.System.Data.DataColumn() {Me.tablemoz_bookmarks.keyword_idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_keywords.idColumn}, false)
        Me.Relations.Add(Me.relationFK_moz_bookmarks_moz_keywords)
        Me.relationmoz_bookmarks_moz_items_annos = New Global.System.Data.DataRelation("moz_bookmarks_moz_items_annos", New Global.System.Data.DataColumn() {Me.tablemoz_bookmarks.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_items_annos.item_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_bookmarks_moz_items_annos)
        Me.relationmoz_anno_attributes_moz_items_annos = New Global.System.Data.DataRelation("moz_anno_attributes_moz_items_annos", New Global.System.Data.DataColumn() {Me.tablemoz_anno_attributes.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_items_annos.anno_attribute_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_anno_attributes_moz_items_annos)
        Me.relationmoz_anno_attributes_moz_annos = New Global.System.Data.DataRelation("moz_anno_attributes_moz_annos", New Global.System.Data.DataColumn() {Me.tablemoz_anno_attributes.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_annos.anno_attribute_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_anno_attributes_moz_annos)
        Me.relationmoz_places_moz_annos = New Global.System.Data.DataRelation("moz_places_moz_annos", New Global.System.Data.DataColumn() {Me.tablemoz_places.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_annos.place_idColumn}, false)
        Me.Relations.Add(Me.relationmoz_places_moz_annos)
        Me.relationmoz_bookmarks_moz_bookmarks = New Global.System.Data.DataRelation("moz_bookmarks_moz_bookmarks", New Global.System.Data.DataColumn() {Me.tablemoz_bookmarks.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_bookmarks.parentColumn}, false)
        Me.Relations.Add(Me.relationmoz_bookmarks_moz_bookmarks)
        Me.relationmoz_places_moz_bookmarks = New Global.System.Data.DataRelation("moz_places_moz_bookmarks", New Global.System.Data.DataColumn() {Me.tablemoz_places.idColumn}, New Global.System.Data.DataColumn() {Me.tablemoz_bookmarks.fkColumn}, false)
        Me.Relations.Add(Me.relationmoz_places_moz_bookmarks)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_anno_attributes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_places() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_annos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_bookmarks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_bookmarks_roots() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_favicons() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_historyvisits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_inputhistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_items_annos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializemoz_keywords() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
