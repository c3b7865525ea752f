''' <summary>
''' Shows the listing of a MIDI file that IndlaesMIDIfil(..., True) left in PubMIDIInfo.Visning.
''' </summary>
Public Class frmVisMIDI

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub frmVisMIDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The text is whatever PubMIDIInfo.Visning holds when the form loads; the form reads no
        ' file of its own.
        rtxMIDI.Text = PubMIDIInfo.Visning
        OK_Button.Select()
    End Sub

    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        ' Preview and print share Udskriv; only the Preview flag differs.
        jpPrtRtx.Preview = True
        Udskriv()
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.Preview = False
        Udskriv()
    End Sub

    Sub Udskriv()
        jpPrtRtx.DocumentName = My.Resources.vismidiDoknavn
        ' The header holds the user's short name and the MIDI listing title.
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.vismidiDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxMIDI)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' F1 or Help opens the help topic for this form.
            VisHjaelp(Me, bmHjaelp.frmVisMIDI)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Print Screen without modifiers prints the form itself; other keys are not handled.
        If e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
