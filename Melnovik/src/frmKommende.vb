''' <summary>
''' Shows the upcoming scheduled programs between a from-date and a to-date and lets the user print
''' that list. On load the dates default to now and one month ahead, and the list is built at once.
''' The update button rebuilds it. DanKommendePgm checks both dates, fills the shared calendar
''' arrays through DanKalenderTabel, and writes tab-separated rows into the rich text box. The two
''' print buttons send that box to a preview or straight to the printer, with a header naming the
''' date range.
''' </summary>
Public Class frmKommende

    ' Local Form Variables
    Private Resultat As DialogResult


    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' Tegn Kommende Klokkespil-Program
    Public Sub DanKommendePgm()
        ' Checks run in order: from-date, to-date, then range. The first failure moves focus to
        ' the box at fault and draws nothing, so the previous list stays visible.
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select()
        ElseIf Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select()
        ElseIf DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then ' Her kunne opstå endnu en Fejl 3014
            SkrivFejl(3014, "N", My.Resources.medd3014, "", "", "")
            txtDatoTil.Select()
        Else
            ' Generér Kalender 
            Call DanKalenderTabel(DatoVaerdi(txtDatoFra.Text), DatoVaerdi(txtDatoTil.Text))

            '------------ Klar til at skrive Pgm-linier
            rtxProgrammer.Text = ""
            ' The bold font applies only to text appended after it, so only the header row is bold
            ' until the regular font is restored below.
            rtxProgrammer.SelectionFont = New Font(rtxProgrammer.Font, FontStyle.Bold)
            ' Tab stops, in pixels, separate the five columns: day, date, time, program name and
            ' calendar type.
            rtxProgrammer.SelectionTabs() = {80, 150, 220, 370}
            Dim StrHeader = My.Resources.komDag & vbTab & My.Resources.komDato & vbTab & My.Resources.komKl & vbTab & My.Resources.komProgramnavn & vbTab & My.Resources.komKalender
            rtxProgrammer.AppendText(StrHeader & vbNewLine)
            rtxProgrammer.SelectionFont = New Font(rtxProgrammer.Font, FontStyle.Regular)

            ' PubKalenderTabelDato and PubKalenderTabelPgmnr are read with the same index. When
            ' the date array is Nothing, only the header is shown.
            If Not PubKalenderTabelDato Is Nothing Then
                For i As Integer = PubKalenderTabelDato.GetLowerBound(0) To PubKalenderTabelDato.GetUpperBound(0)
                    Dim StrPgm As String = PubDagnavne(PubKalenderTabelDato(i).DayOfWeek) & vbTab & Dato2ShortDateString(PubKalenderTabelDato(i).Date)
                    ' A row on the same date as the row before gets just a tab in place of the day
                    ' and date. The appended tab below then lines its time up under the time
                    ' column, so two programs on one day show the date once.
                    If i > PubKalenderTabelDato.GetLowerBound(0) Then
                        If DateTime.Compare(PubKalenderTabelDato(i).Date, PubKalenderTabelDato(i - 1).Date) = 0 Then
                            StrPgm = vbTab
                        End If
                    End If
                    StrPgm = StrPgm & vbTab & PubKalenderTabelDato(i).TimeOfDay.ToString & vbTab &
                    PubData.GetProgramKlokkespilNavn(PubKalenderTabelPgmnr(i).Programkode) & vbTab
                    StrPgm = StrPgm & KalendertypeNavn(PubKalenderTabelPgmnr(i).Kalendertype, True)
                    rtxProgrammer.AppendText(StrPgm & vbNewLine)
                Next
            End If
        End If

    End Sub

    Private Sub frmKommende_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Indsæt Dato Fra og Til
        txtDatoFra.Text = Dato2ShortDateString(HentNu)
        ' The default range runs from now to the same day one month later.
        txtDatoTil.Text = Dato2ShortDateString(HentNu.AddMonths(1))

        Call DanKommendePgm()


        txtDatoFra.Select()

    End Sub

    ''' <summary>
    ''' Typed dates are normalised when the box loses focus, so DanKommendePgm validates the
    ''' formatted text.
    ''' </summary>
    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub txtDatoTil_Leave(sender As Object, e As EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub btnOpdater_Click(sender As Object, e As EventArgs) Handles btnOpdater.Click
        btnOpdater.Select()
        Call DanKommendePgm()
        txtDatoFra.Select()
    End Sub

    '-------------- Udskrift
    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        jpPrtRtx.DocumentName = My.Resources.komDokNavn
        jpPrtRtx.Preview = True
        ' The header holds the user's short name, the date range exactly as typed, and a third
        ' resource text.
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.komDokHeader & " " & txtDatoFra.Text & " -> " & txtDatoTil.Text, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxProgrammer)
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.DocumentName = My.Resources.komDokNavn
        ' Matches the preview button except that the list goes directly to the printer.
        jpPrtRtx.Preview = False
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.komDokHeader & " " & txtDatoFra.Text & " -> " & txtDatoTil.Text, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxProgrammer)
    End Sub


    '############# Generelle Sub's til funktionerne #################
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Hvis bruger trykker på F1-File eller Help-tasten åbnes Hjælp
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKommende)
            e.Handled = True
        End If
    End Sub


    Private Sub frmControl_KeyUp(ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Hvis bruger trykker på PrtScr-tasten, udskrives skærmbilledet
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub


End Class
