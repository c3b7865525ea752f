''' <summary>
''' Brugerens indstillinger. Som frmForhandlerMenu viser den konfigurationen som tekst (her to
''' dele: indstillinger og kalender) og åbner brugerens dialoger; teksten dannes igen efter hver
''' godkendt dialog. Kalderen indlæser konfigurationen fra disken, når vinduet er lukket, så
''' ændringer skal gemmes her.
''' </summary>
Public Class FrmBrugermenu
    ''' <summary>
    ''' Holds the answer from the last dialog. Only Luk reads it back, to decide on the save
    ''' question; the other handlers store a result that is not used afterwards.
    ''' </summary>
    Dim Resultat As DialogResult

    ''' <summary>
    ''' The form closes only when Luk returns True, so answering Cancel to the save question keeps
    ''' the menu open.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If Luk() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>Spørger om ikke gemte ændringer skal gemmes, som frmForhandlerMenu.Luk.</summary>
    Public Function Luk() As Boolean
        ' Changes count as unsaved when the dealer or the user edit time in PubAktuelleDatoer is
        ' later than the matching time in PubData.Datoer. The upload time plays no part here,
        ' unlike in Gemdata.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 > PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            Or PubAktuelleDatoer.SidsteRettelseBrugerDp2000 > PubData.Datoer.SidsteRettelseBrugerDp2000 Then
            ' Message 3101 offers Yes, No and Cancel, with No as the default button.
            Resultat = SkrivSpg(3101, "N", My.Resources.medd3101, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
            If Resultat = DialogResult.Yes Then
                Gemdata()
                Return True
            End If
            ' No gives True and closes without saving; Cancel gives False and keeps the form open.
            Return Resultat = DialogResult.No
        End If
        ' With nothing newer than the stored times, the form closes without asking.
        Return True
    End Function

    ''' <summary>Gemmer konfigurationen efter de samme kontroller som frmForhandlerMenu.Gemdata.</summary>
    Public Sub Gemdata()
        ' Runs first, with today's date and False, before the overlap check decides whether saving
        ' goes on.
        CheckMglOverførselKalender(HentNu.Date, False)
        ' The overlap check covers today through AntalMdr.TilDP2000 months ahead. For example, 3
        ' months from 15 January runs to 15 April. A False result ends the save here, with nothing
        ' written.
        If CheckOverlappendePgm(HentNu.Date, HentNu.Date.AddMonths(PubData.AntalMdr.TilDP2000)) = False Then Exit Sub
        ' Asks before saving when none of the three stored times (dealer edit, user edit, upload)
        ' is older than the current one. Answering No to message 3102 stops the save.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 <= PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            And PubAktuelleDatoer.SidsteRettelseBrugerDp2000 <= PubData.Datoer.SidsteRettelseBrugerDp2000 _
            And PubAktuelleDatoer.SidsteUpload <= PubData.Datoer.SidsteUpload Then
            If SkrivSpg(3102, "N", My.Resources.medd3102, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) = DialogResult.No Then Exit Sub
        End If
        ' When online, the substatus is marked KonfigRettet before the file is written.
        If PubOnline Then PubOnlineSubStatus = bmOnlineSubstatus.KonfigRettet
        ' A failed write is reported as error 3000, but the text below is still rebuilt.
        If SkrivMelnovik() = False Then SkrivFejl(3000, "E", My.Resources.medd3000, "", "", "")
        ' Rebuilding refreshes the "changed, not saved" and "not yet sent" notes against the dates
        ' as they now stand.
        Dan_Konfigurationstekst()
    End Sub

    Private Sub FrmBrugermenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' frmNavn retter kundens navn og adresse, når PubLoginFunktion er "K".
        PubLoginFunktion = "K"
        ' These tab captions are the same resources Udskriv uses as print headers for each part.
        tpIndstillinger.Text = My.Resources.umnuDokHeaderIndstillinger
        tpKalender.Text = My.Resources.umnuDokHeaderKalender
        ' Builds the text before the menus are set; neither step depends on the other.
        Dan_Konfigurationstekst()
        SaetMenuerOgKnapper()
        ' Cleared first, so the label stays empty when DataSubDir is off or the folder name cannot
        ' be read. The empty Catch swallows that failure.
        lblKonfigMappe.Text = ""
        If PubIni.DataSubDir Then
            Try
                ' Only the last folder name of PubIni.Datafilsti is shown, not the whole path.
                lblKonfigMappe.Text = String.Format(My.Resources.umnuKonfigMappe, My.Computer.FileSystem.GetDirectoryInfo(PubIni.Datafilsti).Name)
            Catch ex As Exception
            End Try
        End If
        ' Focus starts on OK, so the form can be closed right away with the keyboard.
        OK_Button.Select()
    End Sub

    ''' <summary>
    ''' Each item's visibility is a fresh ErFunkTilladt check at SuperBruger level. Saving, Visning
    ''' and name/address need AlleOK; the calendar items need Kalender; the chime order needs
    ''' Klokkespil.
    ''' </summary>
    Public Sub SaetMenuerOgKnapper()
        ' Visible læses ikke tilbage: den er False, så længe vinduet eller menuen ikke er vist.
        Dim Gem As Boolean = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        btnGem.Visible = Gem
        GemToolStripMenuItem.Visible = Gem
        ' The separator is in this group, so it hides together with the calendar items it divides.
        For Each Punkt As ToolStripItem In {KonkreteDatoerToolStripMenuItem, FasteUgeprogrammerToolStripMenuItem, FasteDatoerToolStripMenuItem,
                                            ForskydeligeDatoerToolStripMenuItem, ForskydeligeDageToolStripMenuItem, PaaskedatoerToolStripMenuItem,
                                            KalenderInfoToolStripMenuItem, ToolStripSeparator2}
            Punkt.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.Kalender, True)
        Next
        VisningToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        KlokkespilRaekkefoelgeToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.Klokkespil, True)
        NavnadrToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
    End Sub

#Region "Konfigurationstekst"

    ''' <summary>
    ''' One list, Linier, is reused for every section, because Sektion empties it after writing.
    ''' Each block below fills it and then hands it over. Settings and calendar go into separate
    ''' boxes, which match the two tabs.
    ''' </summary>
    Private Sub Dan_Konfigurationstekst()
        Dim IkkeGemtTekst As String = ""
        Dim UploadTekst As String = ""
        ' Unsaved changes take priority. The not-sent note shows only when everything is saved but
        ' SidsteUpload differs from the stored value in either direction.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 > PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            Or PubAktuelleDatoer.SidsteRettelseBrugerDp2000 > PubData.Datoer.SidsteRettelseBrugerDp2000 Then
            IkkeGemtTekst = My.Resources.dmnuRettetIkkeGemt
        ElseIf PubAktuelleDatoer.SidsteUpload <> PubData.Datoer.SidsteUpload Then
            UploadTekst = My.Resources.dmnuEndnuIkkeSendt
        End If
        lblKonfig.Text = String.Format(My.Resources.dmnuKonfig, IkkeGemtTekst, UploadTekst)
        ' The upload time is converted to local time and shown as a short date only.
        lblSeneste.Text = My.Resources.umnuSeneste & " " & Dato2ShortDateString(PubData.Datoer.SidsteUpload.ToLocalTime)

        Dim Linier As New List(Of String)
        ' Both boxes are cleared first, because Sektion only appends.
        rtxIndstillinger.Text = ""
        If PubData.Ringeprogram IsNot Nothing Then
            For Each Pgm As StructProgram In PubData.Ringeprogram
                ' Én linje pr. funktion; programmets felter står kun på den første.
                Dim Tekst As String = Pgm.Programkode & vbTab & Pgm.Programnavn & vbTab & Tal2Str(Pgm.Sortnr)
                For Each Funk As StructProgramFunktion In Pgm.ProgramFunktion
                    Linier.Add(Tekst & vbTab & MSek2HmsEdit(Funk.RelativStarttid) & vbTab & MSek2HmsEdit(Funk.Varighed) & vbTab & Funk.Funktion & " " & PubData.GetFunktionsnavn(Funk.Funktion))
                    ' After the first function, the prefix becomes two tabs. With the tab Sektion
                    ' adds, this leaves the program, name and order columns blank, so start time
                    ' lands in its own column. Example: a program with three functions gives one
                    ' full line and two indented lines.
                    Tekst = vbTab & vbTab
                Next
            Next
        End If
        ' Tab stops are pixel positions, one per column header. Sektion puts a tab before every
        ' line, so the first field starts at stop 5.
        Sektion(rtxIndstillinger, My.Resources.umnuRingeprogrammer, {5, 60, 230, 300, 370, 440},
                {My.Resources.umnuProgram, My.Resources.umnuNavn, My.Resources.umnuRkfølge, My.Resources.umnuStarttid, My.Resources.umnuVarighed, My.Resources.umnuFunktion}, Linier)

        ' Chimes are listed only when ErFunkTilladt allows Klokkespil without a logon.
        If PubData.Klokkespil IsNot Nothing AndAlso ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
            For Each Spil As StructKlokkespil In PubData.Klokkespil
                ' De skjulte klokkespil (CZ, men ikke CZZ) vises ikke, som i frmForhandlerMenu.
                If Spil.Programkode.ToUpper.StartsWith("CZZ") Or Not Spil.Programkode.ToUpper.StartsWith("CZ") Then
                    ' The number of notes is the length of KlokkespilFunktion. 999 ms is added to
                    ' the duration before formatting, so 12,001 ms is passed as 13,000.
                    Linier.Add(Spil.Programkode & vbTab & Spil.Programnavn & vbTab & Tal2Str(Spil.Sortnr) & vbTab & Tal2Str(Spil.KlokkespilFunktion.GetLength(0)) _
                               & vbTab & Boolean2Cbo(Spil.LugeAabning) & vbTab & MSek2HmsEdit(Fix(Spil.VarighedExclLuger + 999)))
                End If
            Next
        End If
        Sektion(rtxIndstillinger, My.Resources.umnuKlokkespilProgrammer, {5, 60, 230, 300, 370, 440},
                {My.Resources.umnuProgram, My.Resources.umnuNavn, My.Resources.umnuRkfølge, My.Resources.umnuAntalNoder, My.Resources.umnuLugeåbning, My.Resources.umnuVarighedExclLuger}, Linier)

        Linier.Add(My.Resources.umnuStartStatus & vbTab & Boolean2Cbo(PubData.Visning.StartStatus))
        ' DatoTidFormat is a zero-based index into the comma-separated PubAllDatoTidFormat. For
        ' example, 1 picks the second entry.
        Linier.Add(My.Resources.umnuDatoTidFormat & vbTab & Split(PubAllDatoTidFormat, ",")(PubData.DatoTidFormat))
        ' Passing Nothing for columns omits the header row, so label and value pairs use just two
        ' tab stops.
        Sektion(rtxIndstillinger, My.Resources.umnuVisning, {5, 300}, Nothing, Linier)

        Linier.Add(My.Resources.umnuAntalMdrOverførsel & vbTab & Tal2Str(PubData.AntalMdr.TilDP2000))
        Linier.Add(My.Resources.umnuAntalMdrAdvarsel & vbTab & Tal2Str(PubData.AntalMdr.Advarsel))
        Linier.Add(My.Resources.umnuAdvarselOverlapTimeslagprogram & vbTab & Boolean2Cbo(PubData.AntalMdr.AdvarselHvisOverlapTimeslagProgram))
        ' In mode 2 the Comport label shows the BellIP address, followed by its port; otherwise it
        ' shows the serial port name.
        If PubCommunicationmode = 2 Then
            Linier.Add(My.Resources.umnuComport & vbTab & PubData.BellIP.BellIPaddress)
            Linier.Add(My.Resources.umnuPort & vbTab & PubData.BellIP.BellIPport)
        Else
            Linier.Add(My.Resources.umnuComport & vbTab & PubComport.PortName)
        End If
        Sektion(rtxIndstillinger, My.Resources.umnuOverførsel, {5, 300}, Nothing, Linier)

        rtxKalender.Text = ""
        If PubData.FasteUgeProgrammer IsNot Nothing Then
            For Each Uge In PubData.FasteUgeProgrammer
                ' Ugedag indexes PubDagnavne directly. Each row also gives the month-day range and
                ' the program's name, looked up among ring programs, chimes and the built-in
                ' codes.
                Linier.Add(PubDagnavne(Uge.Ugedag) & vbTab & Dato2ShortTimeString(Uge.Tid) & vbTab & MaanedDag2String(Uge.MaanedDagFra) & vbTab & MaanedDag2String(Uge.MaanedDagTil) _
                           & vbTab & Uge.Programkode & vbTab & PubData.GetProgramKlokkespilNavn(Uge.Programkode))
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuFasteUgeprogrammer, {5, 90, 150, 210, 270, 330},
                {My.Resources.umnuUgedag, My.Resources.umnuKl, My.Resources.umnuFra, My.Resources.umnuTil, My.Resources.umnuProgram, My.Resources.umnuProgramnavn}, Linier)

        If PubData.FasteDatoProgrammer IsNot Nothing Then
            For Each Fast In PubData.FasteDatoProgrammer
                Linier.Add(MaanedDag2String(Fast.MaanedDag) & vbTab & Dato2ShortTimeString(Fast.Tid) & vbTab & Dato2ShortDateString(Fast.DatoFra) & vbTab & Dato2ShortDateString(Fast.DatoTil) _
                           & vbTab & Fast.Programkode & vbTab & PubData.GetProgramKlokkespilNavn(Fast.Programkode))
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuFasteDatoerHvertÅr, {5, 90, 150, 240, 330, 390},
                {My.Resources.umnuDagMåned, My.Resources.umnuKl, My.Resources.umnuDatofra, My.Resources.umnuDatotil, My.Resources.umnuProgram, My.Resources.umnuProgramnavn}, Linier)

        If PubData.FasteForskydeligeProgrammer IsNot Nothing Then
            For Each Forsk In PubData.FasteForskydeligeProgrammer
                Linier.Add(Antal2Forskydeligdag(Forsk.AntalDage) & vbTab & Dato2ShortTimeString(Forsk.Tid) & vbTab & Dato2ShortDateString(Forsk.DatoFra) & vbTab & Dato2ShortDateString(Forsk.DatoTil) _
                           & vbTab & Forsk.Programkode & vbTab & PubData.GetProgramKlokkespilNavn(Forsk.Programkode))
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuForskydeligeDatoer, {5, 160, 220, 310, 400, 460},
                {My.Resources.umnuDag, My.Resources.umnuKl, My.Resources.umnuDatofra, My.Resources.umnuDatotil, My.Resources.umnuProgram, My.Resources.umnuProgramnavn}, Linier)

        ' Forskydelige dage: antal dage fra påske under 400, adventsdagene fra 400.
        Dim Advent As New List(Of String)
        If PubData.ForskydeligDag IsNot Nothing Then
            For Each Dag As StructForskydeligDag In PubData.ForskydeligDag
                ' The value 400 splits the list. For example, 39 goes to the Easter section with
                ' its day count, and 400 goes to the Advent section by name only.
                If Dag.AntalDage < 400 Then Linier.Add(Tal2Str(Dag.AntalDage) & vbTab & Dag.Navn) Else Advent.Add(Dag.Navn)
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuForskydeligeDagePåske, {5, 90}, {My.Resources.umnuDag, My.Resources.umnuNavn}, Linier)
        ' Advent gets its own list, which Sektion clears after writing; it is not reused
        ' afterwards.
        Sektion(rtxKalender, My.Resources.umnuForskydeligeDageAdvent, {5}, {My.Resources.umnuNavn}, Advent)

        If PubData.Paaskedag IsNot Nothing Then
            For Each Dato As Date In PubData.Paaskedag
                Linier.Add(Dato2ShortDateString(Dato))
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuPåskeDatoer, {5}, {My.Resources.umnuDato}, Linier)

        If PubData.KonkretDatoprogram IsNot Nothing Then
            For Each Konkret In PubData.KonkretDatoprogram
                Linier.Add(Dato2ShortDateString(Konkret.Dato) & vbTab & Dato2ShortTimeString(Konkret.Tid) & vbTab & Konkret.Programkode & vbTab & PubData.GetProgramKlokkespilNavn(Konkret.Programkode))
            Next
        End If
        Sektion(rtxKalender, My.Resources.umnuKonkreteDatoer, {5, 90, 150, 210}, {My.Resources.umnuDato, My.Resources.umnuKl, My.Resources.umnuProgram, My.Resources.umnuProgramnavn}, Linier)
    End Sub

    ''' <summary>
    ''' Tilføjer en afsnit med fed overskrift og kolonneoverskrifter og tømmer listen. Et tomt
    ''' afsnit skrives ikke.
    ''' </summary>
    Private Sub Sektion(rtx As RichTextBox, Overskrift As String, Tabs() As Integer, Kolonner() As String, Linier As List(Of String))
        ' An empty list returns before touching the box, so empty sections leave no heading.
        If Linier.Count = 0 Then Exit Sub
        ' Tabs and bold font are set before appending, so they apply to the heading and column row
        ' that follow.
        rtx.SelectionTabs = Tabs
        rtx.SelectionFont = New Font(rtx.Font, FontStyle.Bold)
        ' A blank line separates sections; the first section in a box gets none.
        rtx.AppendText(If(rtx.TextLength > 0, vbCrLf, "") & Overskrift & vbCrLf)
        If Kolonner IsNot Nothing Then rtx.AppendText(vbTab & Join(Kolonner, vbTab) & vbCrLf)
        ' The regular font is restored before the data rows.
        rtx.SelectionFont = New Font(rtx.Font, FontStyle.Regular)
        For Each Linie As String In Linier
            rtx.AppendText(vbTab & Linie & vbCrLf)
        Next
        ' Clearing here is what lets the caller fill the same list for the next section.
        Linier.Clear()
    End Sub

