' Keeps the control form's status panel in step with the latest status held in PubAktuelStatus,
' and handles the form's output, program and system menus. SletStatus resets the shared status
' record and SletStatusPaaSkaerm blanks the panel. SaetStatusPaaSkaerm reads the record, sets the
' block icons, the current and next program labels, the output list icons and a multi-line status
' text, and builds that text through OpbygStatusRichTekst. Each of the clear and redraw paths ends
' by refreshing frmStatus when it is visible, so the two forms show the same state. The
' stop/start-all button sends a TRESET command, and the remote-support item launches a helper
' program from the application folder.
Imports System.Diagnostics
Partial Public Class frmControl
    Inherits Form

#Region "Strucs"
    ''' <summary>
    ''' One row of the output list. Nr is matched against the port numbers in
    ''' PubAktuelStatus.PorteAktive and PorteBlokeret. Aktiv mirrors the row's image index: 0 idle,
    ''' 1 active, 2 blocked.
    ''' </summary>
    Public Structure StructUdgangeVist
        Friend Nr As Integer
        Friend UdgangType As Integer
        Friend Aktiv As Integer
    End Structure
#End Region

#Region "Procedures - Status"
    ''' <summary>
    ''' Resets the shared status record to an empty state. A True argument keeps the received flag
    ''' as it is and skips the frmStatus refresh, so a caller that is about to fill the record again
    ''' does not redraw a half-empty state.
    ''' </summary>
    Public Sub SletStatus(ErStatusModtaget As Boolean)
        gbStatus.Text = My.Resources.controlStatusTitel
        If ErStatusModtaget = False Then
            PubAktuelStatus.ErStatusModtaget = False
        End If
        PubAktuelStatus.AltBlokeret = False
        PubAktuelStatus.TimeslagBlokeret = False
        PubAktuelStatus.AutomatikBlokeret = False
        PubAktuelStatus.DP2000RTCModtaget = False
        PubAktuelStatus.DP2000TowerModtaget = False
        PubAktuelStatus.LugerStatus = 0
        PubAktuelStatus.AktuelProgramkode = ""
        PubAktuelStatus.AktuelProgramStartTidModtaget = False
        PubAktuelStatus.AktuelProgramSlutTidModtaget = False
        ' The time fields are set to the last known controller clock value rather than to a zero
        ' date, so any later formatting of them still gives a plausible time.
        PubAktuelStatus.AktuelProgramStart = PubAktuelStatus.DP2000RTC
        PubAktuelStatus.AktuelProgramSlut = PubAktuelStatus.DP2000RTC
        PubAktuelStatus.NaesteProgramkode = ""
        PubAktuelStatus.NaesteProgramStart = PubAktuelStatus.DP2000RTC
        ' ReDim to -1 leaves an empty array rather than Nothing. GetLength(0) then returns 0, and
        ' For loops from GetLowerBound to GetUpperBound run zero times (0 To -1).
        ReDim PubAktuelStatus.AktuelFunktion(-1)
        ReDim PubAktuelStatus.PorteAktive(-1)
        ReDim PubAktuelStatus.PorteBlokeret(-1)
        PubAktuelStatus.Signalstyrke = 0
        PubAktuelStatus.BatteriSpaendingModtaget = False
        PubAktuelStatus.BatteriSpaending = 0
        ReDim PubAktuelStatus.Remote(-1)
        If ErStatusModtaget = False Then
            If frmStatus.Visible Then
                frmStatus.SaetStatusPaaSkaerm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks every status element on the form. The text box then gets a message chosen from the
    ''' connection state: offline gives yellow "no connection" text, and online gives a text chosen
    ''' by PubOnlineSubStatus.
    ''' </summary>
    Private Sub SletStatusPaaSkaerm()
        picAltBlokeret.Visible = False
        btnStopAlt.Text = My.Resources.controlBtnStopAlt
        picUdgangBlokeret.Visible = False
        picTimeslagBlokeret.Visible = False
        PicAutomatikBlokeret.Visible = False
        lblIgangProgram.Visible = False
        lblIgangStart.Visible = False
        lblIgangSlut.Visible = False
        lblNaeste.Visible = False
        lblNaesteProgram.Visible = False
        lblNaesteStart.Visible = False
        ' The yellow fore colour is only set here and is never reset on the online path.
        If PubOnline = False Then
            rtxStatus.ForeColor = Color.Yellow
            rtxStatus.Text = My.Resources.controlStatusIngenForbindelse
        Else
            ' A sub-status not listed below leaves the previous text in the box unchanged.
            Select Case PubOnlineSubStatus
                Case bmOnlineSubstatus.AlleTransTilladt
                    rtxStatus.Text = My.Resources.controlStatusIngenStatus
                Case bmOnlineSubstatus.HW_Firmware_Serial_EjOK
                    rtxStatus.Text = My.Resources.controlStatusFirmwareFejl1 & vbNewLine & My.Resources.controlStatusFirmwareFejl2
                Case bmOnlineSubstatus.HW_Firmware_Serial_Mangler
                    rtxStatus.Text = My.Resources.controlStatusTypeMangler1 & vbNewLine & My.Resources.controlStatusTypeMangler2
                Case bmOnlineSubstatus.UploadDato_EjOK
                    rtxStatus.Text = My.Resources.controlStatusKonfigIkkeEns1 & vbNewLine & My.Resources.controlStatusKonfigIkkeEns2
                Case bmOnlineSubstatus.KonfigRettet
                    rtxStatus.Text = My.Resources.controlStatusKonfigRettet1 & vbNewLine & My.Resources.controlStatusKonfigRettet2 & vbNewLine & My.Resources.controlStatusKonfigRettet3
                Case bmOnlineSubstatus.KlokkeKoncert
                    rtxStatus.Text = My.Resources.controlStatusKoncertIgang1 & vbNewLine & vbNewLine & My.Resources.controlStatusKoncertIgang2
                Case bmOnlineSubstatus.KonfigUnderUpload
                    rtxStatus.Text = My.Resources.controlStatusKonfigUnderUpload
                Case bmOnlineSubstatus.RebootStartet
                    rtxStatus.Text = My.Resources.controlStatusReboot
                Case bmOnlineSubstatus.FirmwareUnderUpload
                    rtxStatus.Text = My.Resources.controlStatusFirmwareUnderUpload
                Case bmOnlineSubstatus.KonfigMangler
                    rtxStatus.Text = My.Resources.controlStatusKonfigMangler1 & vbNewLine & My.Resources.controlStatusKonfigMangler2
                Case bmOnlineSubstatus.DP2000FirmwareForGammel
                    rtxStatus.Text = String.Format(My.Resources.controlStatusFirmwareGammel1, PubAktuelDP2000.FirmwareVersion) _
                                                & vbNewLine & My.Resources.controlStatusFirmwareGammel2 _
                                                & vbNewLine & My.Resources.controlStatusFirmwareGammel3
            End Select
        End If
        rtxStatus.Visible = True
        ' UdgangeVist and livUdgangStatus.Items are indexed in parallel, so position A in the
        ' array must be the same output as row A in the list. Every row is set back to the idle
        ' image 0.
        For A = UdgangeVist.GetLowerBound(0) To UdgangeVist.GetUpperBound(0)
            UdgangeVist(A).Aktiv = 0
            livUdgangStatus.Items(A).ImageIndex = 0
        Next
        ' 0 shows no antenna signal. SaetStatusPaaSkaerm passes 10 once status is present.
        SaetAntenneStyrke(0)
        If frmStatus.Visible Then
            frmStatus.SaetStatusPaaSkaerm()
        End If

    End Sub

    ''' <summary>
    ''' Redraws the whole panel from PubAktuelStatus. When no status has been received it falls back
    ''' to SletStatusPaaSkaerm. Any exception clears the panel, appends an error message and logs
    ''' error 340, so a bad status record cannot leave the form half-drawn.
    ''' </summary>
    Private Sub SaetStatusPaaSkaerm()
        'Gennemlæs data og opdatér statuskærmen

        If PubAktuelStatus.ErStatusModtaget = False Then
            SletStatusPaaSkaerm()
            Exit Sub
        End If

        Try

            'CU status
            If PubAktuelStatus.AltBlokeret Then
                picAltBlokeret.Image = My.Resources.ImgBlokeret
                picAltBlokeret.Visible = True
                btnStopAlt.Text = My.Resources.controlBtnStartIgen
            Else
                picAltBlokeret.Visible = False
                btnStopAlt.Text = My.Resources.controlBtnStopAlt
            End If
            If PubAktuelStatus.TimeslagBlokeret Then
                picTimeslagBlokeret.Image = My.Resources.ImgBlokeret
                picTimeslagBlokeret.Visible = True
            Else
                picTimeslagBlokeret.Visible = False
            End If
            If PubAktuelStatus.AutomatikBlokeret Then
                PicAutomatikBlokeret.Image = My.Resources.ImgBlokeret
                PicAutomatikBlokeret.Visible = True
            Else
                PicAutomatikBlokeret.Visible = False
            End If

            'Var noget i gang?
            Dim A As Integer 'Lokal variabel til for ... next
            Dim B As Integer
            Dim VarNogetIGang As Boolean = False
            ' GetProgramKlokkespilNavn returning an empty string means the code is unknown. In
            ' that case the program labels are hidden by the VarNogetIGang check below.
            If PubAktuelStatus.AktuelProgramkode <> "" Then
                lblIgangProgram.Text = PubData.GetProgramKlokkespilNavn(PubAktuelStatus.AktuelProgramkode)
                If lblIgangProgram.Text <> "" Then 'Fandt programmet
                    lblIgangProgram.Visible = True
                    If PubAktuelStatus.AktuelProgramStartTidModtaget Then
                        lblIgangStart.Text = Dato2ShortDateString(PubAktuelStatus.AktuelProgramStart) & " " & Dato2LongTimeString(PubAktuelStatus.AktuelProgramStart)
                        lblIgangStart.Visible = True
                    Else
                        'Mangler start tid - vis det ikke!
                        lblIgangStart.Visible = False
                    End If

                    'Slut
                    If PubAktuelStatus.AktuelProgramSlutTidModtaget Then
                        ' The Substring is safe because the code was checked as non-empty above.
                        ' For a chime program ("C" prefix) whose start and end times are equal,
                        ' the end is calculated as the start plus the chime's duration plus 999
                        ' ms. For example, a start of 12:00:00 and a duration of 60000 ms give an
                        ' end shown as 12:01:00 with the 999 ms lost to second formatting. In all
                        ' other cases the received end time is shown as it is.
                        If PubAktuelStatus.AktuelProgramStartTidModtaget = True And PubAktuelStatus.AktuelProgramkode.Substring(0, 1) = "C" And PubAktuelStatus.AktuelProgramStart = PubAktuelStatus.AktuelProgramSlut Then
                            'Vi har set alle tider, der er tale om klokkespil med fuld længde
                            Dim AktuelSlut As DateTime
                            AktuelSlut = PubAktuelStatus.AktuelProgramSlut.AddMilliseconds(PubData.GetProgramKlokkespilVarighed(PubAktuelStatus.AktuelProgramkode) + 999)
                            lblIgangSlut.Text = Dato2ShortDateString(AktuelSlut) & " " & Dato2LongTimeString(AktuelSlut)
                            lblIgangSlut.Visible = True
                        Else
                            lblIgangSlut.Text = Dato2ShortDateString(PubAktuelStatus.AktuelProgramSlut) & " " & Dato2LongTimeString(PubAktuelStatus.AktuelProgramSlut)
                            lblIgangSlut.Visible = True
                        End If
                    Else
                        lblIgangSlut.Visible = False
                    End If

                    'Kald de enkelte funktioner
                    If PubAktuelStatus.AktuelFunktion.GetLength(0) > 0 Then
                        'Der er funktioner at inkludere
                        For A = PubAktuelStatus.AktuelFunktion.GetLowerBound(0) To PubAktuelStatus.AktuelFunktion.GetUpperBound(0)
                            ' Each running function's name is appended to the program label after
                            ' " - ", for example "Program - Func1 - Func2".
                            lblIgangProgram.Text &= " - " & PubData.GetFunktionsnavn(PubAktuelStatus.AktuelFunktion(A))
                        Next
                    End If
                    VarNogetIGang = True
                End If
            End If
            If Not VarNogetIGang Then
                lblIgangProgram.Visible = False
                lblIgangStart.Visible = False
                lblIgangSlut.Visible = False
            End If
            ' VarNogetIGang is reused here to track whether a next program was found.
            VarNogetIGang = False
            If PubAktuelStatus.NaesteProgramkode <> "" Then
                lblNaesteProgram.Text = PubData.GetProgramKlokkespilNavn(PubAktuelStatus.NaesteProgramkode)
                If lblNaesteProgram.Text <> "" Then
                    'Fandt programmet
                    lblNaesteStart.Text = Dato2ShortDateString(PubAktuelStatus.NaesteProgramStart) & " " & Dato2LongTimeString(PubAktuelStatus.NaesteProgramStart)
                    lblNaeste.Visible = True
                    lblNaesteProgram.Visible = True
                    lblNaesteStart.Visible = True
                    VarNogetIGang = True
                End If
            End If
            If Not VarNogetIGang Then
                lblNaeste.Visible = False
                lblNaesteProgram.Visible = False
                lblNaesteStart.Visible = False
            End If

            'Status for Melnovik
            Dim TekstStatus As String = ""
            If PubAktuelStatus.DP2000RTCModtaget Then
                ' The group box caption shows the controller clock only while that clock has been
                ' received. Otherwise it falls back to the plain title.
                gbStatus.Text = My.Resources.controlStatusTitel & " " & PubAktuelStatus.DP2000RTC.ToString
                ' Status 1 to 3 each add one clock message. Any other value adds nothing.
                Select Case PubAktuelStatus.DP2000RTCStatus
                    Case 1
                        OpbygStatusRichTekst(My.Resources.controlStatusTidIndsat, TekstStatus)
                    Case 2
                        OpbygStatusRichTekst(My.Resources.controlStatusTidSoeger, TekstStatus)
                    Case 3
                        OpbygStatusRichTekst(My.Resources.controlStatusTidIkke24Timer, TekstStatus)
                End Select
                Dim DiffTid As Integer
                ' The difference is counted in whole minutes from local time to the controller
                ' clock. A warning is added when the clocks are more than 15 minutes apart in
                ' either direction, so 16 minutes ahead or behind warns and exactly 15 does not.
                DiffTid = DateDiff(DateInterval.Minute, HentNu, PubAktuelStatus.DP2000RTC)
                If DiffTid > 15 Or DiffTid < -15 Then
                    OpbygStatusRichTekst(String.Format(My.Resources.controlStatusTidAfviger, "15"), TekstStatus)
                End If
            Else
                gbStatus.Text = My.Resources.controlStatusTitel
                ' A missing clock is reported only when the clock function is allowed at the
                ' no-logon level.
                If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                    OpbygStatusRichTekst(My.Resources.controlStatusTidMangler, TekstStatus)
                End If
            End If

            Dim TekstTaarnur As String
            ' The tower clock line is built only for an installation that has a tower clock and
            ' for which a tower status has been received. Weekday, date and seconds are added
            ' according to what that clock can display.
            If PubData.Taarnur.TaarnurFindes Then
                If PubAktuelStatus.DP2000TowerModtaget Then
                    'Vi har modtaget status for tårnuret
                    TekstTaarnur = My.Resources.controlStatusTaarnur & " "
                    If PubData.Taarnur.UrHarUgedagVisning Then
                        TekstTaarnur &= PubDagnavne(PubAktuelStatus.DP2000TowerWeekday) & " "
                    End If
                    If PubData.Taarnur.UrHarDatoVisning Then
                        TekstTaarnur &= Dato2ShortDateString(PubAktuelStatus.DP2000Tower) & " "
                    End If
                    If PubData.Taarnur.UrHarSekundVisning Then
                        TekstTaarnur &= Dato2LongTimeString(PubAktuelStatus.DP2000Tower)
                    Else
                        TekstTaarnur &= Dato2ShortTimeString(PubAktuelStatus.DP2000Tower)
                    End If
                    Select Case PubAktuelStatus.DP2000TowerStatus
                        Case 1
                            TekstTaarnur &= " " & My.Resources.controlStatusTaarnurStoppet
                        Case 2
                            TekstTaarnur &= " " & My.Resources.controlStatusTaarnurVenter
                        Case 3
                            TekstTaarnur &= " " & My.Resources.controlStatusTaarnurStepper
                    End Select
                    TekstTaarnur &= vbNewLine
                    OpbygStatusRichTekst(TekstTaarnur, TekstStatus)
                End If

            End If

            'Tjek om der er ting blokeret
            If PubAktuelStatus.AltBlokeret Then OpbygStatusRichTekst(My.Resources.controlStatusAlUdfAutoBlokeret, TekstStatus)
            ' A non-empty blocked-ports array both adds a text line and shows the outputs-blocked
            ' icon. The per-row blocked images are set further down.
            If PubAktuelStatus.PorteBlokeret.GetLength(0) > 0 Then
                OpbygStatusRichTekst(My.Resources.controlStatusUdgangeBlokeret, TekstStatus)
                picUdgangBlokeret.Image = My.Resources.ImgBlokeret
                picUdgangBlokeret.Visible = True
            Else
                picUdgangBlokeret.Visible = False
            End If
            If PubAktuelStatus.AutomatikBlokeret Then OpbygStatusRichTekst(My.Resources.controlStatusAutoBlokeret, TekstStatus)
            If PubAktuelStatus.TimeslagBlokeret Then OpbygStatusRichTekst(My.Resources.controlStatusTimeslagBlokeret, TekstStatus)

            'Lugen
            If PubData.Luger.LugerFindes Then
                Select Case PubAktuelStatus.LugerStatus
                    Case 1
                        OpbygStatusRichTekst(My.Resources.controlStatusLugerAabne, TekstStatus)
                    Case 2
                        OpbygStatusRichTekst(My.Resources.controlStatusLugerLukkede, TekstStatus)
                    Case 3
                        OpbygStatusRichTekst(My.Resources.controlStatusLugerBevaegelse, TekstStatus)
                End Select
            End If
            'Tjek håndterminal

            Dim TekstRemote As String
            ' The first pass only decides whether any remote has a signal or battery value of at
            ' most 100. The header and the per-remote lines are written only in that case.
            If PubAktuelStatus.Remote.Length > 0 Then
                'Vi har en håndterminal at stå på og melde om
                VarNogetIGang = False
                For A = PubAktuelStatus.Remote.GetLowerBound(0) To PubAktuelStatus.Remote.GetUpperBound(0)
                    If Tal2Str(PubAktuelStatus.Remote(A).Signalstyrke) <= 100 Or Tal2Str(PubAktuelStatus.Remote(A).BatteriStyrke) <= 100 Then
                        VarNogetIGang = True
                        Exit For
                    End If
                Next
                If VarNogetIGang = True Then
                    OpbygStatusRichTekst(vbNewLine & My.Resources.controlStatusHaandterminal, TekstStatus)
                    For A = PubAktuelStatus.Remote.GetLowerBound(0) To PubAktuelStatus.Remote.GetUpperBound(0)
                        ' The extra separator goes between remotes, not before the first one.
                        ' Because OpbygStatusRichTekst adds its own newline as well, this leaves a
                        ' blank line between remotes.
                        If A <> PubAktuelStatus.Remote.GetLowerBound(0) Then
                            OpbygStatusRichTekst(vbNewLine, TekstStatus)
                        End If
                        TekstRemote = PubAktuelStatus.Remote(A).RemoteNavn & ": "
                        ' Each value is shown only when it is at most 100, so a remote can show
                        ' signal only, battery only, or both.
                        If Tal2Str(PubAktuelStatus.Remote(A).Signalstyrke) <= 100 Then
                            TekstRemote &= My.Resources.controlStatusSignalstyrke & " " & Tal2Str(PubAktuelStatus.Remote(A).Signalstyrke) & "%  "
                        End If
                        If Tal2Str(PubAktuelStatus.Remote(A).BatteriStyrke) <= 100 Then
                            TekstRemote &= My.Resources.controlStatusBatteristyrke & " " & Tal2Str(PubAktuelStatus.Remote(A).BatteriStyrke) & "%"
                        End If
                        OpbygStatusRichTekst(TekstRemote, TekstStatus)
                    Next
                End If
            End If

            'Tjek batterispænding
            If PubAktuelStatus.BatteriSpaendingModtaget Then
                'Vi har fået en batterispænding at indsætte
                Dim AktuelSpaending As Integer = PubAktuelStatus.BatteriSpaending
                ' Sorts the battery value into 50-wide bands from 2700. Below 2700 gives 0, and
                ' 2950 or more gives 6. For example, 2820 falls in 2800 to 2849 and gives A = 3.
                Select Case AktuelSpaending
                    Case Is < 2700
                        A = 0
                    Case 2700 To 2749
                        A = 1
                    Case 2750 To 2799
                        A = 2
                    Case 2800 To 2849
                        A = 3
                    Case 2850 To 2899
                        A = 4
                    Case 2900 To 2949
                        A = 5
                    Case Else
                        A = 6
                End Select
                ' The same six-character string is split at position A. The first A characters
                ' fill the first placeholder and the remaining 6 − A characters fill the second,
                ' so the two parts always total six.
                OpbygStatusRichTekst(String.Format(My.Resources.controlstatusBatteri, "??????".Substring(0, A), "??????".Substring(A)), TekstStatus)
            End If

            ' In simulation mode a running chime program ("C" prefix) gets an extra note in the
            ' status text.
            If PubData.HW.Simulation <> 0 Then
                'Specielt for simulator
                If PubAktuelStatus.AktuelProgramkode <> "" Then
                    If Mid(PubAktuelStatus.AktuelProgramkode, 1, 1) = "C" Then
                        OpbygStatusRichTekst(My.Resources.controlStatusDemoKlokkespilUdenLyd, TekstStatus)
                    End If
                End If
            End If

            rtxStatus.Text = TekstStatus
            rtxStatus.Visible = True

            'Vis antennestyrke og udgangstilstand
            SaetAntenneStyrke(10)
            Dim IDRigtig As Boolean
            ' For each displayed output, the active list is checked first and the blocked list
            ' second. A port found in both therefore ends up blocked (Aktiv 2, image 2). A port in
            ' neither falls back to idle.
            For A = UdgangeVist.GetLowerBound(0) To UdgangeVist.GetUpperBound(0)
                IDRigtig = False
                For B = PubAktuelStatus.PorteAktive.GetLowerBound(0) To PubAktuelStatus.PorteAktive.GetUpperBound(0)
                    If UdgangeVist(A).Nr = PubAktuelStatus.PorteAktive(B) Then
                        'Det her er den rigtige
                        UdgangeVist(A).Aktiv = 1
                        livUdgangStatus.Items(A).ImageIndex = 1
                        IDRigtig = True
                        Exit For
                    End If
                Next
                For B = PubAktuelStatus.PorteBlokeret.GetLowerBound(0) To PubAktuelStatus.PorteBlokeret.GetUpperBound(0)
                    If UdgangeVist(A).Nr = PubAktuelStatus.PorteBlokeret(B) Then
                        'Det her er den rigtige
                        UdgangeVist(A).Aktiv = 2
                        livUdgangStatus.Items(A).ImageIndex = 2
                        IDRigtig = True
                        Exit For
                    End If
                Next
                If Not IDRigtig Then
                    UdgangeVist(A).Aktiv = 0
                    livUdgangStatus.Items(A).ImageIndex = 0
                End If
            Next

            If frmStatus.Visible Then
                frmStatus.SaetStatusPaaSkaerm()
            End If

        Catch ex As Exception
            ' BlokerStatus is held True while the panel is cleared and the error is shown, and
            ' released after logging.
            BlokerStatus = True
            SletStatusPaaSkaerm()
            rtxStatus.Text &= vbNewLine & vbNewLine & My.Resources.medd0340
            SkrivFejl(340, "E", My.Resources.medd0340 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description)
            BlokerStatus = False
        End Try

    End Sub

    ''' <summary>
    ''' Appends Tekst to SamletTekst, with a newline only between entries and never before the
    ''' first. For example, "" then "A" gives "A", and adding "B" gives "A", newline, "B". A Tekst
    ''' that itself starts with a newline therefore produces a blank line.
    ''' </summary>
    Sub OpbygStatusRichTekst(Tekst As String, ByRef SamletTekst As String)
        Debug.Print(String.Format("Line {0} frmControl OpbygStatusRichTekst", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber))
        If SamletTekst = "" Then
            SamletTekst &= Tekst
        Else
            SamletTekst &= vbNewLine & Tekst
        End If
    End Sub

#End Region

#Region "Procedures og events - ControlUdgange"
    ''' <summary>
    ''' Does nothing unless a connection can be made. The question text and the command sent both
    ''' come from the same condition.
    ''' </summary>
    Private Sub BtnStopAlt_Click(sender As Object, e As EventArgs) Handles btnStopAlt.Click
        Dim Tekst As String
        If ProevStartForbindelse() = False Then Exit Sub

        'Find den rigtige tekst til dialogen
        If PubAktuelStatus.AltBlokeret = True And PubAktuelStatus.ErStatusModtaget = True And PubOnlineSubStatus <> bmOnlineSubstatus.KlokkeKoncert Then
            'Der er klart noget at starte
            Tekst = My.Resources.medd0701b
        Else
            'Der er klart noget at stoppe
            Tekst = My.Resources.medd0701a
        End If

        If SkrivSpg(701, "N", Tekst, MessageBoxButtons.YesNo,
                                    MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
            ' This condition is the exact negation of the one above, so the action always matches
            ' the question the user answered. Stop sends TRESET without an argument, and start
            ' sends TRESET with "1".
            If PubAktuelStatus.AltBlokeret = False Or PubAktuelStatus.ErStatusModtaget = False Or PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                'Stop alle udgange
                Skrivlog(509, "I", My.Resources.medd0509)
                IndlaegKommando("TRESET", False)
            Else
                'Start alle udgange
                Skrivlog(508, "I", My.Resources.medd0508)
                IndlaegKommando("TRESET", False, "1")
            End If
        End If
    End Sub
#End Region

#Region "UdgangeMenu"
    ''' <summary>
    ''' Each output-type menu item flips its own checked state and then rebuilds the output list.
    ''' The five filters are independent, so any combination can be on.
    ''' </summary>
    Private Sub UdgFasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgFasteToolStripMenuItem.Click
        If UdgFasteToolStripMenuItem.Checked Then
            UdgFasteToolStripMenuItem.Checked = False
        Else
            UdgFasteToolStripMenuItem.Checked = True
        End If
        IndsaetUdgange()
    End Sub
    Private Sub UdgKlokkerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgKlokkerToolStripMenuItem.Click
        If UdgKlokkerToolStripMenuItem.Checked Then
            UdgKlokkerToolStripMenuItem.Checked = False
        Else
            UdgKlokkerToolStripMenuItem.Checked = True
        End If
        IndsaetUdgange()
    End Sub
    Private Sub UdgLugerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgLugerToolStripMenuItem.Click
        If UdgLugerToolStripMenuItem.Checked Then
            UdgLugerToolStripMenuItem.Checked = False
        Else
            UdgLugerToolStripMenuItem.Checked = True
        End If
        IndsaetUdgange()
    End Sub
    Private Sub UdgTårnurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgTårnurToolStripMenuItem.Click
        If UdgTårnurToolStripMenuItem.Checked Then
            UdgTårnurToolStripMenuItem.Checked = False
        Else
            UdgTårnurToolStripMenuItem.Checked = True
        End If
        IndsaetUdgange()
    End Sub
    Private Sub UdgHammerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgHammerToolStripMenuItem.Click
        If UdgHammerToolStripMenuItem.Checked Then
            UdgHammerToolStripMenuItem.Checked = False
        Else
            UdgHammerToolStripMenuItem.Checked = True
        End If
        IndsaetUdgange()
    End Sub

#End Region

#Region "ProgammerMenu"
    ''' <summary>
    ''' The two program menu items behave as a pair: choosing one unchecks the other before the
    ''' program list is rebuilt.
    ''' </summary>
    Private Sub RingeprogrammerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RingeprogrammerToolStripMenuItem.Click
        RingeprogrammerToolStripMenuItem.Checked = True
        KlokkespilToolStripMenuItem.Checked = False
        IndsaetProgrammer()
    End Sub
    Private Sub KlokkespilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlokkespilToolStripMenuItem.Click
        RingeprogrammerToolStripMenuItem.Checked = False
        KlokkespilToolStripMenuItem.Checked = True
        IndsaetProgrammer()
    End Sub
#End Region

#Region "SystemMenu"
    ''' <summary>
    ''' A bare Print Screen key prints the form and marks the key as handled. Print Screen with Alt,
    ''' Ctrl or Shift, and every other key, are left unhandled.
    ''' </summary>
    Private Sub FrmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Snapshot Then
            'Der er trykket utskriv skærm
            If e.Alt = False And e.Control = False And e.Shift = False Then
                jpPrtForm.Print(Me)
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = False
        End If
    End Sub


    ''' <summary>
    ''' The check mark is set from PubCommTraceAktiveret whenever the menu item paints, so it
    ''' follows the trace flag without needing to be updated explicitly.
    ''' </summary>
    Private Sub ForbindelsestraceToolStripMenuItem_Paint(sender As Object, e As PaintEventArgs) Handles ForbindelsestraceToolStripMenuItem.Paint
        If PubCommTraceAktiveret Then
            ForbindelsestraceToolStripMenuItem.Checked = True
        Else
            ForbindelsestraceToolStripMenuItem.Checked = False
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Sets the shared shown flag first, then opens the status view when the display settings ask
    ''' for it at start.
    ''' </summary>
    Private Sub FrmControl_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PubfrmControlShown = True
        If PubData.Visning.StartStatus Then VisStatus()
    End Sub

    Private Sub TCPConfigToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmTCPconfig.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the remote-support program from the Drivers folder beside the running assembly. The
    ''' call does not wait for it to finish.
    ''' </summary>
    Private Sub RemoteSupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoteSupportToolStripMenuItem.Click
        Dim Tekst1 As String
        Dim Tekst1a As String
        Dim Tekst2 As String
        Tekst1 = My.Resources.controlMenuFilerSupport1
        Tekst1a = My.Resources.controlMenuFilerSupport1a
        Tekst2 = My.Resources.controlMenuFilerSupport2

        Try
            'Prøv at starte AnyDesk
            Dim ExePath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Shell(ExePath & "\Drivers\AnyDesk.exe", AppWinStyle.NormalFocus, False, -1)

        Catch ex As System.IO.FileNotFoundException
            Dim Result As MsgBoxResult
            Result = MsgBox(Tekst1 & vbNewLine & vbNewLine & Tekst2 & vbNewLine & Tekst1a,
                                MsgBoxStyle.YesNo)
            Select Case Result
                Case MsgBoxResult.Yes
                    System.Diagnostics.Process.Start("https://anydesk.com/da")
                Case MsgBoxResult.No

            End Select
            Exit Sub
        End Try

    End Sub

End Class
