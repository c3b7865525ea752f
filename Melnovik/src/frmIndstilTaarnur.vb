''' <summary>
''' Funktioner > Synkroniser tårnur: tårnuret er stoppet, og her indtastes den dato og tid, dets
''' visning står på. OK lægger dem i PubTowerClock; kalderen sender dem med SETTWA.
''' </summary>
Public Class frmIndstilTaarnur
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Moving focus here fires the Leave handler, so the text is normalised before the check.
        OK_Button.Select()
        If Not IsValidDato(txtDato.Text, lblDato.Text) Then
            txtDato.Select()
        ElseIf Not IsValidHms(txtTid.Text, lblTid.Text) Then
            txtTid.Select()
        Else
            ' "HH:mm:ss" is split as in SætDP2000Ur and joined with the chosen date.
            Dim Dato As Date = DatoVaerdi(txtDato.Text)
            PubTowerClock = New DateTime(Dato.Year, Dato.Month, Dato.Day, Str2Tal(txtTid.Text.Substring(0, 2)), Str2Tal(txtTid.Text.Substring(3, 2)), Str2Tal(txtTid.Text.Substring(6, 2)))
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub frmIndstilTaarnur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The prompts of SætDP2000Ur name the fields and show their format.
        lblDato.Text = My.Resources.controlIndtastDato
        lblTid.Text = My.Resources.controlIndtastKlokkeslæt
        ' The caller has set PubTowerClock to the tower time of the last status, or to now.
        txtDato.Text = Dato2ShortDateString(PubTowerClock)
        txtTid.Text = Dato2LongTimeString(PubTowerClock)
        txtTid.Select()
    End Sub
    Private Sub txtDato_Leave(sender As Object, e As EventArgs) Handles txtDato.Leave
        txtDato.Text = FormatInputDato(txtDato.Text)
    End Sub
    Private Sub txtTid_Leave(sender As Object, e As EventArgs) Handles txtTid.Leave
        txtTid.Text = FormatInputHms(txtTid.Text)
    End Sub
    Private Sub Sub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmIndstilTaarnur)
            e.Handled = True
        End If
    End Sub
    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a plain PrintScreen, with no modifier key, prints the form.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
