''' <summary>
''' Det lille statusvindue. Det vises uden at være modalt (VisStatus) og opdateres med
''' SaetStatusPaaSkaerm, også mens det er skjult, så intet her må kræve at vinduet er vist.
''' </summary>
Public Class frmStatus

    Private Sub frmStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnKontrol.Text = My.Resources.StatusbtnKontrolPopup
        btnSingledays.Text = My.Resources.StatusbtnSingledays
        ' Filling the text during Load means the window shows the current status from its first
        ' paint.
        SaetStatusPaaSkaerm()
    End Sub

    ''' <summary>
    ''' Skriver i klar tekst hvad der ringer nu, hvad der kommer, hvad der er blokeret, og om der er
    ''' forbindelse, efter de samme felter i PubAktuelStatus som kontrolpanelet bruger.
    ''' </summary>
    Public Sub SaetStatusPaaSkaerm()
        ' Lines are collected in the list and joined into rtxStatus in one assignment, so each
        ' call replaces the whole text and no stale line survives.
        Dim Tekst As New List(Of String)

        Text = If(PubData.HW.Simulation <> 0, My.Resources.statusTitelDemo, My.Resources.statusStatus)
        ' The button's visibility is worked out again on every refresh, so a change of logon level
        ' shows at the next call.
        btnSingledays.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.Kalender, True)
        If PubData.HW.Simulation <> 0 Then Tekst.Add(My.Resources.statusDemo)

        ' Offline, the DP2000 label is cleared and only the demo line (if any) and the four
        ' offline lines are shown; no status field is read.
        If Not PubOnline Then
            lblDP2000.Text = ""
            Tekst.Add(My.Resources.statusOffline)
            Tekst.Add(My.Resources.statusOffline2)
            Tekst.Add(My.Resources.statusOffline3)
            Tekst.Add(My.Resources.statusOffline4)
            rtxStatus.Text = Join(Tekst.ToArray, vbNewLine)
            Exit Sub
        End If
        ' Ved netværksforbindelse nævnes adresse og port.
        If PubCommunicationmode = 2 Then
            Tekst.Add(My.Resources.statusTCPA & ", " & My.Resources.statusTCPB & " " & PubData.BellIP.BellIPaddress & ", " & My.Resources.statusTCPC & " " & PubData.BellIP.BellIPport)
        End If
        ' Until the first status arrives, the generic controller label and a pointer to the
        ' control panel are shown.
        If Not PubAktuelStatus.ErStatusModtaget Then
            lblDP2000.Text = My.Resources.statusDP2xxx
            Tekst.Add(My.Resources.statusSeKontrolpanel)
        Else
            ' The controller's clock is added to the label only once it has been received.
            If PubAktuelStatus.DP2000RTCModtaget Then
                lblDP2000.Text = My.Resources.frmStatuslblDP2000 & " " & Dato2ShortDateString(PubAktuelStatus.DP2000RTC) & " " & Dato2LongTimeString(PubAktuelStatus.DP2000RTC)
            Else
                lblDP2000.Text = My.Resources.frmStatuslblDP2000
            End If

            ' I gang nu; et ukendt program vises ikke, som i kontrolpanelet.
            Dim Navn As String = ""
            ' An empty code skips the lookup; a code whose name lookup gives "" also shows the "no
            ' programs running" line.
            If PubAktuelStatus.AktuelProgramkode <> "" Then Navn = PubData.GetProgramKlokkespilNavn(PubAktuelStatus.AktuelProgramkode)
            If Navn <> "" Then
                Tekst.Add(My.Resources.statusIGangNu & " " & Navn)
                ' The end time is only shown when it was received with the status.
                If PubAktuelStatus.AktuelProgramSlutTidModtaget Then
                    Tekst.Add(My.Resources.statusPgmSluttera & " " & Dato2LongTimeString(PubAktuelStatus.AktuelProgramSlut) & " " & My.Resources.statusPgmSlutterb)
                End If
            Else
                Tekst.Add(My.Resources.statusIngenprogrammerIGang)
            End If

            ' Navn is reset so the current program's name is not reused for the next program.
            Navn = ""
            If PubAktuelStatus.NaesteProgramkode <> "" Then Navn = PubData.GetProgramKlokkespilNavn(PubAktuelStatus.NaesteProgramkode)
            If Navn <> "" Then
                Tekst.Add(My.Resources.statusNaesteProgram & " " & Navn & " " & Dato2ShortDateString(PubAktuelStatus.NaesteProgramStart) & " " & Dato2ShortTimeString(PubAktuelStatus.NaesteProgramStart))
            End If

            If PubAktuelStatus.AltBlokeret Then Tekst.Add(My.Resources.statusAltStoppet)
            If PubAktuelStatus.AutomatikBlokeret Then Tekst.Add(My.Resources.statusAutomatikBlokeret)
            If PubAktuelStatus.TimeslagBlokeret Then Tekst.Add(My.Resources.statusTimeslagBlokeret)
            ' Any element in PorteBlokeret means at least one output is blocked; a single line
            ' covers them all.
            If PubAktuelStatus.PorteBlokeret.GetLength(0) > 0 Then Tekst.Add(My.Resources.statusUdgangeBlokeret)
            ' Lid lines appear only when the configuration has lids, and only status values 1 and
            ' 3 add a line.
            If PubData.Luger.LugerFindes Then
                If PubAktuelStatus.LugerStatus = 1 Then Tekst.Add(My.Resources.statusLugerAabne)
                If PubAktuelStatus.LugerStatus = 3 Then Tekst.Add(My.Resources.statusLugerBevaegelse)
            End If
        End If

        rtxStatus.Text = Join(Tekst.ToArray, vbNewLine)
    End Sub

    Private Sub btnKontrol_Click(sender As Object, e As EventArgs) Handles btnKontrol.Click
        ' A minimized control panel is restored first, since Activate alone leaves it minimized.
        If frmControl.WindowState = FormWindowState.Minimized Then frmControl.WindowState = FormWindowState.Normal
        frmControl.Activate()
    End Sub

    Private Sub btnSingledays_Click(sender As Object, e As EventArgs) Handles btnSingledays.Click
        FrmKalenderKonkret.ShowDialog()
        ' After the modal calendar closes, the text is rebuilt because the calendar may have
        ' changed what is running next.
        SaetStatusPaaSkaerm()
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmStatus)
            e.Handled = True
        End If
    End Sub

    Private Sub frmStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
