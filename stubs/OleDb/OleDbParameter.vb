' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0) that hands the work on to SQLite
' through Mono.Data.Sqlite. Compiled into HomeStuff, it takes the place of Mono's System.Data.OleDb
' classes, which throw NotImplementedException.
Imports System.Data.Common
Imports System.Globalization

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A positional parameter. DbDataAdapter fills Value from SourceColumn and SourceVersion;
    ''' SqliteValue turns it into what SQLite stores for the Jet type (see there).
    ''' </summary>
    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        ''' <summary>The one text form of a date, written and compared (see SqliteValue).</summary>
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.FFFFFFF"

        ' DbType and OleDbType side by side, for the DbType property.
        Private Shared ReadOnly TypePairs(,) As Object = {
            {DbType.DateTime, OleDbType.Date}, {DbType.Currency, OleDbType.Currency},
            {DbType.Decimal, OleDbType.Decimal}, {DbType.Boolean, OleDbType.Boolean},
            {DbType.Int32, OleDbType.Integer}, {DbType.Int16, OleDbType.SmallInt},
            {DbType.Int64, OleDbType.BigInt}, {DbType.Double, OleDbType.Double},
            {DbType.Single, OleDbType.Single}, {DbType.Binary, OleDbType.LongVarBinary},
            {DbType.String, OleDbType.VarWChar}}

        Private _parameterName As String = ""
        Private _oleDbType As OleDbType = OleDbType.VarWChar
        Private _typeSet As Boolean
        Private _size As Integer
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _isNullable As Boolean
        Private _sourceColumn As String = ""
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current
        Private _sourceColumnNullMapping As Boolean
        Private _value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>Precision and scale are not kept: SQLite stores numbers without them.</summary>
        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, srcColumn As String,
                       srcVersion As DataRowVersion, value As Object)
            Me.New(parameterName, dbType)
            Me.Size = size
            Me.Direction = direction
            Me.IsNullable = isNullable
            SourceColumn = srcColumn
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return _oleDbType
            End Get
            Set(value As OleDbType)
                _oleDbType = value
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                For i As Integer = 0 To TypePairs.GetUpperBound(0)
                    If CType(TypePairs(i, 1), OleDbType) = _oleDbType Then Return CType(TypePairs(i, 0), DbType)
                Next
                Return DbType.Object
            End Get
            Set(value As DbType)
                For i As Integer = 0 To TypePairs.GetUpperBound(0)
                    If CType(TypePairs(i, 0), DbType) = value Then
                        OleDbType = CType(TypePairs(i, 1), OleDbType)
                        Return
                    End If
                Next
                Throw New ArgumentOutOfRangeException(NameOf(DbType), value, "No Jet type for this DbType.")
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _oleDbType = OleDbType.VarWChar
            _typeSet = False
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return _parameterName
            End Get
            Set(value As String)
                _parameterName = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(value As Integer)
                _size = value
            End Set
        End Property

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _isNullable
            End Get
            Set(value As Boolean)
                _isNullable = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _sourceColumnNullMapping
            End Get
            Set(value As Boolean)
                _sourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        ''' <summary>
        ''' The value as SQLite gets it, by the Jet type (or, when none was given, by the value's
        ''' type). A date becomes text in DateFormat, to the tick, so a date read back and bound
        ''' again in a WHERE (the optimistic-concurrency checks of modHomeStuff) equals the stored
        ''' text. Currency and other numbers become Double (REAL): a Decimal of up to 15 digits
        ''' comes back as the same Decimal. Yes/No becomes 1 or 0. Null and DBNull become NULL.
        ''' </summary>
        Friend Function SqliteValue() As Object
            If _value Is Nothing OrElse Convert.IsDBNull(_value) Then Return DBNull.Value
            Dim jetType As OleDbType = _oleDbType
            If Not _typeSet Then
                If TypeOf _value Is DateTime Then
                    jetType = OleDbType.Date
                ElseIf TypeOf _value Is Decimal Then
                    jetType = OleDbType.Currency
                ElseIf TypeOf _value Is Boolean Then
                    jetType = OleDbType.Boolean
                Else
                    Return _value
                End If
            End If
            Dim invariant As CultureInfo = CultureInfo.InvariantCulture
            Select Case jetType
                Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime
                    Return Convert.ToDateTime(_value, invariant).ToString(DateFormat, invariant)
                Case OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric, OleDbType.Double, OleDbType.Single
                    Return Convert.ToDouble(_value, invariant)
                Case OleDbType.Boolean
                    Return If(Convert.ToBoolean(_value, invariant), 1L, 0L)
                Case OleDbType.TinyInt, OleDbType.SmallInt, OleDbType.Integer, OleDbType.BigInt,
                     OleDbType.UnsignedTinyInt, OleDbType.UnsignedSmallInt, OleDbType.UnsignedInt
                    Return Convert.ToInt64(_value, invariant)
                Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar, OleDbType.WChar,
                     OleDbType.VarWChar, OleDbType.LongVarWChar, OleDbType.BSTR
                    Return Convert.ToString(_value, invariant)
                Case Else
                    Return _value
            End Select
        End Function
    End Class

End Namespace
