Partial Public Class DSinvItem
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Reports1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Reports1Row
            Get
                Return CType(Me.Rows(index),Reports1Row)
            End Get
        End Property
        
        Public Event Reports1RowChanging As Reports1RowChangeEventHandler
        
        Public Event Reports1RowChanged As Reports1RowChangeEventHandler
        
        Public Event Reports1RowDeleting As Reports1RowChangeEventHandler
        
        Public Event Reports1RowDeleted As Reports1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddReports1Row(ByVal row As Reports1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddReports1Row(ByVal Description As String, ByVal Model As String, ByVal SerialNumber As String, ByVal PurchPrice As Decimal, ByVal RepValue As Decimal, ByVal PurchDt As Date, ByVal WarrantyDt As Date, ByVal Notes As String, ByVal typeName As String, ByVal locName As String, ByVal RoomName As String, ByVal mfgName As String, ByVal posName As String, ByVal PictureURI As String, ByVal ReceiptURI As String, ByVal invTypesID As Integer, ByVal invCatsID As Integer, ByVal invLocsID As Integer, ByVal invRoomsID As Integer, ByVal invMfgID As Integer, ByVal invPosID As Integer) As Reports1Row
            Dim rowReports1Row As Reports1Row = CType(Me.NewRow,Reports1Row)
            Dim columnValuesArray() As Object = New Object() {Description, Model, SerialNumber, PurchPrice, RepValue, PurchDt, WarrantyDt, Notes, typeName, locName, RoomName, mfgName, posName, Nothing, PictureURI, ReceiptURI, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID}
            rowReports1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowReports1Row)
            Return rowReports1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Reports1DataTable = CType(MyBase.Clone,Reports1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Reports1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnModel = MyBase.Columns("Model")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnPurchPrice = MyBase.Columns("PurchPrice")
            Me.columnRepValue = MyBase.Columns("RepValue")
            Me.columnPurchDt = MyBase.Columns("PurchDt")
            Me.columnWarrantyDt = MyBase.Columns("WarrantyDt")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columntypeName = MyBase.Columns("typeName")
            Me.columnlocName = MyBase.Columns("locName")
            Me.columnRoomName = MyBase.Columns("RoomName")
            Me.columnmfgName = MyBase.Columns("mfgName")
            Me.columnposName = MyBase.Columns("posName")
            Me.columninvItemID = MyBase.Columns("invItemID")
            Me.columnPictureURI = MyBase.Columns("PictureURI")
            Me.columnReceiptURI = MyBase.Columns("ReceiptURI")
            Me.columninvTypesID = MyBase.Columns("invTypesID")
            Me.columninvCatsID = MyBase.Columns("invCatsID")
            Me.columninvLocsID = MyBase.Columns("invLocsID")
            Me.columninvRoomsID = MyBase.Columns("invRoomsID")
            Me.columninvMfgID = MyBase.Columns("invMfgID")
            Me.columninvPosID = MyBase.Columns("invPosID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnSerialNumber = New Global.System.Data.DataColumn("SerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNumber)
            Me.columnPurchPrice = New Global.System.Data.DataColumn("PurchPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchPrice)
            Me.columnRepValue = New Global.System.Data.DataColumn("RepValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepValue)
            Me.columnPurchDt = New Global.System.Data.DataColumn("PurchDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchDt)
            Me.columnWarrantyDt = New Global.System.Data.DataColumn("WarrantyDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarrantyDt)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columntypeName = New Global.System.Data.DataColumn("typeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntypeName)
            Me.columnlocName = New Global.System.Data.DataColumn("locName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocName)
            Me.columnRoomName = New Global.System.Data.DataColumn("RoomName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoomName)
            Me.columnmfgName = New Global.System.Data.DataColumn("mfgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmfgName)
            Me.columnposName = New Global.System.Data.DataColumn("posName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnposName)
            Me.columninvItemID = New Global.System.Data.DataColumn("invItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvItemID)
            Me.columnPictureURI = New Global.System.Data.DataColumn("PictureURI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPictureURI)
            Me.columnReceiptURI = New Global.System.Data.DataColumn("ReceiptURI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptURI)
            Me.columninvTypesID = New Global.System.Data.DataColumn("invTypesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvTypesID)
            Me.columninvCatsID = New Global.System.Data.DataColumn("invCatsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvCatsID)
            Me.columninvLocsID = New Global.System.Data.DataColumn("invLocsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvLocsID)
            Me.columninvRoomsID = New Global.System.Data.DataColumn("invRoomsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvRoomsID)
            Me.columninvMfgID = New Global.System.Data.DataColumn("invMfgID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvMfgID)
            Me.columninvPosID = New Global.System.Data.DataColumn("invPosID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvPosID)
            Me.columninvItemID.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewReports1Row() As Reports1Row
            Return CType(Me.NewRow,Reports1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Reports1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Reports1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Reports1RowChangedEvent) Is Nothing) Then
                RaiseEvent Reports1RowChanged(Me, New Reports1RowChangeEvent(CType(e.Row,Reports1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Reports1RowChangingEvent) Is Nothing) Then
                RaiseEvent Reports1RowChanging(Me, New Reports1RowChangeEvent(CType(e.Row,Reports1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Reports1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Reports1RowDeleted(Me, New Reports1RowChangeEvent(CType(e.Row,Reports1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Reports1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Reports1RowDeleting(Me, New Reports1RowChangeEvent(CType(e.Row,Reports1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveReports1Row(ByVal row As Reports1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DSinvItem = New DSinvItem()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "Reports1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MainViewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columninvItemID As Global.System.Data.DataColumn
        
        Private columntypeName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnmfgName As Global.System.Data.DataColumn
        
        Private columnposName As Global.System.Data.DataColumn
        
        Private columnlocName As Global.System.Data.DataColumn
        
        Private columnRoomName As Global.System.Data.DataColumn
        
        Private columnPurchDt As Global.System.Data.DataColumn
        
        Private columnPurchPrice As Global.System.Data.DataColumn
        
        Private columnRepValue As Global.System.Data.DataColumn
        
        Private columninvTypesID As Global.System.Data.DataColumn
        
        Private columninvCatsID As Global.System.Data.DataColumn
        
        Private columninvLocsID As Global.System.Data.DataColumn
        
        Private columninvRoomsID As Global.System.Data.DataColumn
        
        Private columninvMfgID As Global.System.Data.DataColumn
        
        Private columninvPosID As Global.System.Data.DataColumn
        
        Private columnPFlag As Global.System.Data.DataColumn
        
        Private columnRFlag As Global.System.Data.DataColumn
        
        Private columnNFlag As Global.System.Data.DataColumn
        
        Private columnWFlag As Global.System.Data.DataColumn
        
        Private columnLocRoom As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MainView"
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
        Public ReadOnly Property typeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntypeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mfgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmfgName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property posNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnposName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property locNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlocName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RoomNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoomName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchDt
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
        Public ReadOnly Property PFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocRoomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocRoom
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MainViewRow
            Get
                Return CType(Me.Rows(index),MainViewRow)
            End Get
        End Property
        
        Public Event MainViewRowChanging As MainViewRowChangeEventHandler
        
        Public Event MainViewRowChanged As MainViewRowChangeEventHandler
        
        Public Event MainViewRowDeleting As MainViewRowChangeEventHandler
        
        Public Event MainViewRowDeleted As MainViewRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMainViewRow(ByVal row As MainViewRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMainViewRow(ByVal typeName As String, ByVal Description As String, ByVal mfgName As String, ByVal posName As String, ByVal locName As String, ByVal RoomName As String, ByVal PurchDt As Date, ByVal PurchPrice As Decimal, ByVal RepValue As Decimal, ByVal invTypesID As Integer, ByVal invCatsID As Integer, ByVal invLocsID As Integer, ByVal invRoomsID As Integer, ByVal invMfgID As Integer, ByVal invPosID As Integer, ByVal PFlag As String, ByVal RFlag As String, ByVal NFlag As String, ByVal WFlag As String, ByVal LocRoom As String) As MainViewRow
            Dim rowMainViewRow As MainViewRow = CType(Me.NewRow,MainViewRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, typeName, Description, mfgName, posName, locName, RoomName, PurchDt, PurchPrice, RepValue, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID, PFlag, RFlag, NFlag, WFlag, LocRoom}
            rowMainViewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMainViewRow)
            Return rowMainViewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MainViewDataTable = CType(MyBase.Clone,MainViewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MainViewDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columninvItemID = MyBase.Columns("invItemID")
            Me.columntypeName = MyBase.Columns("typeName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnmfgName = MyBase.Columns("mfgName")
            Me.columnposName = MyBase.Columns("posName")
            Me.columnlocName = MyBase.Columns("locName")
            Me.columnRoomName = MyBase.Columns("RoomName")
            Me.columnPurchDt = MyBase.Columns("PurchDt")
            Me.columnPurchPrice = MyBase.Columns("PurchPrice")
            Me.columnRepValue = MyBase.Columns("RepValue")
            Me.columninvTypesID = MyBase.Columns("invTypesID")
            Me.columninvCatsID = MyBase.Columns("invCatsID")
            Me.columninvLocsID = MyBase.Columns("invLocsID")
            Me.columninvRoomsID = MyBase.Columns("invRoomsID")
            Me.columninvMfgID = MyBase.Columns("invMfgID")
            Me.columninvPosID = MyBase.Columns("invPosID")
            Me.columnPFlag = MyBase.Columns("PFlag")
            Me.columnRFlag = MyBase.Columns("RFlag")
            Me.columnNFlag = MyBase.Columns("NFlag")
            Me.columnWFlag = MyBase.Columns("WFlag")
            Me.columnLocRoom = MyBase.Columns("LocRoom")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columninvItemID = New Global.System.Data.DataColumn("invItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvItemID)
            Me.columntypeName = New Global.System.Data.DataColumn("typeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntypeName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnmfgName = New Global.System.Data.DataColumn("mfgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmfgName)
            Me.columnposName = New Global.System.Data.DataColumn("posName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnposName)
            Me.columnlocName = New Global.System.Data.DataColumn("locName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocName)
            Me.columnRoomName = New Global.System.Data.DataColumn("RoomName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoomName)
            Me.columnPurchDt = New Global.System.Data.DataColumn("PurchDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchDt)
            Me.columnPurchPrice = New Global.System.Data.DataColumn("PurchPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchPrice)
            Me.columnRepValue = New Global.System.Data.DataColumn("RepValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepValue)
            Me.columninvTypesID = New Global.System.Data.DataColumn("invTypesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvTypesID)
            Me.columninvCatsID = New Global.System.Data.DataColumn("invCatsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvCatsID)
            Me.columninvLocsID = New Global.System.Data.DataColumn("invLocsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvLocsID)
            Me.columninvRoomsID = New Global.System.Data.DataColumn("invRoomsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvRoomsID)
            Me.columninvMfgID = New Global.System.Data.DataColumn("invMfgID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvMfgID)
            Me.columninvPosID = New Global.System.Data.DataColumn("invPosID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninvPosID)
            Me.columnPFlag = New Global.System.Data.DataColumn("PFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFlag)
            Me.columnRFlag = New Global.System.Data.DataColumn("RFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFlag)
            Me.columnNFlag = New Global.System.Data.DataColumn("NFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNFlag)
            Me.columnWFlag = New Global.System.Data.DataColumn("WFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWFlag)
            Me.columnLocRoom = New Global.System.Data.DataColumn("LocRoom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocRoom)
            Me.columninvItemID.AutoIncrement = true
            Me.columnPFlag.ReadOnly = true
            Me.columnRFlag.ReadOnly = true
            Me.columnNFlag.ReadOnly = true
            Me.columnWFlag.ReadOnly = true
            Me.columnLocRoom.ReadOnly = true
        End Sub
        
    End Class
    
End Class
