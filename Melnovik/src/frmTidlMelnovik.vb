''' <summary>
''' Tidligere versioner af konfigurationen: hver gemning er en fil Melnovik&lt;17 cifre&gt;.dat i
''' datamappen. Den valgte indlæses og gemmes som den nyeste, som "Hent indstillinger fra mappe"
''' gør. OK betyder at en anden konfiguration er blevet den aktuelle.
''' </summary>
Public Class frmTidlMelnovik

    ''' <summary>
    ''' The selected file is loaded into PubData, logged and saved as the current configuration; the
    ''' dialog closes only when both the load and the save succeed.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        ' With no row selected the click does nothing and the dialog stays open.
        If livFiler.SelectedItems.Count = 0 Then Exit Sub
        ' The item text is the hidden first column, so this is the file's full path.
        Dim Filnavn As String = livFiler.SelectedItems(0).Text

        If Not IndlaesMelnovikDat(Filnavn) Then
            SkrivFejl(336, "E", My.Resources.medd0336)
            ' PubData er nu kun delvist indlæst, så den aktuelle konfiguration indlæses igen.
            IndlaesMelnovikDat("")
            Exit Sub
        End If
        ' Only the file name part, without its folder, goes into the change log.
        RegistrerRettelse(-1, My.Resources.tidlKonfigIndlaest & " " & My.Computer.FileSystem.GetName(Filnavn))
        ' If saving fails, the dialog stays open with PubData still holding the loaded file.
        If SkrivMelnovik() Then
            SkrivFejl(334, "I", My.Resources.medd0334, Filnavn)
        Else
            SkrivFejl(335, "E", My.Resources.medd0335)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTidlMelnovik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        livFiler.Columns.Clear()
        ' Den skjulte første kolonne holder filens fulde sti.
        livFiler.Columns.Add(My.Resources.tidlFilnavn, 0, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.tidlDato, 80, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.tidlKl, 70, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.tidlAendring, 400, HorizontalAlignment.Left)
        ' The default range runs from one month back to today; opened on 31 March it starts on the
        ' last day of February, because AddMonths clamps to the month's length.
        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddMonths(-1))
        txtDatoTil.Text = Dato2ShortDateString(HentNu())
        DanVisning()
        txtDatoFra.Select()
    End Sub

    ''' <summary>
    ''' An invalid or reversed date exits before the list is cleared, so the previous rows stay on
    ''' screen.
    ''' </summary>
    Sub DanVisning()
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select()
            Exit Sub
        End If
        If Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select()
            Exit Sub
        End If
        ' Equal dates are allowed and list the files of that one day.
        If DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then
            SkrivFejl(3014, "N", My.Resources.medd3014, "", "", "")
            txtDatoTil.Select()
            Exit Sub
        End If
        ' Dropping the time makes both end days count in full, so a file from 23:59 on the Til
        ' date is still listed.
        Dim DatoFra As Date = DatoVaerdi(txtDatoFra.Text).Date
        Dim DatoTil As Date = DatoVaerdi(txtDatoTil.Text).Date

        livFiler.Items.Clear()
        Try
            ' Nyeste øverst: navnene har fast længde, så navnets orden er tidens orden.
            Dim Filer As New List(Of String)(My.Computer.FileSystem.GetFiles(PubIni.Datafilsti, FileIO.SearchOption.SearchTopLevelOnly, "Melnovik?????????????????.dat"))
            Filer.Sort()
            Filer.Reverse()
            For Each Filnavn As String In Filer
                ' The date comes from the file name, not from the file system's timestamp.
                Dim Dato As Date = GetDatoFraMelnovikFilnavn(Filnavn)
                If Dato.Date >= DatoFra And Dato.Date <= DatoTil Then
                    Dim lvItem As New ListViewItem(Filnavn)
                    lvItem.SubItems.Add(Dato2ShortDateString(Dato))
                    lvItem.SubItems.Add(Dato2LongTimeString(Dato))
                    lvItem.SubItems.Add(LaesAendring(Filnavn))
                    livFiler.Items.Add(lvItem)
                End If
            Next
        Catch ex As Exception
            ' Rows added before the error stay in the list.
            SkrivFejl(3016, "E", My.Resources.medd3016 & vbCrLf & PubSystemfejlMedd, Err.Number, Err.Description, "")
        End Try
        ' The rebuilt list has no selection, so OK and Vis stay off until a row is chosen.
        OK_Button.Enabled = False
        btnVis.Enabled = False
    End Sub

    ''' <summary>
    ''' Rettelserne gemt i filens Changes-post; en demokonfiguration (HW-post med simulering)
    ''' markeres med tidlDEMO.
    ''' </summary>
    Private Function LaesAendring(Filnavn As String) As String
        Dim Aendring As String = ""
        Dim Demo As Boolean = False
        Try
            Using Reader As New FileIO.TextFieldParser(Filnavn, PubFileEncoding)
                Reader.TextFieldType = FileIO.FieldType.Delimited
                Reader.SetDelimiters(",")
                Reader.CommentTokens = {"'"}
                Do While Not Reader.EndOfData
                    Dim Felter() As String = Reader.ReadFields()
                    Select Case UCase(Felter(0))
                        Case "CHANGES"
                            ' Records too short to hold the field are passed over instead of being
                            ' indexed past their end.
                            If Felter.GetLength(0) > 1 Then Aendring = Felter(1)
                        Case "HW"
                            If Felter.GetLength(0) > 5 Then Demo = Str2Tal(Felter(5)) <> 0
                            Exit Do
                    End Select
                Loop
            End Using
        Catch ex As Exception
        End Try
        ' A file that cannot be read or parsed still gets a row, with whatever was found before
        ' the error.
        Return If(Demo, My.Resources.tidlDEMO & " ", "") & Aendring
    End Function

    Private Sub btnVis_Click(sender As Object, e As EventArgs) Handles btnVis.Click
        If livFiler.SelectedItems.Count = 0 Then Exit Sub
        ' Et fuldt filnavn vises af frmVisFil som det er.
        PubVisFilnavn = livFiler.SelectedItems(0).Text
        ' The file is only shown; nothing is loaded into PubData.
        frmVisFil.ShowDialog()
    End Sub

    Private Sub btnOpdater_Click(sender As Object, e As EventArgs) Handles btnOpdater.Click
        btnOpdater.Select()
        DanVisning()
        txtDatoFra.Select()
    End Sub

    Private Sub livFiler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livFiler.SelectedIndexChanged
        OK_Button.Enabled = livFiler.SelectedItems.Count > 0
        btnVis.Enabled = OK_Button.Enabled
    End Sub

    Private Sub livFiler_DoubleClick(sender As Object, e As EventArgs) Handles livFiler.DoubleClick
        ' A double click shows the file instead of loading it.
        btnVis.PerformClick()
    End Sub

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub txtDatoTil_Leave(sender As Object, e As EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmTidlMelnovik)
            e.Handled = True
        End If
    End Sub

    Private Sub frmTidlMelnovik_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