#End Region

#Region "Menuvalg"

    Private Sub BtnGem_Click(sender As Object, e As EventArgs) Handles btnGem.Click, GemToolStripMenuItem.Click
        ' The button and the menu item share this handler; both are shown only when saving is
        ' allowed.
        Gemdata()
    End Sub

    Private Sub LukToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LukToolStripMenuItem.Click
        ' Closing from the menu goes through OK, so Luk's save question still applies.
        OK_Button.PerformClick()
    End Sub

    Private Sub LogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogToolStripMenuItem.Click
        Resultat = frmVisLog.ShowDialog
    End Sub

    ''' <summary>Teksten dannes igen, også efter Annuller: FrmKalenderKonkret gemmer selv og lukker uden OK.</summary>
    Private Sub VisDialog(Dialog As Form)
        Dialog.ShowDialog()
        Dan_Konfigurationstekst()
    End Sub

    Private Sub KonkreteDatoerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonkreteDatoerToolStripMenuItem.Click
        VisDialog(FrmKalenderKonkret)
    End Sub

    Private Sub FasteUgeprogrammerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FasteUgeprogrammerToolStripMenuItem.Click
        VisDialog(FrmKalenderFastUge)
    End Sub

    Private Sub FasteDatoerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FasteDatoerToolStripMenuItem.Click
        VisDialog(frmKalenderDato)
    End Sub

    Private Sub ForskydeligeDatoerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForskydeligeDatoerToolStripMenuItem.Click
        VisDialog(frmKalenderForskydelig)
    End Sub

    Private Sub ForskydeligeDageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForskydeligeDageToolStripMenuItem.Click
        VisDialog(frmKalenderForskydeligDage)
    End Sub

    Private Sub PaaskedatoerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaaskedatoerToolStripMenuItem.Click
        VisDialog(frmKalenderPaaske)
    End Sub

    Private Sub KalenderInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KalenderInfoToolStripMenuItem.Click
        VisDialog(frmKalenderInfo)
    End Sub

    Private Sub VisningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisningToolStripMenuItem.Click
        VisDialog(frmIndstilVisning)
    End Sub

    Private Sub KlokkespilRaekkefoelgeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlokkespilRaekkefoelgeToolStripMenuItem.Click
        ' Cancel leaves the order untouched. Otherwise the programs are re-sorted before the text
        ' is rebuilt, so the new order shows.
        If frmKlokkespilRaekkefoelge.ShowDialog() = DialogResult.Cancel Then Exit Sub
        SorterProgrammer()
        Dan_Konfigurationstekst()
    End Sub

    Private Sub NavnadrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NavnadrToolStripMenuItem.Click
        VisDialog(frmNavn)
    End Sub

    Private Sub MelnovikhjaelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MelnovikhjaelpToolStripMenuItem.Click
        VisHjaelp(Me, bmHjaelp.frmBrugermenu)
    End Sub

    Private Sub OmMelnovikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OmMelnovikToolStripMenuItem.Click
        Resultat = frmAbout.ShowDialog()
    End Sub

#End Region

    ''' <summary>Udskriver den viste del, indstillinger eller kalender.</summary>
    Private Sub Udskriv(Preview As Boolean)
        ' Preview comes from the caller: True from the preview button, False from the print
        ' button.
        jpPrtRtx.Preview = Preview
        ' The selected tab decides both which box is printed and which document name and header
        ' are used.
        If tabKonfig.SelectedTab Is tpKalender Then
            jpPrtRtx.DocumentName = My.Resources.umnuDokNavnKalender
            jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.umnuDokHeaderKalender, My.Resources.printHeader3)
            jpPrtRtx.Print(rtxKalender)
        Else
            jpPrtRtx.DocumentName = My.Resources.umnuDokNavnIndstillinger
            jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.umnuDokHeaderIndstillinger, My.Resources.printHeader3)
            jpPrtRtx.Print(rtxIndstillinger)
        End If
    End Sub

    Private Sub BtnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        Udskriv(True)
    End Sub

    Private Sub BtnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        Udskriv(False)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Both F1 and the dedicated Help key open this form's help.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmBrugermenu)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmBrugermenu_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Print Screen with no modifier keys prints the form itself and marks the key handled.
        ' Every other key is left unhandled, so normal processing continues.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
