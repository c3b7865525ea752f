''' <summary>
''' Dialog for serial-port settings that reformats four numeric text boxes through FormatInputTal
''' when each loses focus. Cancel closes it with a Cancel result. F1 or Help opens this form's help
''' topic, and an unmodified Print Screen key prints the form.
''' </summary>
Public Class FrmComPort

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Moving focus to the button first raises Leave on the text box being edited, so its value
        ' is reformatted before the dialog closes.
        Cancel_Button.Select()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtDatabits_Leave(sender As Object, e As EventArgs) Handles txtDatabits.Leave
        ' The same reformatting with argument 0 runs when each of the other numeric boxes loses
        ' focus.
        txtDatabits.Text = FormatInputTal(txtDatabits.Text, 0)
    End Sub

    Private Sub TxtReadTimeout_Leave(sender As Object, e As EventArgs) Handles txtReadTimeout.Leave
        txtReadTimeout.Text = FormatInputTal(txtReadTimeout.Text, 0)
    End Sub

    Private Sub TxtWriteTimeout_Leave(sender As Object, e As EventArgs) Handles txtWriteTimeout.Leave
        txtWriteTimeout.Text = FormatInputTal(txtWriteTimeout.Text, 0)
    End Sub

    Private Sub TxtDSRTimeout_Leave(sender As Object, e As EventArgs) Handles txtDSRTimeout.Leave
        txtDSRTimeout.Text = FormatInputTal(txtDSRTimeout.Text, 0)
    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Vis vejledning, hvis F1 eller Help-knap bliver trykket ned
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmComPort)
            e.Handled = True
        End If

    End Sub

    Private Sub FrmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen counts; Alt, Ctrl or Shift with it leaves the key to normal
        ' handling.
        If (e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
