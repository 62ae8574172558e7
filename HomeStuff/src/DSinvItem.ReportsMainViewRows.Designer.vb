Option Strict Off
Option Explicit On

Partial Public Class DSinvItem
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Reports1Row
        Inherits Global.System.Data.DataRow
        
        Private tableReports1 As Reports1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptURI() As String
            Get
                Try 
                    Return CType(Me(Me.tableReports1.ReceiptURIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptURI' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.ReceiptURIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invTypesID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invTypesIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invTypesID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invTypesIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invCatsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invCatsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invCatsID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invCatsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invLocsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invLocsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invLocsID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invLocsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invRoomsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invRoomsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invRoomsID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invRoomsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invMfgID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invMfgIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invMfgID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invMfgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invPosID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReports1.invPosIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invPosID' in table 'Reports1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReports1.invPosIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableReports1.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableReports1.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tableReports1.ModelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModelNull()
            Me(Me.tableReports1.ModelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNumberNull() As Boolean
            Return Me.IsNull(Me.tableReports1.SerialNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNumberNull()
            Me(Me.tableReports1.SerialNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchPriceNull() As Boolean
            Return Me.IsNull(Me.tableReports1.PurchPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchPriceNull()
            Me(Me.tableReports1.PurchPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepValueNull() As Boolean
            Return Me.IsNull(Me.tableReports1.RepValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepValueNull()
            Me(Me.tableReports1.RepValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchDtNull() As Boolean
            Return Me.IsNull(Me.tableReports1.PurchDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchDtNull()
            Me(Me.tableReports1.PurchDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWarrantyDtNull() As Boolean
            Return Me.IsNull(Me.tableReports1.WarrantyDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWarrantyDtNull()
            Me(Me.tableReports1.WarrantyDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableReports1.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableReports1.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstypeNameNull() As Boolean
            Return Me.IsNull(Me.tableReports1.typeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettypeNameNull()
            Me(Me.tableReports1.typeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocNameNull() As Boolean
            Return Me.IsNull(Me.tableReports1.locNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocNameNull()
            Me(Me.tableReports1.locNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoomNameNull() As Boolean
            Return Me.IsNull(Me.tableReports1.RoomNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoomNameNull()
            Me(Me.tableReports1.RoomNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmfgNameNull() As Boolean
            Return Me.IsNull(Me.tableReports1.mfgNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmfgNameNull()
            Me(Me.tableReports1.mfgNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsposNameNull() As Boolean
            Return Me.IsNull(Me.tableReports1.posNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetposNameNull()
            Me(Me.tableReports1.posNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvItemIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvItemIDNull()
            Me(Me.tableReports1.invItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPictureURINull() As Boolean
            Return Me.IsNull(Me.tableReports1.PictureURIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPictureURINull()
            Me(Me.tableReports1.PictureURIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptURINull() As Boolean
            Return Me.IsNull(Me.tableReports1.ReceiptURIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptURINull()
            Me(Me.tableReports1.ReceiptURIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvTypesIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invTypesIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvTypesIDNull()
            Me(Me.tableReports1.invTypesIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvCatsIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invCatsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvCatsIDNull()
            Me(Me.tableReports1.invCatsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvLocsIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invLocsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvLocsIDNull()
            Me(Me.tableReports1.invLocsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvRoomsIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invRoomsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvRoomsIDNull()
            Me(Me.tableReports1.invRoomsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvMfgIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invMfgIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvMfgIDNull()
            Me(Me.tableReports1.invMfgIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvPosIDNull() As Boolean
            Return Me.IsNull(Me.tableReports1.invPosIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvPosIDNull()
            Me(Me.tableReports1.invPosIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MainViewRow
        Inherits Global.System.Data.DataRow
        
        Private tableMainView As MainViewDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMainView = CType(Me.Table,MainViewDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invItemID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property typeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.typeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'typeName' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.typeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mfgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.mfgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mfgName' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.mfgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property posName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.posNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'posName' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.posNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property locName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.locNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'locName' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.locNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoomName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.RoomNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoomName' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.RoomNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMainView.PurchDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchDt' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.PurchDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMainView.PurchPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchPrice' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.PurchPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMainView.RepValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepValue' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.RepValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invTypesID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invTypesIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invTypesID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invTypesIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invCatsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invCatsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invCatsID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invCatsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invLocsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invLocsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invLocsID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invLocsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invRoomsID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invRoomsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invRoomsID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invRoomsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invMfgID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invMfgIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invMfgID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invMfgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property invPosID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMainView.invPosIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'invPosID' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.invPosIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.PFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PFlag' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.PFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.RFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RFlag' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.RFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.NFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NFlag' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.NFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.WFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WFlag' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.WFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocRoom() As String
            Get
                Try 
                    Return CType(Me(Me.tableMainView.LocRoomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocRoom' in table 'MainView' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMainView.LocRoomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinvItemIDNull() As Boolean
            Return Me.IsNull(Me.tableMainView.invItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinvItemIDNull()
            Me(Me.tableMainView.invItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstypeNameNull() As Boolean
            Return Me.IsNull(Me.tableMainView.typeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettypeNameNull()
            Me(Me.tableMainView.typeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableMainView.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableMainView.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmfgNameNull() As Boolean
            Return Me.IsNull(Me.tableMainView.mfgNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmfgNameNull()
            Me(Me.tableMainView.mfgNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsposNameNull() As Boolean
            Return Me.IsNull(Me.tableMainView.posNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetposNameNull()
            Me(Me.tableMainView.posNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocNameNull() As Boolean
            Return Me.IsNull(Me.tableMainView.locNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocNameNull()
            Me(Me.tableMainView.locNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoomNameNull() As Boolean
            Return Me.IsNull(Me.tableMainView.RoomNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoomNameNull()
            Me(Me.tableMainView.RoomNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchDtNull() As Boolean
            Return Me.IsNull(Me.tableMainView.PurchDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchDtNull()
            Me(Me.tableMainView.PurchDtColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
