Public Class frmKoncertMIDI
    Private SenesteTid As DateTime
    Private AktuelTid As DateTime
    Private IndxNode As Integer
    Private IndxNodeOprindelig As Integer
    Private ElapsedTid As Long
    Private StopUr As New Stopwatch
    Private glElapsedTid As Long
    Private Indx As Integer
    Private MaxNodeIndx As Integer
    Private StartForfra As Boolean
    Private Kommando As String

    ' For side om vis progbar
    Private VisProgBar As Integer
    Private Const VisProgBarMax = 50
    Private ReturKode As Integer
    Private glTimerKommandoInterval As Integer
    Private glTimerTidInterval As Integer
    Private BlokerDvaleTaeller As Integer = 0

    ' --------------------------------------------------------------
    ' Sub for at stoppe spillet.
    '
    Public Sub StopSpil()
        StopUr.Stop()

        lblSlut.Visible = False

        ' Aktiver import fil felt
        txtImportFilnavn.Enabled = True

        ' Aktiver søg knap
        btnSoeg.Enabled = True

        ' Aktiver knappen vis så man kan se filen
        If txtImportFilnavn.Text = "" Then
            ' Spring over
            btnVis.Enabled = False

            ' Slå spil fra 
            btnSpil.Enabled = False
        Else
            btnVis.Enabled = True

            ' Play is enabled only when the system is online in concert mode. Otherwise the button
            ' keeps its current state.
            If PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                btnSpil.Enabled = True
            End If
        End If

        ' Knappen lukker formen
        btnLuk.Text = My.Resources.genLuk
        btnLuk.Enabled = True

        ' Prog bar visning
        ProgressBarSpil.Visible = False

        ' Vis markeret
        txtImportFilnavn.Select()
    End Sub

    ' --------------------------------------------------------------
    ' Håndtere af dialogen
    '
    Private Sub btnLuk_Click(sender As Object, e As EventArgs) Handles btnLuk.Click
        ' Vis markeret
        btnLuk.Select()

        ' Stop timeren
        Timer1.Enabled = False

        ' Er afbrydknappen trykket
        If btnLuk.Text = My.Resources.genLuk Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Else
            ' Afbryd spil
            StopSpil()
        End If
    End Sub

    ' --------------------------------------------------------------
    ' Load af dialogen
    '
    Private Sub frmKoncertMIDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = False

        ' Gem timer intervallerne
        glTimerKommandoInterval = frmControl.TimerKommando.Interval
        ' Saved before play can change the intervals, so FormClosing always restores the values
        ' the form found on opening.
        glTimerTidInterval = frmControl.TimerTid.Interval

        ' Fjern al tidsvisning
        lblStart.Visible = False
        lblNu.Visible = False
        lblSlut.Visible = False

        ' Aktiver import fil felt
        txtImportFilnavn.Enabled = True

        ' Aktiver søg knap
        btnSoeg.Enabled = True

        ' Aktiver knappen vis så man kan se filen
        If txtImportFilnavn.Text = "" Then
            ' Spring over
            btnVis.Enabled = False

            ' Slå spil fra 
            btnSpil.Enabled = False
        Else
            btnVis.Enabled = True

            ' Spil docen hvis online er sat til
            If PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                btnSpil.Enabled = True
            End If
        End If

        ' Knappen lukker formen
        btnLuk.Text = My.Resources.genLuk
        btnLuk.Enabled = True

        ' Prog bar visning
        ProgressBarSpil.Visible = False

        ' Tidsvisning
        If PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
            lblKoncertStartet.Text = ""
        Else
            lblKoncertStartet.Text = My.Resources.konKoncertIkkeStartet
        End If

        ' Any non-zero Simulation value shows the note that there is no sound in demo mode.
        If PubData.HW.Simulation = 0 Then
            lblDemoLyd.Text = ""
        Else
            lblDemoLyd.Text = My.Resources.konIngenLydIDemo
        End If

        ' Vis markeret
        txtImportFilnavn.Select()
    End Sub

    ' --------------------------------------------------------------
    ' Søge funktion til valg af MIDI fil som er oprindelse for
    ' noderne som kommer ud på bjælkerne
    ' Formål er at gemme filnavnen og indlæse nodelisten til
    ' fletning.

    Private Sub btnSoeg_Click(sender As Object, e As EventArgs) Handles btnSoeg.Click

        ' Vis markeret
        btnSoeg.Select()

        OpenFileDialog1.Title = My.Resources.konmOpenDialogHeader
        ' The dialog accepts names that do not exist. Existence is checked below and reported as
        ' error 3341.
        OpenFileDialog1.CheckFileExists = False
        OpenFileDialog1.CheckPathExists = False
        OpenFileDialog1.Filter = My.Resources.konmOpenDialogFilter
        OpenFileDialog1.ShowHelp = False
        OpenFileDialog1.FileName = txtImportFilnavn.Text
        Dim Filnavn As String = txtImportFilnavn.Text

        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                Filnavn = OpenFileDialog1.FileName

                If My.Computer.FileSystem.FileExists(Filnavn) = False Then
                    SkrivFejl(3341, "N", My.Resources.medd3341, Filnavn, "", "")
                    txtImportFilnavn.Select()
                    Exit Sub
                End If
            Else
                txtImportFilnavn.Select()
                Exit Sub
            End If

        Catch ex As Exception
            SkrivFejl(3342, "N", My.Resources.medd3342a & vbNewLine & My.Resources.medd3342b, "", "", "")
            txtImportFilnavn.Select()
            Exit Sub
        End Try

        ' Clearing first makes TextChanged fire even when the same file is picked again, so the
        ' Vis and Spil buttons are re-evaluated.
        txtImportFilnavn.Text = ""
        txtImportFilnavn.Text = Filnavn
    End Sub

    ' --------------------------------------------------------------
    ' Sub for vise MIDI filen
    ' Databehandlingen sker i Function IndlaesMIDIfil().
    ' Denne procedure kalder IndlaesMIDIfil og derefter visning
    ' Hvis data ikke i orden kommer der fejlmeldinger og denne sub
    ' bliver ikke kaldt.
    '

    Private Sub btnVis_Click(sender As Object, e As EventArgs) Handles btnVis.Click
        ' Vis markeret
        btnVis.Select()

        ' Kald indlæsningen
        If IndlaesMIDIfil(txtImportFilnavn.Text, True) = False Then
            ' Der er fejl. Insætning, filnavn, startnode bliver ikke ændret
            Exit Sub
        End If

        ' Start visning
        frmVisMIDI.ShowDialog()
    End Sub

    ' --------------------------------------------------------------
    ' Sub for at starte spil
    ' Der skal vises modal så man kan afbryde spillet.
    ' Hvis data knapten er slået fra, fordi data ikke er online, kan dette ikke ske før
    ' data strømmen fortsætter.
    '
    Private Sub btnSpil_Click(sender As Object, e As EventArgs) Handles btnSpil.Click
        ' Vis markeret
        btnSpil.Select()

        ' Indlæs MIDI filen.
        If IndlaesMIDIfil(txtImportFilnavn.Text, False) = False Then
            ' Der er fejl. Insætning, filnavn, startnode bliver ikke ændret
            Exit Sub
        End If

        ' Brug StartForfra til at foranstalte start
        StartForfra = True

        ' Deaktiver import fil felt
        txtImportFilnavn.Enabled = False

        ' Deaktiver søg knap
        btnSoeg.Enabled = False

        ' Deaktiver knappen vis
        btnVis.Enabled = False

        ' Slå spil fra 
        btnSpil.Enabled = False

        ' Knappen afbryder spillet
        btnLuk.Enabled = True
        ' From now on btnLuk_Click aborts instead of closing, because the text is no longer
        ' genLuk.
        btnLuk.Text = My.Resources.genAfbryd

        ' Vis markeret
        btnLuk.Select()

        ' Vis varighed
        lblSlut.Text = String.Format(My.Resources.konmVarighed, Fix(PubMIDIInfo.Varighed / 1000).ToString)
        lblSlut.Visible = True

        ' PB
        VisProgBar = VisProgBarMax
        ' Varighed is in milliseconds, the same unit as the stopwatch, so elapsed time maps
        ' straight onto the bar.
        ProgressBarSpil.Maximum = PubMIDIInfo.Varighed
        ProgressBarSpil.Value = 0
        ProgressBarSpil.Visible = True

        ' Blokér dvale
        BlokerDvaleStart()

        ' Smid det op i bremsehastighed
        frmControl.TimerKommando.Interval = 1
        Timer1.Interval = 1
        Timer1.Enabled = True

    End Sub

    ' --------------------------------------------------------------
    ' Tick for at starte næste MIDI node
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stop timeren
        Timer1.Enabled = False

        ' Håndter blokering af skærm dvale
        BlokerDvaleTaeller += 1

        ' Counted in ticks, not time: the sleep block is renewed every 1000 ticks (50 * 20), so
        ' the real interval depends on the tick rate.
        If BlokerDvaleTaeller > VisProgBarMax * 20 Then
            ' Blokér skærmdvale
            BlokerDvale()
            BlokerDvaleTaeller = 0
        End If

        ' Start forfra
        If StartForfra Then
            StartForfra = False
            ' Starting at -1 makes the first check look at element 0. If KlokkespilFunktion is
            ' empty its upper bound is -1, so IndxNode already equals MaxNodeIndx, nothing is sent
            ' and the play stops on the first tick.
            IndxNode = -1
            Kommando = ""

            ' Sæt tider
            SenesteTid = HentNuUTC()
            glElapsedTid = 0

            ' Nulstil stop ur og start det
            StopUr.Reset()
            StopUr.Start()

            ' Max node nummer
            MaxNodeIndx = PubMIDIInfo.KlokkespilFunktion.GetUpperBound(0)
        End If

        ' Find hvad tiden er nu
        ElapsedTid = StopUr.ElapsedMilliseconds

        ' Gem node nr. Er bruges også til at se om kommando
        ' skal udføres. Hvis IndxNodeOprindelig er mindre end IndxNode
        ' så er kommandoen udført.
        IndxNodeOprindelig = IndxNode

        ' Reset kommando
        Kommando = ""

        ' Loop for at finde næste node, der passer til tiden
        Do While IndxNode < MaxNodeIndx
            ' Timing follows the stopwatch, not the tick count. A slow tick sends every note now
            ' due in one command, e.g. nodes at 980 and 1000 ms with ElapsedTid 1010 give
            ' ";f1;f2", sent as "f1;f2" after Mid drops the leading separator.
            If PubMIDIInfo.KlokkespilFunktion(IndxNode + 1).RelativStarttid <= ElapsedTid Then
                IndxNode += 1
                Kommando &= ";" & PubMIDIInfo.KlokkespilFunktion(IndxNode).Funktion
            Else
                Exit Do
            End If
        Loop

        ' Afsend kommando
        If Kommando <> "" Then
            ' Send kommandoen
            If PubData.HW.PLNOTE Then
                ReturKode = frmControl.IndlaegKommando("PLNOTE", False, Mid(Kommando, 2))
            Else
                ReturKode = frmControl.IndlaegKommando("PLNOTN", False, Mid(Kommando, 2))
            End If

            ' Koen fejlet, så vent
            If ReturKode = 1 Then
                ' Queue refused: roll back to the index from before this tick so the same notes
                ' are collected again on the next tick. Notes that became due in between are added
                ' to that same command.
                IndxNode = IndxNodeOprindelig
                Timer1.Enabled = True
                Exit Sub
            End If

            ' Return code 9 ends the concert. The timer was switched off at the top of the tick
            ' and this exit skips the re-enable, so no further tick runs.
            If ReturKode = 9 Then
                ' Sæt så den afbryder på næste node
                IndxNode = MaxNodeIndx
                StopSpil()
                Exit Sub
            End If

            Kommando = ""
        End If

        ' ------------------------------------------------------------------
        ' Opdatering af prog bar og tidsvisning
        '
        ' Visning af progress bar og tider
        VisProgBar -= 1
        ' The bar is only updated every VisProgBarMax (50) ticks to keep the tick cheap.
        If VisProgBar <= 0 Then
            ' Send værdi til progbar
            VisProgBar = VisProgBarMax

            ' Send data til progressbar
            If ElapsedTid <= ProgressBarSpil.Maximum Then
                ' ProgressBar throws if Value exceeds Maximum, so past the stated duration the bar
                ' is left as it is.
                ProgressBarSpil.Value = Int(ElapsedTid)
                ProgressBarSpil.Refresh()
            End If
        End If

        ' Fortsæt - eller stop hvis slut
        If IndxNode = MaxNodeIndx Then
            ' Reached once the last node has been sent. StopSpil resets the controls so a new play
            ' can start from the beginning.
            Timer1.Enabled = False

            ' Vis start igen
            StopSpil()
        Else
            ' Re-armed only at the end, so a tick never runs while the previous one is still
            ' sending.
            Timer1.Enabled = True
        End If
    End Sub

    ' --------------------------------------------------------------
    ' Validering af mededdelser
    Private Sub txtImportFilnavn_Leave(sender As Object, e As EventArgs) Handles txtImportFilnavn.Leave
        txtImportFilnavn.Text = FormatInputString(txtImportFilnavn.Text)
    End Sub

    ' --------------------------------------------------------------
    ' Er feltet tomt skal btnVis slås fra
    Private Sub txtImportFilnavn_TextChanged(sender As Object, e As EventArgs) Handles txtImportFilnavn.TextChanged
        If txtImportFilnavn.Text = "" Then
            ' Spring over
            btnVis.Enabled = False

            ' Slå spil fra 
            btnSpil.Enabled = False
        Else
            btnVis.Enabled = True

            ' Spil docen hvis online er sat til
            If PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                btnSpil.Enabled = True
            End If
        End If

    End Sub

    ' --------------------------------------------------------------
    ' Close
    Private Sub frmKoncertMIDI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Slå timeren fra
        Timer1.Enabled = False

        ' Stel timers tilbage
        frmControl.TimerKommando.Interval = glTimerKommandoInterval
        frmControl.TimerTid.Interval = glTimerTidInterval
    End Sub

    ' --------------------------------------------------------------
    ' Key down
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKoncertMIDI)
            e.Handled = True
        End If
    End Sub

    ' --------------------------------------------------------------
    ' Key up, udskriv skærmen
    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a plain PrintScreen prints the form. With a modifier the key is left unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
            Exit Sub
        Else
            e.Handled = False
        End If
    End Sub

End Class
