''' <summary>
''' TextBox for dates: typed keys are limited to digits, slashes and Backspace, with at most two
''' slashes and ten characters, and Value reads and writes Text in Short Date form.
''' </summary>
Public Class swDateBox
    Inherits System.Windows.Forms.TextBox

#Region "properties"

    Property Value() As Date
        Get
            ' Converting the string to Date throws InvalidCastException when the text is not a
            ' valid date.
            Return CType( Format( Me.Text, "Short Date"), Date)
        End Get

        Set(ByVal Value As Date)
            Me.Text = Format( Value, "Short Date" )
        End Set
    End Property

#End Region

#Region "events"

    Private Sub swDateBox_KeyPress(ByVal sender As Object, _
                                    ByVal e As _
                                    System.Windows.Forms.KeyPressEventArgs) _
                                    Handles MyBase.KeyPress

        'String of allowed characters
        Dim AllowedChars As String = "0123456789/"

        ' The key replaces the selected text, so only the text outside the selection is counted.
        Dim KeptText As String = Me.Text.Remove(Me.SelectionStart, Me.SelectionLength)

        ' If the character is pressed other than the allowed chars or more than two slashes, backspace is OK
        If (AllowedChars.IndexOf( e.KeyChar ) < 0 Or (e.KeyChar = "/" And Me.HasTwoSlashes( KeptText ))  Or _
            KeptText.Length >= 10) AndAlso e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region "methods"

    ''' <summary>
    ''' Returns True from two slashes upward, so "1/2/" refuses a third slash.
    ''' </summary>
    Private Function HasTwoSlashes(ByVal sValue As String) As Boolean
        Dim nCharCount As Integer

        For Each i As Char In sValue
            If i.ToString = "/"
                nCharCount = nCharCount + 1
            End If
        Next

        ' Returns true if two or more "/", otherwise false
        Select Case nCharCount
            Case 0, 1
                Return False
            Case Else
                Return True
        End Select
    End Function

#End Region

    ''' <summary>
    ''' An empty box gets today's date on entry; selecting all text lets typing replace it.
    ''' </summary>
    Private Sub swDateBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        If Me.Text.Length = 0 Then
            Me.Text = Format( Today.ToString(), "Short Date" )
        Else
            me.Text = Format(Me.Text, "Short Date")
        End If

        Me.SelectAll()
    End Sub
End Class
