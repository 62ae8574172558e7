' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0) that hands the work on to SQLite
' through Mono.Data.Sqlite. Compiled into HomeStuff, it takes the place of Mono's System.Data.OleDb
' classes, which throw NotImplementedException.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A connection to the SQLite file that the Data Source of a Jet connection string names. The
    ''' other keys (Provider, Mode, Jet OLEDB:...) are not used. One SQLite connection is held from
    ''' Open to Close, so SELECT @@IDENTITY on this object answers its own last insert.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _sqlite As SqliteConnection

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' The file named by Data Source. The program writes Windows paths; off Windows the
        ''' backslashes become slashes, since SQLite opens the file natively, outside MONO_IOMAP.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim keys As New DbConnectionStringBuilder()
                keys.ConnectionString = _connectionString
                Dim fileName As Object = Nothing
                If Not keys.TryGetValue("Data Source", fileName) Then Return ""
                If Path.DirectorySeparatorChar = "\"c Then Return CStr(fileName)
                Return CStr(fileName).Replace("\"c, Path.DirectorySeparatorChar)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return OpenSqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>
        ''' Opens the file, failing with OleDbException as Jet does when it is missing (FailIfMissing
        ''' keeps SQLite from creating it) or is not a database (a scrambled file fails on its header).
        ''' </summary>
        Public Overrides Sub Open()
            If _sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim keys As New SqliteConnectionStringBuilder()
            keys.DataSource = DataSource
            keys.FailIfMissing = True
            Dim sqlite As New SqliteConnection(keys.ToString())
            Try
                sqlite.Open()
                ' Reading the schema reads the file header, so a file that is not a database
                ' fails here rather than at its first query.
                Using probe As SqliteCommand = sqlite.CreateCommand()
                    probe.CommandText = "SELECT count(*) FROM sqlite_master"
                    probe.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                sqlite.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
            _sqlite = sqlite
        End Sub

        Public Overrides Sub Close()
            If _sqlite IsNot Nothing Then
                _sqlite.Dispose()
                _sqlite = Nothing
            End If
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException("The SQLite stand-in for Jet has no transactions.")
        End Function

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException("A Jet database is one file; there is no other database to change to.")
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The SQLite connection, for the commands; throws as OleDb does when closed.</summary>
        Friend ReadOnly Property OpenSqlite As SqliteConnection
            Get
                If _sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Return _sqlite
            End Get
        End Property
    End Class

End Namespace
