''' <summary>
''' Dialog that closes with a Cancel result from its cancel button, opens this form's help topic on
''' F1 or Help, and prints itself when PrintScreen is released with no modifier keys.
''' </summary>
Public Class frmCOMportnr
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            Call GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmComPortnr)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Any modifier, such as Alt+PrintScreen, skips printing and leaves the key unhandled for
        ' default processing.
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            'Printskærm
            GenerelleData.jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
