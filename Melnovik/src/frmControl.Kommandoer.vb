Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Management
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

    ' ****************************************************************
    ' Bruges til QAFrapport. Fjerner den [ ], der omgiver environment.
    ' ****************************************************************
    Public Function TrimBracket(ByVal S As String) As String

        ' Exactly one leading "[" and one trailing "]" are removed, each only if present. "[abc]"
        ' and "abc]" both give "abc".
        If Len(S) = 0 Then Return ""
        If Microsoft.VisualBasic.Left(S, 1) = "[" Then S = Mid(S, 2)
        ' A lone "[" is empty by now.
        If Len(S) = 0 Then Return ""
        If Microsoft.VisualBasic.Right(S, 1) = "]" Then S = Mid(S, 1, Len(S) - 1)
        Return S

    End Function

    Private Sub TimerKommando_Tick(sender As Object, e As EventArgs) Handles TimerKommando.Tick

        Dim Kommando As String
        Static ForrigeStatusKald As Long = 0
        Static Tid As Long

        ' ***************************************************************************************
        ' Selvom flere ticRs kan queue´es, bliver tick ikke kaldt flere gange før denne 
        ' rutine har kørt til ende. Så det er sikkert kun en ad gangen ind i rutinen
        ' ***************************************************************************************

        ' Der er kommando på vej - BackgroundWorker1 er travl. Hvis der sendes GSTAT1 som kommando
        ' afbrydes processen - undtagen hvis der er tale om et klokkespil koncert - så lader vi det være
        ' Flere klik bliver ikke queuet på 
        If BackgroundWorker1.IsBusy Then
            ' Only one transfer runs at a time. A queued PubKommando is left in place and is
            ' picked up by a later tick.
            Exit Sub
        End If

        If PubKommando <> "" Then

            ' Aktiver afbryd knappen

            AfbrydToolStripMenuItem.Visible = True
            ' The activity timer is not started during a concert.
            If PubOnlineSubStatus <> bmOnlineSubstatus.KlokkeKoncert Then TimerOnline.Start()

            ' Only the exact strings with parameter 1 or 2 count as a bell concert start.
            ' PLSTRT;0, which is sent to stop a concert, sets the flag False.
            If PubKommando = "{PLSTRT;1}" Or PubKommando = "{PLSTRT;2}" Then
                KlokkespilStart = True
            Else
                KlokkespilStart = False
            End If

            PubAntalTrans += 1
            ProgressGlTid = PubStopUr.ElapsedMilliseconds

            ' Hvis det er et klokkespil der er i gang, skal en COMSTP først sendes til DP2000 (han godt kan finde på at bekræfte med COMVER næste gang)
            If PubKommando = "{COMSTP}" And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                ' During a concert a queued COMSTP is not sent as is. PLSTRT;0 goes first and
                ' PubKommando is not cleared, so COMSTP stays queued and is sent on a later tick,
                ' once the worker is free.
                BackgroundWorker1.RunWorkerAsync("{PLSTRT;0}")
            Else
                BackgroundWorker1.RunWorkerAsync(PubKommando)
                PubKommando = ""
            End If

            ' Så bliver der straks sent en GSTAT1
            ' Det skaber problemer, da denne skal være markeret sendt med ForrigeStatusKald = Stopur.ElapsedMilliseconds
            ' Derfor sættes ForrigeStatusKald = 0, så vi ikke skal vente, inden der senest laves en GSTAT1 -pga brugerkommando lige før statuskald
            ForrigeStatusKald = 0
            ' Zeroing the last poll time makes a GSTAT1 due as soon as the user command has
            ' finished. The user command path always returns before any status poll.
            Exit Sub
        End If

        If FormErVedAtLukke Or PubStarterDvale Then
            Exit Sub
        End If

        ' Automatik / Dvaletilstand vente procedurer

        ' Ikke lave GSTAT1 før det er tid for det.
        Tid = PubStopUr.ElapsedMilliseconds
        ' Polls are spaced by the configured interval. For example, SekunderMellemStatus = 5 gives
        ' 5000 ms between GSTAT1 calls.
        If (Tid - ForrigeStatusKald) < GenerelleData.PubData.HW.SekunderMellemStatus * 1000 Then Exit Sub
        ' The time is stamped before the online and substatus checks, so a poll that is skipped
        ' below still waits a full interval before the next try.
        ForrigeStatusKald = Tid

        Kommando = "GSTAT1"

        '  Hvis der er forbindelse til DP2000, men stadig er lukket af Dvale.
        ' Så skal der laves endnu en forbindelsesetablering, evt overføre cleardistrun.

        If PubOnline = False Then
            ' After a close caused by Dvale, the first poll becomes COMVER to set up the link
            ' again. The substatus is forced to AlleTransTilladt so the checks below let it
            ' through.
            If PubLukketAfDvale = True Then
                PubLukketAfDvale = False
                Kommando = "COMVER"
                PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
            Else
                ' The Dvale flag is cleared on every path that gets past the interval check.
                PubLukketAfDvale = False
                Exit Sub
            End If
        End If

        PubLukketAfDvale = False


        ' Automatic polling happens only when every transfer is allowed. Any other substatus waits
        ' for a user command.
        If PubOnlineSubStatus <> bmOnlineSubstatus.AlleTransTilladt Then
            Exit Sub
        End If

        If BlokerStatus Then
            Exit Sub
        End If

        ' Vi være her hvis onlinesubstatus = AlleTransTilladt
        ' **********************************************
        AfbrydToolStripMenuItem.Visible = True

        PubAntalTrans += 1


        ' Så bliver der straks sent en GSTAT1
        ' Det skaber problemer, hvis det var en GSTAT1, da denne skal være markeret med ....ElapsedMilliseconds i stedet
        ' Det gøres så den første GTSTAT1 først kommer efter SekunderMellemStatus
        If Kommando <> "GSTAT1" Then TimerOnline.Start()

        ProgressGlTid = PubStopUr.ElapsedMilliseconds
        BackgroundWorker1.RunWorkerAsync("{" & Kommando & "}")

    End Sub

    Public Function IndlaegKommando(ByVal Kommando As String, ByVal Forcering As Boolean, Optional Parm As String = "") As Integer
        Debug.Print(String.Format("Line {1} frmControl IndlaegKommando = {0} ", Kommando, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))

        ' Forcering used for CFDEFA

        Dim Allowed As Boolean

        ' Forcering skips the online check and the per-state command list. It does not skip the
        ' one-pending-command check below.
        If Not Forcering Then

            If Not PubOnline Then
                SkrivFejl(202, "N", My.Resources.medd0202a + vbCrLf + My.Resources.medd0202b)
                Return 9
            End If

            '  Test for hvilken (reelt hvilken ikke tilladt) kommando brugeren taster, hvis noget er i gang.
            '  RTB stadig online, da dette styres via GSTAT1 (med relativt lang tid vi statuskald)

            Allowed = False

            Select Case PubOnlineSubStatus

                Case bmOnlineSubstatus.AlleTransTilladt
                    Allowed = True

                Case bmOnlineSubstatus.KonfigUnderUpload
                    If Kommando = "CFWRIT" Then Allowed = True
                    If Kommando = "SETSR2" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.HW_Firmware_Serial_EjOK
                    If Kommando = "CFREAD" Then Allowed = True
                    If Kommando = "SETSR2" Then Allowed = True

                Case bmOnlineSubstatus.HW_Firmware_Serial_Mangler
                    If Kommando = "SETSR2" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.UploadDato_EjOK
                    If Kommando = "CFREAD" Then Allowed = True
                    If Kommando = "CERASE" Then Allowed = True
                    If Kommando = "CFWRIT" Then Allowed = True
                    If Kommando = "SETSR2" Then Allowed = True
                    If Kommando = "GDPLOG" Then Allowed = True
                    If Kommando = "PRESET" Then Allowed = True
                    If Kommando = "TRESET" Then Allowed = True
                    If Kommando = "REBOOT" Then Allowed = True
                    If Kommando = "FMCMPR" Then Allowed = True
                    If Kommando = "FMWRIT" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.KonfigRettet
                    If Kommando = "CFREAD" Then Allowed = True
                    If Kommando = "CERASE" Then Allowed = True
                    If Kommando = "CFWRIT" Then Allowed = True
                    If Kommando = "SETSR2" Then Allowed = True
                    If Kommando = "GDPLOG" Then Allowed = True
                    If Kommando = "PRESET" Then Allowed = True
                    If Kommando = "TRESET" Then Allowed = True
                    If Kommando = "REBOOT" Then Allowed = True
                    If Kommando = "FMCMPR" Then Allowed = True
                    If Kommando = "FMWRIT" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.KlokkeKoncert
                    If Kommando = "PLSTRT" Then Allowed = True
                    If Kommando = "PLNOTE" Then Allowed = True
                    If Kommando = "PLNOTN" Then Allowed = True
                    If Kommando = "PRESET" Then Allowed = True
                    If Kommando = "TRESET" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                ' While a reboot is running, no command is allowed.
                Case bmOnlineSubstatus.RebootStartet

                Case bmOnlineSubstatus.FirmwareUnderUpload
                    If Kommando = "FMWRIT" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.KonfigMangler
                    If Kommando = "CFWRIT" Then Allowed = True
                    If Kommando = "SETSR2" Then Allowed = True
                    If Kommando = "REBOOT" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

                Case bmOnlineSubstatus.DP2000FirmwareForGammel
                    If Kommando = "FMCMPR" Then Allowed = True
                    If Kommando = "FMWRIT" Then Allowed = True
                    If Kommando = "CFREAD" Then Allowed = True
                    If Kommando = "GDPLOG" Then Allowed = True
                    If Kommando = "COMSTP" Then Allowed = True

            End Select


            If Not Allowed Then
                Select Case PubOnlineSubStatus
                    Case bmOnlineSubstatus.KlokkeKoncert
                        SkrivFejl(210, "N", My.Resources.medd0210)
                    Case bmOnlineSubstatus.DP2000FirmwareForGammel
                        SkrivFejl(212, "N", My.Resources.medd0212)
                    Case Else
                        SkrivFejl(204, "N", My.Resources.medd0204)
                End Select
                Return 9
            End If

        End If

        If PubKommando <> "" Then  ' Der er allerede en kommando på vej

            If PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                ' During a concert a second command is dropped without a message and returns 1.
                ' Elsewhere it is refused with a message and returns 9.
                Return 1
            Else
                SkrivFejl(203, "N", My.Resources.medd0203)
                Return 9
            End If
        End If

        ' RTB - Bliver stadig originalstatus, da denne oplyser transmission mode til bruger.
        ' OnlineSubStatusFoerTrans gælder kun for onlinestatus efter en trans
        ' Gem substatus før kommandoudførelse, CFEDIT benytter OnlineSubStatusFoerTrans

        If Kommando = "CFWRIT" Or Kommando = "FMWRIT" Then
        Else
            ' CFWRIT and FMWRIT leave the saved status alone. It keeps the value stored before the
            ' command queued ahead of them.
            OnlineSubStatusFoerTrans = PubOnlineSubStatus
        End If

        ' Sæt ny status med det samme. Ellers virker CFREAD og CFWRITE ikke korrekt.
        Select Case Kommando
            ' The new substatus applies as soon as the command is queued. Later calls are checked
            ' against it: after CERASE only CFWRIT, SETSR2 and COMSTP are accepted, and after
            ' FMCMPR only FMWRIT and COMSTP.
            Case "CERASE"
                PubOnlineSubStatus = bmOnlineSubstatus.KonfigUnderUpload
            Case "REBOOT"
                PubOnlineSubStatus = bmOnlineSubstatus.RebootStartet
            Case "FMCMPR"
                PubOnlineSubStatus = bmOnlineSubstatus.FirmwareUnderUpload
            Case Else
        End Select

        If Parm = "" Then
            PubKommando = "{" & Kommando & "}"
        Else
            ' For example, ("PLSTRT", False, "1") queues "{PLSTRT;1}", the form the tick handler
            ' tests for.
            PubKommando = "{" & Kommando & ";" & Parm & "}"
        End If

        '  Give BackgroundWorker mulighed for at sende kommando
        '  Vent hvis KommandoUdført stadig er sat (til false)

        Debug.Print(String.Format("Line {1} frmControl Sender kommando = {0} til BackWorker ", Kommando, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        ' 0 means queued, 1 means dropped during a concert, and 9 means refused.
        Return 0

    End Function

    Public Sub Upload()
        Debug.Print(String.Format("Line {0} frmControl Upload  ", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))


        ' Uploading is refused while the Windows clock is marked as changed.
        If PubWindowsTimeChanged Then
            SkrivFejl(1031, "W", My.Resources.medd1031a + vbCrLf + My.Resources.medd1031b)
            Exit Sub
        End If

        If Not ProevStartForbindelse() Then
            StartCOMVER("MANUEL")
        End If

        ' Hvis ingen forbindelse til DP2000 => Exit Sub
        If Not DanDataTilDP2000() Then Exit Sub


        ' Kommandoen hentes ikke som normalt [kommando;parm1;parm2..]
        ' men som færdig streng

        Try
            CFWRITkommando = My.Computer.FileSystem.ReadAllText(PubAktuelDP2000Filnavn, PubFileEncoding)
            ' Line breaks are removed so the configuration goes out as one unbroken string.
            CFWRITkommando = Replace(Replace(CFWRITkommando, vbCr, ""), vbLf, "")
            ' The second file is wrapped as ";[DAT;...]" after the first.
            CFWRITkommando += ";[DAT;" & My.Computer.FileSystem.ReadAllText(PubAktuelMelnovikFilnavn, PubFileEncoding) & "]"

        Catch ex As Exception
            SkrivFejl(50, "E", My.Resources.medd0050 & " " & vbCrLf & PubSystemfejlMedd, Err.Number.ToString, Err.Description)
            Exit Sub
        End Try

        ' Er uploadstørrelse acceptabel

        If Len(CFWRITkommando) + 9 > GenerelleData.PubData.HW.MaxBytesKonfig Then
            SkrivFejl(54, "E", My.Resources.medd0054a & vbCrLf + vbCrLf & My.Resources.medd0054b, (Len(CFWRITkommando) + 9).ToString, GenerelleData.PubData.HW.MaxBytesKonfig.ToString, GenerelleData.PubData.AntalMdr.TilDP2000)
        Else

            SkrivLog(510, "I", My.Resources.medd0510, (Len(CFWRITkommando) + 9).ToString)
            ' Only CERASE is queued here. The assembled string is kept in CFWRITkommando for
            ' later.
            If IndlaegKommando("CERASE", False) = 0 Then FrmProgressBar.Show()

        End If

    End Sub

    Private Sub SendTilDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendTilDP2000ToolStripMenuItem.Click

        Debug.Print(String.Format("Line {0} SendTilDP2000ToolStripMenu ", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))

        If PubWindowsTimeChanged Then
            SkrivFejl(1031, "W", My.Resources.medd1031a + vbCrLf + My.Resources.medd1031b)
            Exit Sub
        End If

        If Not ProevStartForbindelse() Then
            StartCOMVER("MANUEL")
        End If

        ' Hvis ingen forbindelse til DP2000 => Exit Sub
        If Not DanDataTilDP2000() Then Exit Sub


        ' Kommandoen hentes ikke som normalt [kommando;parm1;parm2..]
        ' men som færdig streng

        Try
            CFWRITkommando = My.Computer.FileSystem.ReadAllText(PubAktuelDP2000Filnavn, PubFileEncoding)
            CFWRITkommando = Replace(Replace(CFWRITkommando, vbCr, ""), vbLf, "")
            CFWRITkommando += ";[DAT;" & My.Computer.FileSystem.ReadAllText(PubAktuelMelnovikFilnavn, PubFileEncoding) & "]"

        Catch ex As Exception
            SkrivFejl(50, "E", My.Resources.medd0050 & " " & vbCrLf & PubSystemfejlMedd, Err.Number.ToString, Err.Description)
            Exit Sub
        End Try

        ' Er uploadstørrelse acceptabel

        If Len(CFWRITkommando) + 9 > GenerelleData.PubData.HW.MaxBytesKonfig Then
            SkrivFejl(54, "E", My.Resources.medd0054a & vbCrLf + vbCrLf & My.Resources.medd0054b, (Len(CFWRITkommando) + 9).ToString, GenerelleData.PubData.HW.MaxBytesKonfig.ToString, GenerelleData.PubData.AntalMdr.TilDP2000)
        Else

            GenerelleFunktionerFiler.SkrivLog(510, "I", My.Resources.medd0510, (Len(CFWRITkommando) + 9).ToString)
            If IndlaegKommando("CERASE", False) = 0 Then FrmProgressBar.Show()

        End If

    End Sub


    Private Sub TimerOnline_Tick(sender As Object, e As EventArgs) Handles TimerOnline.Tick

        Static Smiley As Integer = 0

        ' Smiley ligger med 10 V 0 og 10 T 0. DP2000 runder op
        ' 5 V 0 og 5 T 0. DP2000 runder ned
        ' 7,5 V 0 og 2,5 T 0. DP2000 runder op
        ' Kun VTO lave + MK DP2000

        Smiley = Smiley + 1
        ' The counter steps 1..10 and then 0, giving eleven levels in a cycle.
        If Smiley > 10 Then Smiley = 0

        SaetOnlineStyrke(Smiley)

    End Sub

    Private Sub frmControl_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' Marking the request handled stops the default help handling.
        hlpevent.Handled = True

    End Sub

    Private Sub VisPortLukket()

        Debug.Print(String.Format("Line {0} frmControl Visportlukket ", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        PubOnline = False
        ' The strength is reset to 0 before the colour changes and then set to 10, so the closed
        ' state is drawn in red at level 10.
        SaetOnlineStyrke(0)
        OnlineFarve = Color.Red
        SaetOnlineStyrke(10)
        SletStatus(False)
        SaetStatusPaaSkaerm()
        StartToolStripMenuItem.Enabled = True   ' benyttes til at tænde Online menu
        StopToolStripMenuItem.Enabled = False   ' benyttes til at slukke Online menu

        SaetKoncertStartStop(False)

    End Sub

    Private Sub FrmControl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim Midlertidig As String
        Dim TempOnline As Boolean

        ' This flag stops status polling in the tick handler while the form closes.
        FormErVedAtLukke = True

        Try
            frmKoncertMIDI.Timer1.Enabled = False
        Catch ex As Exception
        End Try

        Try
            If PubComport.IsOpen Then

                ' VisPortLukket sets PubOnline False. The real value is restored so frmLukker sees
                ' the actual link state, and it is cleared only after that dialog.
                TempOnline = PubOnline
                VisPortLukket()
                PubOnline = TempOnline

                frmLukker.ShowDialog()

                PubOnline = False

            End If
        Catch ex As Exception
        End Try

        ' Only a user close asks about changes not yet uploaded. Other close reasons, and a forced
        ' close, go straight on.
        Select Case e.CloseReason

            Case CloseReason.UserClosing
                If PubForcerLukning Then
                    ' Ikke vis dialogbox ved forcering
                Else

                    Try
                        ' The user is warned if the last upload is older than the dealer's last
                        ' edit, or not newer than the user's last edit (<= rather than <).
                        If _
                            PubAktuelleDatoer.SidsteUpload < PubData.Datoer.SidsteRettelseForhandlerDp2000 Or _
                            PubAktuelleDatoer.SidsteUpload <= PubData.Datoer.SidsteRettelseBrugerDp2000 Then
                            ' The default button is No, and No keeps the form open.
                            If SkrivSpg(700, "N", My.Resources.medd0700a + vbCrLf + vbCrLf & My.Resources.medd0700b, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                                e.Cancel = True
                                ' Closing was cancelled, so polling is re-enabled.
                                FormErVedAtLukke = False
                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception
                        ' Brugerfejl E0235 bliver returneret ved cancel på CFLOAD
                    End Try

                End If


        End Select

        Midlertidig = ""
        Try
            ' Error counts are logged only when CommVersion is nonzero and at least one count is
            ' nonzero. Otherwise the log carries an empty string.
            If PubData.HW.CommVersion <> 0 Then
                ' samt uploadfejl er angivet
                If PubAntalCRCFejlSend <> 0 Or PubAntalCRCFejlModtag <> 0 Or PubAntalHeleTransFejlSend <> 0 Then _
                    Midlertidig = _
                    My.Resources.medd9999b & PubAntalCRCFejlSend.ToString & My.Resources.medd9999c & PubAntalCRCFejlModtag.ToString & My.Resources.medd9999c & PubAntalHeleTransFejlSend.ToString
            End If
        Catch ex As Exception
        End Try


        SkrivLog(9999, "I", My.Resources.medd9999a, PubAntalTrans.ToString, Midlertidig)

        ' ********************************************************************
        ' Opsample erklæring fra SystemEvents klassen

        ' Vi er sikret at disse bliver opsamlet, da formen først lukker efter alle testere er lukket

        Try
            ' SystemEvents events are static and keep their handlers' targets alive, so the
            ' handlers are detached when the form closes.
            RemoveHandler SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
            RemoveHandler SystemEvents.TimeChanged, AddressOf SystemEvents_TimeChanged
        Catch ex As Exception
        End Try

    End Sub

End Class
