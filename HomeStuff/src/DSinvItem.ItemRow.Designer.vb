Option Strict Off
Option Explicit On

Partial Public Class DSinvItem
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MainViewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMainViewRow() As MainViewRow
            Return CType(Me.NewRow,MainViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MainViewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MainViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MainViewRowChangedEvent) Is Nothing) Then
                RaiseEvent MainViewRowChanged(Me, New MainViewRowChangeEvent(CType(e.Row,MainViewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MainViewRowChangingEvent) Is Nothing) Then
                RaiseEvent MainViewRowChanging(Me, New MainViewRowChangeEvent(CType(e.Row,MainViewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MainViewRowDeletedEvent) Is Nothing) Then
                RaiseEvent MainViewRowDeleted(Me, New MainViewRowChangeEvent(CType(e.Row,MainViewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MainViewRowDeletingEvent) Is Nothing) Then
                RaiseEvent MainViewRowDeleting(Me, New MainViewRowChangeEvent(CType(e.Row,MainViewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMainViewRow(ByVal row As MainViewRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DSinvItem = New DSinvItem
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MainViewDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class selInvItemRow
        Inherits Global.System.Data.DataRow
        
        Private tableselInvItem As selInvItemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableselInvItem = CType(Me.Table,selInvItemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invItemID() As Integer
            Get
                Return CType(Me(Me.tableselInvItem.invItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableselInvItem.invItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Model() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.ModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Model' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.ModelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.SerialNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.SerialNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.PurchPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchPrice' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.PurchPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.RepValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepValue' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.RepValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.PurchDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchDt' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.PurchDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WarrantyDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.WarrantyDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WarrantyDt' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.WarrantyDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WrtyNotes() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.WrtyNotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WrtyNotes' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.WrtyNotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemState() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.ItemStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemState' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.ItemStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureURI() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.PictureURIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PictureURI' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.PictureURIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptURI() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.ReceiptURIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptURI' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.ReceiptURIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.UPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPC' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.UPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property caseNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.caseNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'caseNum' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.caseNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlotNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.SlotNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SlotNum' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.SlotNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invTypesID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invTypesIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invTypesID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invTypesIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invCatsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invCatsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invCatsID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invCatsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invLocsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invLocsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invLocsID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invLocsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invRoomsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invRoomsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invRoomsID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invRoomsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invMfgID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invMfgIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invMfgID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invMfgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invPosID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.invPosIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invPosID' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.invPosIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepValDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.RepValDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepValDt' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.RepValDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property newItem() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.newItemColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'newItem' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.newItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tempPicture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.tempPictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tempPicture' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.tempPictureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Timestamp() As Date
            Get
                Try 
                    Return CType(Me(Me.tableselInvItem.TimestampColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Timestamp' in table 'selInvItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableselInvItem.TimestampColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableselInvItem.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.ModelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModelNull()
            Me(Me.tableselInvItem.ModelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNumberNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.SerialNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNumberNull()
            Me(Me.tableselInvItem.SerialNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchPriceNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.PurchPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchPriceNull()
            Me(Me.tableselInvItem.PurchPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepValueNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.RepValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepValueNull()
            Me(Me.tableselInvItem.RepValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchDtNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.PurchDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchDtNull()
            Me(Me.tableselInvItem.PurchDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWarrantyDtNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.WarrantyDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWarrantyDtNull()
            Me(Me.tableselInvItem.WarrantyDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableselInvItem.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWrtyNotesNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.WrtyNotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWrtyNotesNull()
            Me(Me.tableselInvItem.WrtyNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemStateNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.ItemStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemStateNull()
            Me(Me.tableselInvItem.ItemStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPictureURINull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.PictureURIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPictureURINull()
            Me(Me.tableselInvItem.PictureURIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptURINull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.ReceiptURIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptURINull()
            Me(Me.tableselInvItem.ReceiptURIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.UPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCNull()
            Me(Me.tableselInvItem.UPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscaseNumNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.caseNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcaseNumNull()
            Me(Me.tableselInvItem.caseNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSlotNumNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.SlotNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSlotNumNull()
            Me(Me.tableselInvItem.SlotNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvTypesIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invTypesIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvTypesIDNull()
            Me(Me.tableselInvItem.invTypesIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvCatsIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invCatsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvCatsIDNull()
            Me(Me.tableselInvItem.invCatsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvLocsIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invLocsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvLocsIDNull()
            Me(Me.tableselInvItem.invLocsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvRoomsIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invRoomsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvRoomsIDNull()
            Me(Me.tableselInvItem.invRoomsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvMfgIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invMfgIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvMfgIDNull()
            Me(Me.tableselInvItem.invMfgIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
