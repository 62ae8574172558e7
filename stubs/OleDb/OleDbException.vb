' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0) that hands the work on to SQLite
' through Mono.Data.Sqlite. Compiled into HomeStuff, it takes the place of Mono's System.Data.OleDb
' classes, which throw NotImplementedException.
Imports System.Runtime.InteropServices

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A failure of the database, raised for every SQLite error and for a Data Source that is
    ''' missing or is not a database. ErrorCode is E_FAIL (-2147467259), the code Jet gives for
    ''' these; modHomeStuff.Initialize takes it to mean a scrambled file and unscrambles it.
    ''' </summary>
    Public NotInheritable Class OleDbException
        Inherits ExternalException

        Private Const E_FAIL As Integer = -2147467259

        Friend Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
            HResult = E_FAIL
        End Sub
    End Class

End Namespace
