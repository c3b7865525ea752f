''' <summary>
''' Viser en optaget udgangstest: filerne Bellexit&lt;17 cifre&gt;.log, som frmUdgangstestIndspil
''' skriver i datamappen, afgrænset af en periode. OK viser den valgte fil i frmVisFil.
''' </summary>
Public Class frmUdgangstestVis

    ''' <summary>
    ''' Taking focus first lets a date field's Leave handler run before the file is shown, in the
    ''' same way as btnOpdater_Click.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        VisFil()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmUdgangstestVis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The columns are rebuilt on each load, so the header never doubles if the form is shown
        ' again.
        livFiler.Columns.Clear()
        ' Den skjulte første kolonne holder filens fulde sti.
        livFiler.Columns.Add(My.Resources.dplogFilnavn, 0, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.dplogDato, 80, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.dplogKl, 80, HorizontalAlignment.Left)
        ' The default period runs from one month back up to today, so a recording made today is
        ' listed at once.
        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddMonths(-1))
        txtDatoTil.Text = Dato2ShortDateString(HentNu())
        ' The list is filled from the default period straight away; the user narrows it and
        ' presses btnOpdater.
        DanVisning()
        txtDatoFra.Select()
    End Sub

    Sub DanVisning()
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select()
            Exit Sub
        End If
        If Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select()
            Exit Sub
        End If
        ' A reversed period reports 3014 and leaves the earlier list untouched, because the list
        ' is cleared only after all checks pass.
        If DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then
            SkrivFejl(3014, "N", My.Resources.medd3014, "", "", "")
            txtDatoTil.Select()
            Exit Sub
        End If
        ' Only the date part is kept, so a whole day counts on both ends.
        Dim DatoFra As Date = DatoVaerdi(txtDatoFra.Text).Date
        Dim DatoTil As Date = DatoVaerdi(txtDatoTil.Text).Date

        livFiler.Items.Clear()
        Try
            ' Only the top level of the data folder is searched, and the 17 wildcards cover the
            ' timestamp part of the name.
            For Each Filnavn As String In My.Computer.FileSystem.GetFiles(PubIni.Datafilsti, FileIO.SearchOption.SearchTopLevelOnly, "Bellexit?????????????????.log")
                Dim Dato As Date = GetDatoFraUdgangstestFilnavn(Filnavn)
                ' The bounds are inclusive on the date alone: with from and to both set to the
                ' same day, a file stamped late that evening is still listed.
                If Dato.Date >= DatoFra And Dato.Date <= DatoTil Then
                    ' The item text is the full path, in the zero-width first column; VisFil reads
                    ' it back from there.
                    Dim lvItem As New ListViewItem(Filnavn)
                    lvItem.SubItems.Add(Dato2ShortDateString(Dato))
                    lvItem.SubItems.Add(Dato2LongTimeString(Dato))
                    livFiler.Items.Add(lvItem)
                End If
            Next
        Catch ex As Exception
            ' A failure during the scan reports 3017, and the rows added before the failure stay
            ' in the list.
            SkrivFejl(3017, "E", My.Resources.medd3017 & vbCrLf & PubSystemfejlMedd, Err.Number, Err.Description, "")
        End Try
        ' The list was just cleared, so nothing is selected; SelectedIndexChanged turns OK on
        ' again once a row is picked.
        OK_Button.Enabled = False
    End Sub

    Public Sub VisFil()
        ' OK and double-click both come here, so a double-click on empty space does nothing.
        If livFiler.SelectedItems.Count = 0 Then Exit Sub
        ' Et fuldt filnavn vises af frmVisFil som det er.
        PubVisFilnavn = livFiler.SelectedItems(0).Text
        ' The path goes to frmVisFil through the shared PubVisFilnavn; ShowDialog returns only
        ' when that dialog closes.
        frmVisFil.ShowDialog()
    End Sub

    Private Sub btnOpdater_Click(sender As Object, e As EventArgs) Handles btnOpdater.Click
        btnOpdater.Select()
        ' Rebuilding clears the selection, and focus goes back to the from-date field for the next
        ' change.
        DanVisning()
        txtDatoFra.Select()
    End Sub

    Private Sub livFiler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livFiler.SelectedIndexChanged
        ' OK is enabled only while a row is selected.
        OK_Button.Enabled = livFiler.SelectedItems.Count > 0
    End Sub

    Private Sub livFiler_DoubleClick(sender As Object, e As EventArgs) Handles livFiler.DoubleClick
        VisFil()
    End Sub

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        ' The typed date is normalised on Leave, before DanVisning validates it.
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub txtDatoTil_Leave(sender As Object, e As EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F1 and the Help key both open this form's help topic, and the key is marked handled.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmUdgangstestVis)
            e.Handled = True
        End If
    End Sub

    Private Sub frmUdgangstestVis_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Print Screen without Alt, Ctrl or Shift prints the form itself; any other key release is
        ' passed on.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
