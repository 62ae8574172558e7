' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0) that hands the work on to SQLite
' through Mono.Data.Sqlite. Compiled into HomeStuff, it takes the place of Mono's System.Data.OleDb
' classes, which throw NotImplementedException.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Rows read by SQLite. Mono.Data.Sqlite already types a column by its declared type
    ''' (DATETIME gives DateTime, CURRENCY Decimal, BIT Boolean, BLOB Byte()); the one change
    ''' made here is that its Int64 comes out as Int32, Jet's Long Integer and AutoNumber, as the
    ''' DataTables of HomeStuff and the adapters' untyped fills expect.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _reader As SqliteDataReader
        Private ReadOnly _command As SqliteCommand
        Private ReadOnly _closeConnection As OleDbConnection

        Friend Sub New(reader As SqliteDataReader, command As SqliteCommand, closeConnection As OleDbConnection)
            _reader = reader
            _command = command
            _closeConnection = closeConnection
        End Sub

        Public Overrides Function Read() As Boolean
            Try
                Return _reader.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Function NextResult() As Boolean
            Try
                Return _reader.NextResult()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Sub Close()
            If _reader.IsClosed Then Return
            _reader.Close()
            _command.Dispose()
            If _closeConnection IsNot Nothing Then _closeConnection.Close()
        End Sub

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _reader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _reader.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _reader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _reader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _reader.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _reader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Dim fieldType As Type = _reader.GetFieldType(ordinal)
            Return If(fieldType Is GetType(Long), GetType(Integer), fieldType)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim value As Object
            Try
                value = _reader.GetValue(ordinal)
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            If TypeOf value Is Long AndAlso CLng(value) >= Integer.MinValue AndAlso CLng(value) <= Integer.MaxValue Then Return CInt(value)
            Return value
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim count As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To count - 1
                values(i) = GetValue(i)
            Next
            Return count
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        ' The typed getters convert the value, so SUM() over a CURRENCY column (a Double in
        ' SQLite) reads with GetDecimal as Jet's Currency sum does (frmMain.RefreshMainView).
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' Unlike OleDb's typed getters, which throw InvalidCastException when the stored value
            ' is not already of the type asked for, these getters in this stub accept any value
            ' that Convert can turn into that type. For example, an Int32 of 5 read with GetDouble
            ' gives 5.0, where OleDb would throw.
            Return Convert.ToBoolean(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            ' In this stub a NULL column gives an empty string, because Convert.ToString turns
            ' DBNull into an empty string. OleDb's GetString throws InvalidCastException on NULL,
            ' so callers here must still test IsDBNull to tell the two apart.
            Return Convert.ToString(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return _reader.GetSchemaTable()
        End Function
    End Class

End Namespace
