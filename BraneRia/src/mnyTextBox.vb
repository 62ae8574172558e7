''' <summary>
''' TextBox for amounts of money: typed keys are limited to digits, one period and Backspace, and
''' Text is shown in Standard format on entry and in Currency format when Value is set.
''' </summary>
Public Class mnyTextBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Variables "

    dim mValue as String = ""
    dim mDValue As Decimal
    Dim sValue As String

#End Region

#Region " Properties "

    Property Value() As Decimal
        Get
            ' A box that holds no number, empty or a lone period, is zero; Format and
            ' Convert.ToDecimal would throw on it.
            If Not IsNumeric(Me.Text) Then Return 0
            Me.sValue = Format(Me.Text, "Standard")
            Return Convert.ToDecimal(Me.sValue)
        End Get

        Set(ByVal Value As Decimal)
            Me.Text = Format( Value, "Currency" )
        End Set
    End Property

#End Region

#Region "Events"

    Private Sub mnyTextBox_KeyPress(ByVal sender As Object, _
                                    ByVal e As _
                                    System.Windows.Forms.KeyPressEventArgs) _
                                    Handles MyBase.KeyPress

        'String of allowed characters
        Dim AllowedChars As String = "0123456789."

        ' The key replaces the selected text, so a selected period does not count.
        Dim KeptText As String = Me.Text.Remove(Me.SelectionStart, Me.SelectionLength)

        ' If the character is pressed other than the allowed chars or more than one period, backspace is OK
        If (AllowedChars.IndexOf( e.KeyChar ) < 0 Or (e.KeyChar = "." And Me.HasPeriod( KeptText ) = True)) AndAlso e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns True once there is at least one period, so with "12.5" a second period is refused.
    ''' </summary>
    Private Function HasPeriod(ByVal sValue As String) As Boolean
        Dim nCharCount As Integer

        For Each i As Char In sValue
            If i.ToString = "."
                nCharCount = nCharCount + 1
            End If
        Next

        ' Returns true if one or more ".", otherwise false
        Select Case nCharCount
            Case 0
                Return False
            Case Else
                Return true
        End Select
    End Function

#End Region


    ''' <summary>
    ''' Selecting all text on entry lets typing replace the whole amount.
    ''' </summary>
    Private Sub mnyTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.Text = Format( Me.Text, "Standard")
        Me.SelectAll()
    End Sub
End Class
