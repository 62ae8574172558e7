Option Strict Off
Imports System.Data.OleDb

''' <summary>
''' The program's settings, kept in the Settings table of the data file. Each value is read from
''' the table and written to it at once, so it outlasts the run. KeyName is compared as Jet
''' compares text, whatever its letter case.
''' </summary>
Friend Class Settings

    ''' <summary>
    ''' Reads the table once, so a file that can't be read as a database raises OleDbException here.
    ''' </summary>
    Public Sub New()
        ReadValue("KeyName", "")
    End Sub

    Public Function Find(ByVal key As String) As Boolean
        Return Not ReadValue("KeyName", key) Is Nothing
    End Function

    Default Public Property Item(ByVal key As String) As String
        Get
            Return ValueOrDefault(ReadValue("strValue", key), "")
        End Get
        Set(ByVal value As String)
            WriteValue("strValue", key, value)
        End Set
    End Property

    Public Property intKey(ByVal key As String) As Integer
        Get
            Return ValueOrDefault(ReadValue("intValue", key), 0)
        End Get
        Set(ByVal value As Integer)
            WriteValue("intValue", key, value)
        End Set
    End Property

    Public Property dtKey(ByVal key As String) As Date
        Get
            Return ValueOrDefault(ReadValue("dtValue", key), Date.MinValue)
        End Get
        Set(ByVal value As Date)
            WriteValue("dtValue", key, value)
        End Set
    End Property

    Public Property blnKey(ByVal key As String) As Boolean
        Get
            Return ValueOrDefault(ReadValue("blnValue", key), False)
        End Get
        Set(ByVal value As Boolean)
            WriteValue("blnValue", key, value)
        End Set
    End Property

    Private Function ValueOrDefault(ByVal value As Object, ByVal defaultValue As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
        Return value
    End Function

    ' Answers Nothing when the key is not in the table.
    Private Function ReadValue(ByVal column As String, ByVal key As String) As Object
        Using cn As New OleDbConnection(STROLEDBCN)
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT " & column & " FROM Settings WHERE KeyName = ?", cn)
            cmd.Parameters.Add(New OleDbParameter("@KeyName", key))
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Updates the key's row, or adds one when the key is new.
    Private Sub WriteValue(ByVal column As String, ByVal key As String, ByVal value As Object)
        Using cn As New OleDbConnection(STROLEDBCN)
            cn.Open()
            Dim cmd As New OleDbCommand("UPDATE Settings SET " & column & " = ? WHERE KeyName = ?", cn)
            cmd.Parameters.Add(New OleDbParameter("@" & column, value))
            cmd.Parameters.Add(New OleDbParameter("@KeyName", key))
            If cmd.ExecuteNonQuery() = 0 Then
                cmd.CommandText = "INSERT INTO Settings (" & column & ", KeyName) VALUES (?, ?)"
                cmd.ExecuteNonQuery()
            End If
        End Using
    End Sub

End Class
