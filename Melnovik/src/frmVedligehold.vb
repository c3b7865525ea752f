''' <summary>
''' Sletter gamle data i datamappen: tidligere versioner af konfigurationen og de daterede logfiler
''' fra før en valgt dato. Den aktuelle konfiguration (PubAktuelMelnovikFilnavn) og de løbende
''' logfiler slettes aldrig.
''' </summary>
Public Class frmVedligehold

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Fokus flyttes først, så datofeltets Leave formaterer teksten.
        OK_Button.Select()

        If Not cbKonfig.Checked And Not cbDP2000log.Checked And Not cbUdgangstest.Checked Then
            SkrivFejl(3051, "N", My.Resources.medd3051, "", "", "")
            cbKonfig.Select()
            Exit Sub
        End If
        If Not IsValidDato(txtDatoFra.Text, lblDatoFra.Text) Then
            txtDatoFra.Select()
            Exit Sub
        End If
        Dim DatoFra As Date = DatoVaerdi(txtDatoFra.Text).Date
        If DatoFra > HentNu().Date Then
            SkrivFejl(3069, "N", My.Resources.medd3069, "", "", "")
            txtDatoFra.Select()
            Exit Sub
        End If

        If cbKonfig.Checked AndAlso Not SletFiler("Melnovik?????????????????.dat", AddressOf GetDatoFraMelnovikFilnavn, DatoFra, 1036, My.Resources.medd1036) Then Exit Sub
        If cbDP2000log.Checked AndAlso Not SletFiler("DP2000?????????????????.log", AddressOf GetDatoFraDP2000logFilnavn, DatoFra, 3016, My.Resources.medd3016) Then Exit Sub
        If cbUdgangstest.Checked AndAlso Not SletFiler("Bellexit?????????????????.log", AddressOf GetDatoFraUdgangstestFilnavn, DatoFra, 3017, My.Resources.medd3017) Then Exit Sub

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sletter de filer efter mønsteret, hvis dato efter navnet ligger før DatoFra. En fejl
    ''' meldes med den slags filers meddelelse og standser sletningen.
    ''' </summary>
    Private Function SletFiler(Moenster As String, DatoFraNavn As Func(Of String, Date), DatoFra As Date, Meddnr As Short, Medd As String) As Boolean
        Try
            For Each Filnavn As String In My.Computer.FileSystem.GetFiles(PubIni.Datafilsti, FileIO.SearchOption.SearchTopLevelOnly, Moenster)
                If DatoFraNavn(Filnavn).Date < DatoFra AndAlso
                   String.Compare(Filnavn, PubAktuelMelnovikFilnavn, StringComparison.OrdinalIgnoreCase) <> 0 Then
                    My.Computer.FileSystem.DeleteFile(Filnavn)
                End If
            Next
        Catch ex As Exception
            SkrivFejl(Meddnr, "E", Medd & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
            Return False
        End Try
        Return True
    End Function

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmVedligehold_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbKonfig.Checked = True
        cbDP2000log.Checked = False
        cbUdgangstest.Checked = False
        ' Udgangstest kan kun optages på Brimeno-niveau, som i frmKopierTilMappe.
        cbUdgangstest.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        ' Default slettes det, der er mere end et år gammelt.
        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddYears(-1))
        cbKonfig.Select()
    End Sub

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmVedligehold)
            e.Handled = True
        End If
    End Sub

    Private Sub frmVedligehold_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
