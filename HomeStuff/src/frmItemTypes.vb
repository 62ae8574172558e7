''' <summary>
''' Prompts for a new item type's category, then ends the dialog on either button by its
''' DialogResult, which ends ShowDialog without disposing the form, so the caller can still read
''' SelectedCategory and Yes afterwards.
''' </summary>
Public Class frmItemTypes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set this before showing the form, because Load copies it into the hint once.
    ''' </summary>
    Friend NewItemName As String = ""
    Friend mYesNo As Boolean = False

    Private Sub frmItemTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str As String = "You are about to add an ""Item Type"" to your database. Before you do so, please select one of the five categories that this item will be associated with. "
        str = str & vbCrLf & vbCrLf & "Hint: A """ & NewItemName & """ is a type of...?"
        Label1.Text = str
    End Sub


    ''' <summary>
    ''' Returns the checked option as a code, from Generic "0" through Software "4".
    ''' </summary>
    Friend Function SelectedCategory() As String
        If rdoGeneric.Checked = True Then
            Return "0"
        ElseIf rdoMusic.Checked = True Then
            Return "1"
        ElseIf rdoPublication.Checked = True Then
            Return "2"
        ElseIf rdoVideo.Checked = True Then
            Return "3"
        ElseIf rdoSoftware.Checked = True Then
            Return "4"
        End If
        ' Falls back to Generic if no option is checked.
        Return "0"
    End Function
    Friend Function Yes() As Boolean
        Return mYesNo
    End Function


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mYesNo = True
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Leaves the chosen category readable but marks the dialog as cancelled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mYesNo = False
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
