''' <summary>
''' Channel combos are sorted, pick-only lists; Esc closes with DialogResult.Cancel.
''' </summary>
Friend Class frmRemoteDP433Tx

    ''' <summary>
    ''' The remote being edited. The caller sets it before ShowDialog and reads it back after OK;
    ''' OK gives it a new channel array.
    ''' </summary>
    Friend Remote As StructRemote

    Private Function Kanaler() As ComboBox()
        Return {cboChan1, cboChan2, cboChan3, cboChan4, cboChan5, cboChan6}
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim Kanal As New List(Of StructRemoteKanal)
        Dim NyKanal As StructRemoteKanal

        OK_Button.Select()
        If Not IsValidStreng(txtRemoteNavn.Text, 1, 20, lblRemotenavn.Text) Then
            txtRemoteNavn.Select()
            Exit Sub
        End If

        ' One channel entry per button with a program; the code is the text before the first
        ' space, and the "not used" entry starts with "--".
        For Nr As Integer = 1 To 6
            If Not Kanaler(Nr - 1).Text.StartsWith("--") Then
                NyKanal.Nr = Nr
                NyKanal.Programkode = Split(Kanaler(Nr - 1).Text, " ", 2)(0)
                Kanal.Add(NyKanal)
            End If
        Next
        Remote.Remotetype = "DP433Tx"
        Remote.Navn = txtRemoteNavn.Text
        Remote.KanalAntal = 6
        Remote.Kanal = Kanal.ToArray

        ' OK_Button sets no DialogResult in the designer.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmRemoteDP433Tx_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Labels() As Label = {lblChan1, lblChan2, lblChan3, lblChan4, lblChan5, lblChan6}

        lblRemotenavn.Text = My.Resources.frmRemoteNavn
        txtRemoteNavn.Text = Remote.Navn
        If txtRemoteNavn.Text = "" Then txtRemoteNavn.Text = My.Resources.remNavnDP433Tx

        For Nr As Integer = 1 To 6
            Dim cbo As ComboBox = Kanaler(Nr - 1)
            Labels(Nr - 1).Text = My.Resources.dmnuKanal & " " & Tal2Str(Nr)
            ' Ring programs and carillon programs, as frmTimeslag.DanSpilnavne lists carillons.
            cbo.Items.Clear()
            cbo.Items.Add("-- " & My.Resources.remAnvendesIkke)
            If PubData.Ringeprogram IsNot Nothing Then
                For Each Pgm As StructProgram In PubData.Ringeprogram
                    cbo.Items.Add(Pgm.Programkode & " " & Pgm.Programnavn)
                Next
            End If
            If PubData.Klokkespil IsNot Nothing Then
                For Each Pgm As StructKlokkespil In PubData.Klokkespil
                    If Pgm.Programkode.ToUpper.StartsWith("CZZ") Or Not Pgm.Programkode.ToUpper.StartsWith("CZ") Then
                        cbo.Items.Add(Pgm.Programkode & " " & Pgm.Programnavn)
                    End If
                Next
            End If
            ' The list is sorted, so the "not used" entry is found by its text.
            cbo.Text = "-- " & My.Resources.remAnvendesIkke
            If Remote.Kanal IsNot Nothing Then
                For Each Kanal As StructRemoteKanal In Remote.Kanal
                    If Kanal.Nr = Nr And Kanal.Programkode <> "" Then
                        cbo.Text = Kanal.Programkode & " " & PubData.GetProgramKlokkespilNavn(Kanal.Programkode)
                    End If
                Next
            End If
        Next
        txtRemoteNavn.Select()
    End Sub

    Private Sub txtRemoteNavn_Leave(sender As Object, e As EventArgs) Handles txtRemoteNavn.Leave
        txtRemoteNavn.Text = FormatInputString(txtRemoteNavn.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmRemoteDP433Tx)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
