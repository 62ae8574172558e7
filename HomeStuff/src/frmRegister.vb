''' <summary>
''' Collects the buyer's name and 10-character code, checks the code against one computed from the
''' name, and stores the result in APPSETTINGS.
''' </summary>
Public Class frmRegister

    Private Sub Register_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        ' Image 0 of this form's own image list is the dialog's icon.
        PictureBox1.Image = ImageList1.Images(0)
        lblThanks.Text = MakeMessage("Thank you for registering your copy of HomeStuff" & _
                                     " and for supporting the shareware concept.", 50)
        lblInstructions.Text = MakeMessage("Please enter your information below exactly" & _
                            " as shown in the email message you have received" & _
                            " in reponse to your purchase.", 50)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnCancel.Click
        ' After Dispose this instance cannot be shown again, so a new frmRegister is needed each
        ' time.
        Me.DialogResult = DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim DGobj As New BraneRia.DepGen, RegKey As String
        'check for presence of a name and presence of a key
        If txtName.Text.Length <> 0 And txtKey.Text.Length = 10 Then
            ' Computes the expected code from the typed name, EXTMAJORVERSION and REGKEYSIZE, then
            ' compares it with the entered text by plain string equality.
            RegKey = DGobj.StandardKey(txtName.Text, CInt(EXTMAJORVERSION), _
                                       REGKEYSIZE)
            'check for a match, comparing with caps
            If RegKey = txtKey.Text Then
                ' write the key (and name) into the settings
                RegKey = DGobj.StandardKey(RegKey, CInt(EXTMAJORVERSION), _
                                   REGKEYSIZE)
                APPSETTINGS("RegisteredKey") = RegKey
                APPSETTINGS("RegisteredName") = txtName.Text
                APPSETTINGS("MachineName") = Environment.MachineName
                ' Must run after the three settings are written, since it decides registration
                ' from them.
                PRODUCTISREGISTERED = ValidateRegistration()
                If PRODUCTISREGISTERED Then
                    MsgBox("Thank you for supporting the shareware concept!", _
                           MsgBoxStyle.OkOnly, "Registration Completed!")
                End If
                Application.DoEvents()
                ' The form closes after a match whether or not validation succeeded.
                Me.Dispose()
            Else
                MsgBox(MakeMessage("It appears that there is a problem" & _
                              " with reconciling your name to your registration" & _
                              " code. Please contact support@vendor.example for " & _
                              "assistance. ", 45), MsgBoxStyle.Critical, _
                              "Cannot register product")
            End If
        Else 'present a dialog to specify the correct details
            ' The two checks are independent: both messages can appear, and a name with an empty
            ' code shows none.
            If txtName.Text.Length = 0 Then
                MsgBox(MakeMessage("You must enter your name exactly as " & _
                        "shown in the email you received for purchasing " & _
                                    "HomeStuff", 45), MsgBoxStyle.Exclamation, _
                                    "Registration name error")
            End If
            ' Codes longer than 10 cannot be typed because txtKey.MaxLength is 10.
            If txtKey.Text.Length > 0 And txtKey.Text.Length < 10 Then
                MsgBox(MakeMessage("Your registration code does not" & _
                        " contain enough characters. Please try again!", 45), _
                        MsgBoxStyle.Exclamation, "Registration code error")
            End If
        End If
    End Sub

    Private Sub lblKey_Click(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles lblKey.Click

    End Sub

    Private Sub txtKey_TextChanged(ByVal sender As System.Object, _
                     ByVal e As System.EventArgs) Handles txtKey.TextChanged

    End Sub
End Class
