''' <summary>
''' Shows the version, copyright and registration state; Buy opens the store and Register opens
''' frmRegister, after which the state is shown again.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "HomeStuff version " & EXTFULLVERSION
        lblCopyright.Text = COPYRIGHT
        ShowRegistration()
    End Sub

    Private Sub ShowRegistration()
        ' Called at load and again after frmRegister closes, so the label shows the state as it is
        ' then.
        If PRODUCTISREGISTERED Then
            lblRegistered.Text = "Registered to: " & REGNAME
        Else
            lblRegistered.Text = "*** EVALUATION: " & EvaluationDays() & " days remaining... ***"
        End If
        ' Buy and Register are enabled only while unregistered.
        btnBuy.Enabled = Not PRODUCTISREGISTERED
        btnRegister.Enabled = Not PRODUCTISREGISTERED
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        Process.Start(GetBuyURL("Braneria", "HomeStuff", EXTFULLVERSION))
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim myRegister As New frmRegister
        ' ShowDialog blocks until frmRegister closes, so the next line reads any registration made
        ' there.
        myRegister.ShowDialog()
        ShowRegistration()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
