''' <summary>
''' Type, serienummer og ekstra info, som Funktioner > Indsæt type og serienr. skriver i DP2000 med
''' SETSR2. OK lægger dem i PubSetSerDP2000Type/SerialNumber/EkstraInfo; kalderen sender dem.
''' </summary>
Public Class frmSetSer
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Moving focus here fires the Leave handler of the text box being edited.
        OK_Button.Select()
        If Not IsValidStreng(cboDP2000Type.Text, 6, 6, lblDp2000type.Text) Then
            cboDP2000Type.Select()
        ElseIf Not IsValidStreng(txtSerialNumber.Text, 1, 16, lblSerialNumber.Text) Then
            txtSerialNumber.Select()
        ElseIf txtSerialNumber.Text = "0000000000000000" Then
            SkrivFejl(3070, "N", My.Resources.medd3070, "", "", "")
            txtSerialNumber.Select()
        Else
            PubSetSerDP2000Type = cboDP2000Type.Text
            PubSetSerSerialNumber = txtSerialNumber.Text
            PubSetSerEkstraInfo = txtEkstraInfo.Text
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub frmSetSer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The types are those of frmDP2000; they are added before HWid is matched against them.
        cboDP2000Type.Items.Clear()
        cboDP2000Type.Items.AddRange(Split("DP2010,DP2020,DP2030,DP2031,DP2040,DP2050,DP2051", ","))
        ' The configuration says what the controller should be; a missing or zero serial gets the
        ' default text. The extra info is only known from the connected controller.
        cboDP2000Type.Text = PubData.HW.HWid
        If PubData.HW.SerialNumber = "" Or PubData.HW.SerialNumber = "0000000000000000" Then
            txtSerialNumber.Text = My.Resources.svSerialDefault
        Else
            txtSerialNumber.Text = PubData.HW.SerialNumber
        End If
        txtEkstraInfo.Text = If(PubOnline, PubAktuelDP2000.EkstraInfo, "")
        lblSerialDefault.Text = My.Resources.svSerialDefault1
        cboDP2000Type.Select()
    End Sub
    Private Sub txtSerialNumber_Leave(sender As Object, e As EventArgs) Handles txtSerialNumber.Leave
        txtSerialNumber.Text = FormatInputString(txtSerialNumber.Text)
    End Sub
    Private Sub txtEkstraInfo_Leave(sender As Object, e As EventArgs) Handles txtEkstraInfo.Leave
        txtEkstraInfo.Text = FormatInputString(txtEkstraInfo.Text)
    End Sub
    Private Sub Sub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmSetSer)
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
