''' <summary>
''' Dialog that edits the two month counts and the yes/no flag held in PubData.AntalMdr. Load copies
''' the current values into the controls. OK checks both counts with IsValidTal, writes all three
''' back, records the change with RegistrerRettelse and closes with OK. Cancel closes without
''' touching PubData. F1 or Help opens help, and an unmodified PrintScreen prints the form.
''' </summary>
Public Class frmKalenderInfo

  Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
    ' Moving focus to the button fires the text boxes' Leave handlers, so the input is reformatted
    ' by FormatInputTal before it is validated.
    OK_Button.Select()

    ' Both checks run before any assignment, so PubData changes only when both counts pass. A
    ' failure returns focus to the rejected box.
    If IsValidTal(txtMdrTilDP2000.Text, 0, 0, 120, lblAntalMdrTilDp2000.Text) = False Then
      txtMdrTilDP2000.Select()
      Exit Sub
    End If

    If IsValidTal(txtMdrAdvarsel.Text, 0, 0, 120, lblAntalMdrAdvarsel.Text) = False Then
      txtMdrAdvarsel.Select()
      Exit Sub
    End If

    PubData.AntalMdr.TilDP2000 = Str2Tal(txtMdrTilDP2000.Text)
    PubData.AntalMdr.Advarsel = Str2Tal(txtMdrAdvarsel.Text)
    PubData.AntalMdr.AdvarselHvisOverlapTimeslagProgram = Cbo2Boolean(cboAdvarselOverlapTimeslagProgram.Text)

    ' The change is recorded only on this path, after the values are stored.
    RegistrerRettelse(PubLogonNiveau, Me.Text)

    DialogResult = Windows.Forms.DialogResult.OK
    Close()
  End Sub

  Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
    Cancel_Button.Select()

    DialogResult = Windows.Forms.DialogResult.Cancel
    Close()
  End Sub

  Private Sub frmKalenderInfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' Clearing first keeps the list at exactly the yes and no entries, even if Load runs again.
    cboAdvarselOverlapTimeslagProgram.Items.Clear()
    cboAdvarselOverlapTimeslagProgram.Items.Add(My.Resources.genJa)
    cboAdvarselOverlapTimeslagProgram.Items.Add(My.Resources.genNej)

    txtMdrTilDP2000.Text = Tal2Str(PubData.AntalMdr.TilDP2000)
    txtMdrAdvarsel.Text = Tal2Str(PubData.AntalMdr.Advarsel)
    cboAdvarselOverlapTimeslagProgram.Text = Boolean2Cbo(PubData.AntalMdr.AdvarselHvisOverlapTimeslagProgram)

    txtMdrTilDP2000.Select()
  End Sub

  Private Sub txtMdrTilDP2000_Leave(sender As Object, e As System.EventArgs) Handles txtMdrTilDP2000.Leave
    ' Each count box is reformatted when it loses focus, including just before OK validates it.
    txtMdrTilDP2000.Text = FormatInputTal(txtMdrTilDP2000.Text, 0)
  End Sub

  Private Sub txtMdrAdvarsel_Leave(sender As Object, e As System.EventArgs) Handles txtMdrAdvarsel.Leave
    txtMdrAdvarsel.Text = FormatInputTal(txtMdrAdvarsel.Text, 0)
  End Sub

  Private Sub Sub_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    If (e.KeyCode = Windows.Forms.Keys.F1 Or e.KeyCode = Keys.Help) Then
      VisHjaelp(Me, bmHjaelp.frmKalenderInfo)
      ' Marking the key handled stops further processing of F1 once help is shown.
      e.Handled = True
    End If
  End Sub

  Private Sub frmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    Select Case e.KeyCode
      Case Keys.PrintScreen
        ' PrintScreen combined with Alt, Ctrl or Shift is left unhandled so it keeps its normal
        ' behaviour.
        If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
          jpPrtForm.Print(Me)
          e.Handled = True
        Else
          e.Handled = False
        End If
      Case Else
        e.Handled = False
    End Select
  End Sub

	Private Sub lblAntalMdrTilDp2000_Click(sender As Object, e As EventArgs) Handles lblAntalMdrTilDp2000.Click

	End Sub
End Class
