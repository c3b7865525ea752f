''' <summary>
''' Takes a new password twice and stores it encrypted in PubData.PW: the dealer's when
''' PubLoginFunktion is "F", else the user's. OK means a new password was stored.
''' </summary>
Public Class frmPassword

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()

        If Not IsValidStreng(txtNytPW.Text, 1, 20, lblNytPW.Text) Then
            txtNytPW.Select()
            Exit Sub
        End If
        ' Both entries must be the same, so a typing error is not stored unseen.
        If txtGentagPW.Text <> txtNytPW.Text Then
            SkrivFejl(2150, "N", My.Resources.medd2150, "", "", "")
            txtGentagPW.Text = ""
            txtGentagPW.Select()
            Exit Sub
        End If

        ' The type letter is the one frmLogon encrypts with when it checks the password.
        If PubLoginFunktion = "F" Then
            PubData.PW.Forhandler = KrypterPW(txtNytPW.Text, "F")
        Else
            PubData.PW.Bruger = KrypterPW(txtNytPW.Text, "K")
        End If

        RegistrerRettelse(PubLogonNiveau, Me.Text)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title names whose password is changed, as frmNavn does for names.
        If PubLoginFunktion = "F" Then
            Me.Text = "Password - " & My.Resources.dmnuForhandler
        Else
            Me.Text = "Password - " & My.Resources.dmnuBruger
        End If
        cbVisPW.Text = My.Resources.txtShowPassword
        cbVisPW.Checked = False
        txtNytPW.Text = ""
        txtGentagPW.Text = ""
        txtNytPW.Select()
    End Sub

    Private Sub cbVisPW_CheckedChanged(sender As Object, e As EventArgs) Handles cbVisPW.CheckedChanged
        txtNytPW.UseSystemPasswordChar = Not cbVisPW.Checked
        txtGentagPW.UseSystemPasswordChar = Not cbVisPW.Checked
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so F1 or Help reaches the form whichever control has focus.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmPassword)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen prints the form.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
