''' <summary>
''' Viser programmets log (PubAktuelLogFilnavn) med den nyeste linie først, afgrænset af en
''' periode. Formen fylder sig selv i Load, så den kan åbnes uden forberedelse af kalderen.
''' </summary>
Public Class frmVisLog

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' The log view has nothing to confirm, so OK just closes it.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmVisLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Default perioden er den seneste måned, som i frmDP2000Log.
        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddMonths(-1))
        txtDatoTil.Text = Dato2ShortDateString(HentNu())
        ' The form fills itself on load, so the caller has nothing to prepare.
        DanVisning()
        OK_Button.Select()
    End Sub

    ''' <summary>
    ''' Hver linie i loggen er: tid (yyyyMMddHHmmssfff), nummer, type og den citerede tekst, som
    ''' Skrivlog skriver den.
    ''' </summary>
    Sub DanVisning()
        ' As in frmUdgangstestVis, an invalid or reversed period stops the method before the text
        ' is cleared, so the earlier view stays on screen.
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select()
            Exit Sub
        End If
        If Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select()
            Exit Sub
        End If
        If DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then
            SkrivFejl(3014, "N", My.Resources.medd3014, "", "", "")
            txtDatoTil.Select()
            Exit Sub
        End If
        Dim DatoFra As Date = DatoVaerdi(txtDatoFra.Text).Date
        Dim DatoTil As Date = DatoVaerdi(txtDatoTil.Text).Date

        ' The tab stops at 80, 150, 200 and 250 pixels line up the five columns: date, time,
        ' number, type and message.
        rtxLog.Text = ""
        rtxLog.SelectionTabs = New Integer() {80, 150, 200, 250}
        ' SelectionFont is set before each AppendText, so only the header line is bold and the log
        ' lines that follow are regular.
        rtxLog.SelectionFont = New Font(rtxLog.Font, FontStyle.Bold)
        rtxLog.AppendText(My.Resources.vislogDato & vbTab & My.Resources.vislogKl & vbTab & My.Resources.vislogMeddnr & vbTab &
                          My.Resources.vislogMeddtype & vbTab & My.Resources.vislogMeddelelse & vbCrLf)
        rtxLog.SelectionFont = New Font(rtxLog.Font, FontStyle.Regular)

        ' A missing log reports 3020 and leaves just the header in the view.
        If Not My.Computer.FileSystem.FileExists(PubAktuelLogFilnavn) Then
            SkrivFejl(3020, "N", My.Resources.medd3020, PubAktuelLogFilnavn, "", "")
            Exit Sub
        End If

        Dim Linier As New List(Of String)
        Try
            ' TextFieldParser reads the quoted message as one field, so commas inside the message
            ' do not split it.
            Using Reader As New FileIO.TextFieldParser(PubAktuelLogFilnavn, PubFileEncoding)
                Reader.TextFieldType = FileIO.FieldType.Delimited
                Reader.SetDelimiters(",")
                Dim Felter() As String
                Dim Tid As Date
                Do While Not Reader.EndOfData
                    Try
                        Felter = Reader.ReadFields()
                    Catch ex As FileIO.MalformedLineException
                        ' A line that cannot be parsed is skipped, and reading goes on with the
                        ' next one.
                        Continue Do
                    End Try
                    ' Linier der ikke har alle fire felter eller en gyldig tid springes over.
                    If Felter.GetLength(0) < 4 Then Continue Do
                    ' The time must match the 17-digit pattern exactly; any other first field
                    ' drops the line.
                    If Not Date.TryParseExact(Felter(0), "yyyyMMddHHmmssfff", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Tid) Then Continue Do
                    ' The period is inclusive on the date part, as in frmUdgangstestVis.
                    If Tid.Date >= DatoFra And Tid.Date <= DatoTil Then
                        ' Fields after the fourth are ignored.
                        Linier.Add(Dato2ShortDateString(Tid) & vbTab & Dato2LongTimeString(Tid) & vbTab & Felter(1) & vbTab & Felter(2) & vbTab & Felter(3))
                    End If
                Loop
            End Using
        Catch ex As Exception
            ' A read error reports 3021, and the lines gathered so far are not shown.
            SkrivFejl(3021, "E", My.Resources.medd3021 & " " & PubAktuelLogFilnavn & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
            Exit Sub
        End Try

        ' Nyeste først.
        Linier.Reverse()
        ' The lines are joined without a final line break, so the view does not end on an empty
        ' line.
        rtxLog.AppendText(Join(Linier.ToArray, vbCrLf))
        ' Putting the caret at the start keeps the view at the top, where the newest line now is.
        rtxLog.SelectionStart = 0
    End Sub

    Private Sub btnOpdater_Click(sender As Object, e As EventArgs) Handles btnOpdater.Click
        ' Fokus flyttes først, så datofelternes Leave formaterer teksten.
        btnOpdater.Select()
        DanVisning()
    End Sub

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub txtDatoTil_Leave(sender As Object, e As EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        ' Preview and print share Udskriv and differ only in the Preview flag set just before the
        ' call.
        jpPrtRtx.Preview = True
        Udskriv()
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.Preview = False
        Udskriv()
    End Sub

    Sub Udskriv()
        jpPrtRtx.DocumentName = My.Resources.vislogDoknavn
        ' The page header carries the user's short name and the log title.
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.vislogDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxLog)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' F1 and Help open this form's help topic.
            VisHjaelp(Me, bmHjaelp.frmVisLog)
            e.Handled = True
        End If
    End Sub

    Private Sub frmVisLog_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Print Screen without modifiers prints the form; other keys are not handled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
