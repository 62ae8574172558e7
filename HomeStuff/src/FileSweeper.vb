Option Strict Off
Imports System.IO

''' <summary>
''' Holds the picture and receipt files that could not be deleted while they were in use, and
''' deletes them when asked; a file that still can't be deleted stays in the list.
''' </summary>
Friend Class FileSweeper

    Private mFileList As New ArrayList

    Public Sub AddFileToList(ByVal FileName As String)
        If Not mFileList.Contains(FileName) Then mFileList.Add(FileName)
    End Sub

    Public Sub KillFilesInList()
        For Each FileName As String In mFileList.ToArray()
            Try
                File.Delete(FileName)
                mFileList.Remove(FileName)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public ReadOnly Property NumFilesInList() As Integer
        Get
            Return mFileList.Count
        End Get
    End Property

    Public ReadOnly Property FileList() As ArrayList
        Get
            Return mFileList
        End Get
    End Property

End Class
