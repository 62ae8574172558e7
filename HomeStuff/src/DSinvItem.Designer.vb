Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DSinvItem"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DSinvItem
    Inherits Global.System.Data.DataSet
    
    Private tableselInvItem As selInvItemDataTable
    
    Private tableinvLocs As invLocsDataTable
    
    Private tableinvMfg As invMfgDataTable
    
    Private tableinvPOS As invPOSDataTable
    
    Private tableinvRooms As invRoomsDataTable
    
    Private tableinvTypes As invTypesDataTable
    
    Private tableSettings As SettingsDataTable
    
    Private tableReports1 As Reports1DataTable
    
    Private tableMainView As MainViewDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("selInvItem")) Is Nothing) Then
                MyBase.Tables.Add(New selInvItemDataTable(ds.Tables("selInvItem")))
            End If
            If (Not (ds.Tables("invLocs")) Is Nothing) Then
                MyBase.Tables.Add(New invLocsDataTable(ds.Tables("invLocs")))
            End If
            If (Not (ds.Tables("invMfg")) Is Nothing) Then
                MyBase.Tables.Add(New invMfgDataTable(ds.Tables("invMfg")))
            End If
            If (Not (ds.Tables("invPOS")) Is Nothing) Then
                MyBase.Tables.Add(New invPOSDataTable(ds.Tables("invPOS")))
            End If
            If (Not (ds.Tables("invRooms")) Is Nothing) Then
                MyBase.Tables.Add(New invRoomsDataTable(ds.Tables("invRooms")))
            End If
            If (Not (ds.Tables("invTypes")) Is Nothing) Then
                MyBase.Tables.Add(New invTypesDataTable(ds.Tables("invTypes")))
            End If
            If (Not (ds.Tables("Settings")) Is Nothing) Then
                MyBase.Tables.Add(New SettingsDataTable(ds.Tables("Settings")))
            End If
            If (Not (ds.Tables("Reports1")) Is Nothing) Then
                MyBase.Tables.Add(New Reports1DataTable(ds.Tables("Reports1")))
            End If
            If (Not (ds.Tables("MainView")) Is Nothing) Then
                MyBase.Tables.Add(New MainViewDataTable(ds.Tables("MainView")))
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property selInvItem() As selInvItemDataTable
        Get
            Return Me.tableselInvItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property invLocs() As invLocsDataTable
        Get
            Return Me.tableinvLocs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property invMfg() As invMfgDataTable
        Get
            Return Me.tableinvMfg
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property invPOS() As invPOSDataTable
        Get
            Return Me.tableinvPOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property invRooms() As invRoomsDataTable
        Get
            Return Me.tableinvRooms
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property invTypes() As invTypesDataTable
        Get
            Return Me.tableinvTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Settings() As SettingsDataTable
        Get
            Return Me.tableSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Reports1() As Reports1DataTable
        Get
            Return Me.tableReports1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MainView() As MainViewDataTable
        Get
            Return Me.tableMainView
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DSinvItem = CType(MyBase.Clone,DSinvItem)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("selInvItem")) Is Nothing) Then
                MyBase.Tables.Add(New selInvItemDataTable(ds.Tables("selInvItem")))
            End If
            If (Not (ds.Tables("invLocs")) Is Nothing) Then
                MyBase.Tables.Add(New invLocsDataTable(ds.Tables("invLocs")))
            End If
            If (Not (ds.Tables("invMfg")) Is Nothing) Then
                MyBase.Tables.Add(New invMfgDataTable(ds.Tables("invMfg")))
            End If
            If (Not (ds.Tables("invPOS")) Is Nothing) Then
                MyBase.Tables.Add(New invPOSDataTable(ds.Tables("invPOS")))
            End If
            If (Not (ds.Tables("invRooms")) Is Nothing) Then
                MyBase.Tables.Add(New invRoomsDataTable(ds.Tables("invRooms")))
            End If
            If (Not (ds.Tables("invTypes")) Is Nothing) Then
                MyBase.Tables.Add(New invTypesDataTable(ds.Tables("invTypes")))
            End If
            If (Not (ds.Tables("Settings")) Is Nothing) Then
                MyBase.Tables.Add(New SettingsDataTable(ds.Tables("Settings")))
            End If
            If (Not (ds.Tables("Reports1")) Is Nothing) Then
                MyBase.Tables.Add(New Reports1DataTable(ds.Tables("Reports1")))
            End If
            If (Not (ds.Tables("MainView")) Is Nothing) Then
                MyBase.Tables.Add(New MainViewDataTable(ds.Tables("MainView")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableselInvItem = CType(MyBase.Tables("selInvItem"),selInvItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableselInvItem) Is Nothing) Then
                Me.tableselInvItem.InitVars
            End If
        End If
        Me.tableinvLocs = CType(MyBase.Tables("invLocs"),invLocsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinvLocs) Is Nothing) Then
                Me.tableinvLocs.InitVars
            End If
        End If
        Me.tableinvMfg = CType(MyBase.Tables("invMfg"),invMfgDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinvMfg) Is Nothing) Then
                Me.tableinvMfg.InitVars
            End If
        End If
        Me.tableinvPOS = CType(MyBase.Tables("invPOS"),invPOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinvPOS) Is Nothing) Then
                Me.tableinvPOS.InitVars
            End If
        End If
        Me.tableinvRooms = CType(MyBase.Tables("invRooms"),invRoomsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinvRooms) Is Nothing) Then
                Me.tableinvRooms.InitVars
            End If
        End If
        Me.tableinvTypes = CType(MyBase.Tables("invTypes"),invTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinvTypes) Is Nothing) Then
                Me.tableinvTypes.InitVars
            End If
        End If
        Me.tableSettings = CType(MyBase.Tables("Settings"),SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSettings) Is Nothing) Then
                Me.tableSettings.InitVars
            End If
        End If
        Me.tableReports1 = CType(MyBase.Tables("Reports1"),Reports1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableReports1) Is Nothing) Then
                Me.tableReports1.InitVars
            End If
        End If
        Me.tableMainView = CType(MyBase.Tables("MainView"),MainViewDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMainView) Is Nothing) Then
                Me.tableMainView.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DSinvItem"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DSinvItem.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableselInvItem = New selInvItemDataTable()
        MyBase.Tables.Add(Me.tableselInvItem)
        Me.tableinvLocs = New invLocsDataTable()
        MyBase.Tables.Add(Me.tableinvLocs)
        Me.tableinvMfg = New invMfgDataTable()
        MyBase.Tables.Add(Me.tableinvMfg)
        Me.tableinvPOS = New invPOSDataTable()
        MyBase.Tables.Add(Me.tableinvPOS)
        Me.tableinvRooms = New invRoomsDataTable()
        MyBase.Tables.Add(Me.tableinvRooms)
        Me.tableinvTypes = New invTypesDataTable()
        MyBase.Tables.Add(Me.tableinvTypes)
        Me.tableSettings = New SettingsDataTable()
        MyBase.Tables.Add(Me.tableSettings)
        Me.tableReports1 = New Reports1DataTable()
        MyBase.Tables.Add(Me.tableReports1)
        Me.tableMainView = New MainViewDataTable()
        MyBase.Tables.Add(Me.tableMainView)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeselInvItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinvLocs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinvMfg() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinvPOS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinvRooms() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinvTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReports1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMainView() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DSinvItem = New DSinvItem()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class selInvItemDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columninvItemID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        Private columnSerialNumber As Global.System.Data.DataColumn
        
        Private columnPurchPrice As Global.System.Data.DataColumn
        
        Private columnRepValue As Global.System.Data.DataColumn
        
        Private columnPurchDt As Global.System.Data.DataColumn
        
        Private columnWarrantyDt As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnWrtyNotes As Global.System.Data.DataColumn
        
        Private columnItemState As Global.System.Data.DataColumn
        
        Private columnPictureURI As Global.System.Data.DataColumn
        
        Private columnReceiptURI As Global.System.Data.DataColumn
        
        Private columnUPC As Global.System.Data.DataColumn
        
        Private columncaseNum As Global.System.Data.DataColumn
        
        Private columnSlotNum As Global.System.Data.DataColumn
        
        Private columninvTypesID As Global.System.Data.DataColumn
        
        Private columninvCatsID As Global.System.Data.DataColumn
        
        Private columninvLocsID As Global.System.Data.DataColumn
        
        Private columninvRoomsID As Global.System.Data.DataColumn
        
        Private columninvMfgID As Global.System.Data.DataColumn
        
        Private columninvPosID As Global.System.Data.DataColumn
        
        Private columnRepValDt As Global.System.Data.DataColumn
        
        Private columnnewItem As Global.System.Data.DataColumn
        
        Private columntempPicture As Global.System.Data.DataColumn
        
        Private columnTimestamp As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "selInvItem"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RepValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WarrantyDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWarrantyDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WrtyNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWrtyNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PictureURIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureURI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptURIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptURI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property caseNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncaseNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SlotNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlotNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invTypesIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvTypesID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invCatsIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvCatsID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invLocsIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvLocsID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invRoomsIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvRoomsID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invMfgIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvMfgID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property invPosIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninvPosID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RepValDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepValDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property newItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnewItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tempPictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntempPicture
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimestampColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimestamp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As selInvItemRow
            Get
                Return CType(Me.Rows(index),selInvItemRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddselInvItemRow(ByVal row As selInvItemRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddselInvItemRow( _
                    ByVal Description As String,  _
                    ByVal Model As String,  _
                    ByVal SerialNumber As String,  _
                    ByVal PurchPrice As Decimal,  _
                    ByVal RepValue As Decimal,  _
                    ByVal PurchDt As Date,  _
                    ByVal WarrantyDt As Date,  _
                    ByVal Notes As String,  _
                    ByVal WrtyNotes As String,  _
                    ByVal ItemState As String,  _
                    ByVal PictureURI As String,  _
                    ByVal ReceiptURI As String,  _
                    ByVal UPC As String,  _
                    ByVal caseNum As Integer,  _
                    ByVal SlotNum As Integer,  _
                    ByVal invTypesID As Integer,  _
                    ByVal invCatsID As Integer,  _
                    ByVal invLocsID As Integer,  _
                    ByVal invRoomsID As Integer,  _
                    ByVal invMfgID As Integer,  _
                    ByVal invPosID As Integer,  _
                    ByVal RepValDt As Date,  _
                    ByVal newItem As Boolean,  _
                    ByVal tempPicture() As Byte,  _
                    ByVal Timestamp As Date) As selInvItemRow
            Dim rowselInvItemRow As selInvItemRow = CType(Me.NewRow,selInvItemRow)
            rowselInvItemRow.ItemArray = New Object() {Nothing, Description, Model, SerialNumber, PurchPrice, RepValue, PurchDt, WarrantyDt, Notes, WrtyNotes, ItemState, PictureURI, ReceiptURI, UPC, caseNum, SlotNum, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID, RepValDt, newItem, tempPicture, Timestamp}
            Me.Rows.Add(rowselInvItemRow)
            Return rowselInvItemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByinvItemID(ByVal invItemID As Integer) As selInvItemRow
            Return CType(Me.Rows.Find(New Object() {invItemID}),selInvItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As selInvItemDataTable = CType(MyBase.Clone,selInvItemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New selInvItemDataTable()
        End Function
        
    End Class
    
End Class
