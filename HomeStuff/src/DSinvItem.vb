Partial Public Class DSinvItem
    Inherits Global.System.Data.DataSet
    
    Partial Public Class selInvItemRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Returns True when invPosID holds DBNull in the row's current values; check it before any
        ''' typed read of the column, since a cast of DBNull fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvPosIDNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.invPosIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears invPosID by storing DBNull rather than zero, so IsinvPosIDNull returns True
        ''' afterwards; if the column forbids nulls, ADO.NET rejects the write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvPosIDNull()
            Me(Me.tableselInvItem.invPosIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests RepValDt for DBNull in the current row values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepValDtNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.RepValDtColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull into RepValDt; a null is the column's empty state and is distinct from any
        ''' stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepValDtNull()
            Me(Me.tableselInvItem.RepValDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests newItem for DBNull; a null here is distinct from any stored value, including zero
        ''' or False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnewItemNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.newItemColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to newItem; as with any column assignment, a row that was Unchanged
        ''' becomes Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnewItemNull()
            Me(Me.tableselInvItem.newItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests tempPicture for DBNull, so callers can tell an empty column from one holding data
        ''' before reading it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstempPictureNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.tempPictureColumn)
        End Function
        
        ''' <summary>
        ''' Empties tempPicture by writing DBNull; for a row already accepted, the earlier contents
        ''' stay available as the Original version until AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettempPictureNull()
            Me(Me.tableselInvItem.tempPictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests Timestamp for DBNull in the current row version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimestampNull() As Boolean
            Return Me.IsNull(Me.tableselInvItem.TimestampColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to Timestamp; like every indexer assignment on a DataRow, this raises the
        ''' table's ColumnChanging and ColumnChanged events for the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimestampNull()
            Me(Me.tableselInvItem.TimestampColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class invLocsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached typed reference to the owning invLocs table, set once in the constructor and used
        ''' by every accessor to find its column.
        ''' </summary>
        Private tableinvLocs As invLocsDataTable
        
        ''' <summary>
        ''' Friend, so only code in this assembly can call it; the DataRowBuilder comes from the
        ''' table when it makes a new row, as in NewRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casting Table to invLocsDataTable fails if the builder belongs to another table
            ' type, so a row of this class always sits in an invLocs table.
            Me.tableinvLocs = CType(Me.Table,invLocsDataTable)
        End Sub
        
        ''' <summary>
        ''' invLocsID has no Try block: a DBNull there fails in the Integer cast itself and surfaces
        ''' as that cast's exception rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invLocsID() As Integer
            Get
                Return CType(Me(Me.tableinvLocs.invLocsIDColumn),Integer)
            End Get
            Set
                Me(Me.tableinvLocs.invLocsIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns locName as a String; when the column holds DBNull the cast fails and the getter
        ''' rethrows as StrongTypingException naming the column and table, keeping the cast error as
        ''' inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property locName() As String
            Get
                Try 
                    Return CType(Me(Me.tableinvLocs.locNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'locName' in table 'invLocs' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes locName straight into the row; validation, constraints and change events
                ' come from the DataRow indexer, not from this property.
                Me(Me.tableinvLocs.locNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when locName is DBNull; read locName only when this is False to avoid the
        ''' StrongTypingException above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocNameNull() As Boolean
            Return Me.IsNull(Me.tableinvLocs.locNameColumn)
        End Function
        
        ''' <summary>
        ''' Sets locName to DBNull, after which IslocNameNull returns True and the getter throws
        ''' until a string is stored again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocNameNull()
            Me(Me.tableinvLocs.locNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class invMfgRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the invMfg table, assigned in the constructor; all column lookups in
        ''' this row go through it.
        ''' </summary>
        Private tableinvMfg As invMfgDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast ties the row to an invMfgDataTable; a builder from any other table would
            ' make construction fail.
            Me.tableinvMfg = CType(Me.Table,invMfgDataTable)
        End Sub
        
        ''' <summary>
        ''' invMfgID is read with a bare Integer cast, so a null ID throws the cast's exception
        ''' directly, unlike the wrapped getters below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invMfgID() As Integer
            Get
                Return CType(Me(Me.tableinvMfg.invMfgIDColumn),Integer)
            End Get
            Set
                Me(Me.tableinvMfg.invMfgIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' mfgName getter: DBNull makes the String cast throw, which is rethrown as
        ''' StrongTypingException with the column and table named.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mfgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableinvMfg.mfgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mfgName' in table 'invMfg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvMfg.mfgNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, after SetcontactIDNull, IscontactIDNull returns True and
        ''' reading contactID throws StrongTypingException; after contactID = 7 the getter returns
        ''' 7.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contactID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableinvMfg.contactIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contactID' in table 'invMfg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvMfg.contactIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for mfgName; pair it with the getter so an empty maker name is handled without
        ''' an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmfgNameNull() As Boolean
            Return Me.IsNull(Me.tableinvMfg.mfgNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears mfgName to DBNull rather than an empty string, so IsmfgNameNull can tell the two
        ''' apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmfgNameNull()
            Me(Me.tableinvMfg.mfgNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for contactID; needed because an Integer property cannot return an empty
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscontactIDNull() As Boolean
            Return Me.IsNull(Me.tableinvMfg.contactIDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in contactID; zero would be a stored value and would not make
        ''' IscontactIDNull return True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcontactIDNull()
            Me(Me.tableinvMfg.contactIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class invPOSRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the invPOS table, set in the constructor and shared by all accessors
        ''' of this row.
        ''' </summary>
        Private tableinvPOS As invPOSDataTable
        
        ''' <summary>
        ''' Friend constructor fed a DataRowBuilder by the table when it makes a row; it caches the
        ''' typed table right after the base constructor attaches the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableinvPOS = CType(Me.Table,invPOSDataTable)
        End Sub
        
        ''' <summary>
        ''' invPosID is cast straight to Integer without wrapping, so a DBNull value surfaces as the
        ''' raw cast failure.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invPosID() As Integer
            Get
                Return CType(Me(Me.tableinvPOS.invPosIDColumn),Integer)
            End Get
            Set
                Me(Me.tableinvPOS.invPosIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' posName getter wraps a failed String cast, as on DBNull, in StrongTypingException
        ''' carrying the cast error as inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property posName() As String
            Get
                Try 
                    Return CType(Me(Me.tableinvPOS.posNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'posName' in table 'invPOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvPOS.posNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same shape as contactID in invMfgRow but reads the invPOS table's own column; check
        ''' IscontactIDNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contactID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableinvPOS.contactIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contactID' in table 'invPOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvPOS.contactIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when posName is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsposNameNull() As Boolean
            Return Me.IsNull(Me.tableinvPOS.posNameColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to posName; for an accepted row the prior value stays available as the
        ''' Original version until changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetposNameNull()
            Me(Me.tableinvPOS.posNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for this table's contactID column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscontactIDNull() As Boolean
            Return Me.IsNull(Me.tableinvPOS.contactIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears contactID to DBNull; later reads through contactID throw until a number is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcontactIDNull()
            Me(Me.tableinvPOS.contactIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class invRoomsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the invRooms table, set once by the constructor.
        ''' </summary>
        Private tableinvRooms As invRoomsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casting Table binds this row to an invRoomsDataTable; any other table type makes the
            ' cast throw.
            Me.tableinvRooms = CType(Me.Table,invRoomsDataTable)
        End Sub
        
        ''' <summary>
        ''' invRoomsID is read without a Try block, so a null ID fails with the cast's exception
        ''' instead of StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invRoomsID() As Integer
            Get
                Return CType(Me(Me.tableinvRooms.invRoomsIDColumn),Integer)
            End Get
            Set
                Me(Me.tableinvRooms.invRoomsIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' roomName getter turns a failed cast, which happens when the column is DBNull, into
        ''' StrongTypingException naming 'roomName' and 'invRooms'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property roomName() As String
            Get
                Try 
                    Return CType(Me(Me.tableinvRooms.roomNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'roomName' in table 'invRooms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvRooms.roomNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for roomName, to call before the getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsroomNameNull() As Boolean
            Return Me.IsNull(Me.tableinvRooms.roomNameColumn)
        End Function
        
        ''' <summary>
        ''' Sets roomName to DBNull; IsroomNameNull returns True afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetroomNameNull()
            Me(Me.tableinvRooms.roomNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class invTypesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the invTypes table, used by all four properties and their null
        ''' helpers.
        ''' </summary>
        Private tableinvTypes As invTypesDataTable
        
        ''' <summary>
        ''' Friend constructor; the base constructor attaches the row before the typed table is
        ''' cached from Table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableinvTypes = CType(Me.Table,invTypesDataTable)
        End Sub
        
        ''' <summary>
        ''' The invTypesID cast is unwrapped, so a DBNull there throws the cast's own exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invTypesID() As Integer
            Get
                Return CType(Me(Me.tableinvTypes.invTypesIDColumn),Integer)
            End Get
            Set
                Me(Me.tableinvTypes.invTypesIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' typeName getter rethrows a failed String cast as StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property typeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableinvTypes.typeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'typeName' in table 'invTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvTypes.typeNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' invCatsID is an Integer column that may hold DBNull; test IsinvCatsIDNull first, since
        ''' the getter cannot return an empty value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invCatsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableinvTypes.invCatsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invCatsID' in table 'invTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinvTypes.invCatsIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' _Protected reads and writes the column named Protected, so the property name and the
        ''' column name differ.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Protected() As Boolean
            Get
                Try 
                    ' A DBNull in Protected makes the Boolean cast throw here; a null is never
                    ' read back as False.
                    Return CType(Me(Me.tableinvTypes._ProtectedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    ' The message names the column 'Protected', matching the column rather than
                    ' the property name _Protected.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Protected' in table 'invTypes' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores True or False in Protected; to empty the column, call Set_ProtectedNull
                ' instead.
                Me(Me.tableinvTypes._ProtectedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for typeName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstypeNameNull() As Boolean
            Return Me.IsNull(Me.tableinvTypes.typeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettypeNameNull()
            Me(Me.tableinvTypes.typeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for invCatsID; True means no value is stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvCatsIDNull() As Boolean
            Return Me.IsNull(Me.tableinvTypes.invCatsIDColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to invCatsID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvCatsIDNull()
            Me(Me.tableinvTypes.invCatsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks the Protected column behind _Protected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_ProtectedNull() As Boolean
            Return Me.IsNull(Me.tableinvTypes._ProtectedColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to Protected, after which reading _Protected throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_ProtectedNull()
            Me(Me.tableinvTypes._ProtectedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SettingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Settings table, cached by the constructor for every accessor in
        ''' this row.
        ''' </summary>
        Private tableSettings As SettingsDataTable
        
        ''' <summary>
        ''' Friend constructor taking the table's DataRowBuilder; it caches the typed table after
        ''' the base row is set up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSettings = CType(Me.Table,SettingsDataTable)
        End Sub
        
        ''' <summary>
        ''' KeyName has no Try block; reading it while it holds DBNull fails with the String cast's
        ''' own exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeyName() As String
            Get
                Return CType(Me(Me.tableSettings.KeyNameColumn),String)
            End Get
            Set
                Me(Me.tableSettings.KeyNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' strValue is one of four typed value columns in a row; each can be null on its own, so
        ''' test the one you read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property strValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSettings.strValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strValue' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSettings.strValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, a row with intValue = 30 and the other value columns null returns 30 here,
        ''' while reading strValue throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property intValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSettings.intValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'intValue' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSettings.intValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' dtValue returns a Date; a DBNull makes the Date cast fail and is rethrown as
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dtValue() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSettings.dtValueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dtValue' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSettings.dtValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The blnValue cast fails on DBNull rather than yielding False, so check IsblnValueNull
        ''' first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property blnValue() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSettings.blnValueColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnValue' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSettings.blnValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for strValue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstrValueNull() As Boolean
            Return Me.IsNull(Me.tableSettings.strValueColumn)
        End Function
        
        ''' <summary>
        ''' Clears strValue to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstrValueNull()
            Me(Me.tableSettings.strValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for intValue; an Integer read cannot report emptiness, so this is the check to
        ''' make before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsintValueNull() As Boolean
            Return Me.IsNull(Me.tableSettings.intValueColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to intValue, not zero, so IsintValueNull can tell an unset value from 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetintValueNull()
            Me(Me.tableSettings.intValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for dtValue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdtValueNull() As Boolean
            Return Me.IsNull(Me.tableSettings.dtValueColumn)
        End Function
        
        ''' <summary>
        ''' Clears dtValue to DBNull; no Date value, not even its minimum, counts as null here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdtValueNull()
            Me(Me.tableSettings.dtValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for blnValue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsblnValueNull() As Boolean
            Return Me.IsNull(Me.tableSettings.blnValueColumn)
        End Function
        
        ''' <summary>
        ''' Clears blnValue to DBNull, making it neither True nor False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetblnValueNull()
            Me(Me.tableSettings.blnValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Reports1Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Friend constructor receiving the table's DataRowBuilder; the cast below requires that
        ''' table to be a Reports1DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReports1 = CType(Me.Table,Reports1DataTable)
        End Sub
        
        ''' <summary>
        ''' Description getter rethrows a failed String cast, as on DBNull, as
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.DescriptionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Model follows the same rule: a DBNull value throws StrongTypingException instead of
        ''' returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Model() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.ModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Model' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.ModelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SerialNumber throws StrongTypingException when the column is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.SerialNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.SerialNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PurchPrice is read as Decimal; a DBNull price throws StrongTypingException rather than
        ''' returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReports1.PurchPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchPrice' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.PurchPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RepValue reads the same way; code summing values has to handle null rows itself, since
        ''' the getter throws on them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReports1.RepValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepValue' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.RepValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PurchDt returns a Date; a DBNull date throws StrongTypingException instead of returning
        ''' the minimum Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableReports1.PurchDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchDt' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.PurchDtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' WarrantyDt follows the same rule as PurchDt.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WarrantyDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableReports1.WarrantyDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WarrantyDt' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.WarrantyDtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Notes throws StrongTypingException when the column is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.NotesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' typeName here is a column of Reports1, read only from this table's values and
        ''' independent of invTypesRow.typeName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property typeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.typeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'typeName' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.typeNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' locName here reads the Reports1 column of that name, not the invLocs table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property locName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.locNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'locName' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.locNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RoomName is spelled with a capital R, unlike roomName in invRoomsRow; lookups go through
        ''' RoomNameColumn.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoomName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.RoomNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoomName' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.RoomNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' mfgName reads the Reports1 column and throws StrongTypingException on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mfgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.mfgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mfgName' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.mfgNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' posName reads the Reports1 column and throws StrongTypingException on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property posName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.posNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'posName' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.posNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' invItemID is wrapped in Try, unlike the ID getters of the other rows, so a DBNull ID
        ''' here gives StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invItemID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invItemIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PictureURI is held as a plain String; the getter does no parsing or checking of its
        ''' form.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureURI() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.PictureURIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PictureURI' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter stores the string as given; nothing here checks it.
                Me(Me.tableReports1.PictureURIColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
