' Sends one framed command to the connected unit over the serial port (mode 1) or a TCP stream
' (other modes) on a BackgroundWorker, and turns its reply into state and messages on the form.
' DoWork encodes the frame, adds a CRC tail when HW.CommVersion is not 0, writes it through
' SendData, reads the answer through ModtagSvar into the shared TcpBuffer and resends on CRC
' trouble. RunWorkerCompleted strips the braces of the returned "{...}" text, splits it on ";",
' and branches first on the return code in field 1 and then on the command name echoed in field 0.
' Connecting is a chain in which each reply queues the next command through IndlaegKommando:
' COMVER, then GETMOD, then VERSOK, which sets PubOnline. The handlers share the Pub* globals and
' the flags Fejl0010Pending, GETMODmedDato and DP2000SenesteVersionAdvarsel across calls, so the
' order of replies matters.
Option Explicit On

Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.Application
Imports Melnovik.My.Resources

Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

#Region "Backgroundworker - Håndterer respons fra DP2000"

    ''' <summary>
    ''' Raised when DoWork ends, on the thread that started the worker, so it may use controls
    ''' directly. It first resets the abort item, timer and progress labels, then takes one of three
    ''' paths: cancelled, failed (e.Error) or a reply to parse. Almost every closing path calls
    ''' VisPortLukket and then CloseConnection, each with its own label string.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object,
    ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
    Handles BackgroundWorker1.RunWorkerCompleted

        ' Hidden on every outcome, before any branch is chosen.
        AfbrydToolStripMenuItem.Visible = False

        ' The online timer is stopped for every outcome, and no branch in this handler starts it
        ' again.
        TimerOnline.Stop() 'Timer
        ' Called with 0 and then with 10 on every completion; the VERSOK branch repeats the same
        ' pair after setting OnlineFarve.
        SaetOnlineStyrke(0)
        SaetOnlineStyrke(10)
        ' The progress labels are blanked before any message box can appear.
        lblProgressPct.Text = ""
        lblProgressRest.Text = ""

        ' k is the token cursor for GSTAT1 and DPTST1, and k + 1 is passed as a parameter to
        ' messages 325 and 326.
        Dim k As Integer
        ' pFilnavn collects the DPTST1 lines; pFilstien holds the path of the GDPLOG file.
        Dim pFilnavn, pFilstien As String

        ' True when DoWork set e.Cancel, which it does when ModtagSvar returns -1 or when an
        ' exception is raised while CancellationPending is set.
        If e.Cancelled Then
            VisPortLukket()
            CloseConnection("Completed 1")

            ' Warning 102 is left out while FormErVedAtLukke or PubStarterDvale is set.
            If Not FormErVedAtLukke And Not PubStarterDvale Then _
                SkrivFejl(102, "W", medd0102, "", "", "")
            'Throws is thrown from the BackgroundWorkerProcess routine.
        ElseIf e.Error IsNot Nothing Then
            ' e.Error is the exception DoWork let out, such as the IOException after every attempt
            ' failed, or a TimeoutException on a link without CRC; its Message becomes a parameter
            ' of 103.
            VisPortLukket()
            CloseConnection("Completed 2")
            SkrivFejl(103, "E", $"{medd0103a}{vbNewLine}{medd0103b}{vbNewLine}" &
                      $"{medd0103c}", e.Error.Message, "", "")
        Else
            ' Finally, handle the case where the operation 
            ' succeeded.
            Dim DP2000Reply As String = CStr(e.Result)

            ' Debug.Print is compiled only when DEBUG is defined, so this stack-trace lookup costs
            ' nothing in a release build.
            Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                        $"frmControl RunWorkerCompleted - Svar fra DP2001 = {DP2000Reply}")

            ' Drops the first and last character, the braces, and splits on ";". For example
            ' "{COMVER;0000;0002}" becomes {"COMVER", "0000", "0002"}: field 0 is the echoed
            ' command, field 1 the four-digit return code, the rest is data for that command.
            Dim splitStrings() As String = Split(DP2000Reply.Substring(1, DP2000Reply.Length - 2), ";")

            ' A reply with no return code field, such as "{}" or "{X}", only closes the
            ' connection; no message is shown.
            If splitStrings.GetLength(0) < 2 Then
                VisPortLukket()
                CloseConnection("Completed 3")
                Return
            End If

            'Fejlcodes
            If splitStrings(1) > "0000" And splitStrings(1) < "0100" Then
                ' Reached for codes strictly between "0000" and "0100" by string comparison:
                ' "0005" and "0099" land here, while "0000", "0100" and any text sorting after
                ' "0100" go to the Else branch. The connection is closed before the message for
                ' the code is chosen.
                VisPortLukket()
                CloseConnection("Completed 4")

                ' Most codes pass field 0, the failing command, as the message parameter.
                Select Case splitStrings(1)
                    Case "0001"
                        SkrivFejl(5001, "E", medd5001, splitStrings(0), "", "")

                    Case "0002"
                        SkrivFejl(5002, "E", medd5002, splitStrings(0), "", "")

                    Case "0003"
                        SkrivFejl(5003, "E", $"{medd5003a}{vbNewLine}{medd5003b}", splitStrings(0), "", "")
                    Case "0004"
                        ' Like the cancel path, 5004 is not shown while the form is closing or
                        ' sleep is starting.
                        If Not FormErVedAtLukke And Not PubStarterDvale Then _
                            SkrivFejl(5004, "E", medd5004, splitStrings(0), "", "")
                    Case "0005"
                        SkrivFejl(5005, "E", medd5005, splitStrings(0), "", "")
                    Case "0006"
                        SkrivFejl(5006, "E", medd5006, splitStrings(0), "", "")
                    Case "0007"
                        SkrivFejl(5007, "E", medd5007, splitStrings(0), "", "")

                    Case "0008"
                        ' 0008 passes field 2 instead of the command, so such a reply needs at
                        ' least three fields.
                        SkrivFejl(5008, "E", $"{medd5008a}{vbNewLine}{medd5008b}", splitStrings(2), "", "")
                    Case "0009"
                        SkrivFejl(5009, "E", $"{medd5009a}{vbNewLine}{medd5009b}{vbNewLine}{vbNewLine}{medd5009c}{vbNewLine}{medd5009d}", splitStrings(0), "", "")

                    Case "0010"
                        Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                    $"RunWorkerCompleted CFWRIT Returncode 0010??? = {splitStrings(1)}")
                        ' 0010 and 0016 get one automatic retry: the first time, Fejl0010Pending
                        ' is set and COMVER is queued to restart the handshake; if the code
                        ' arrives again while the flag is still set, the error is shown. The flag
                        ' is cleared by the next reply outside this range, normally the COMVER
                        ' answer, so a later 0010 is retried again.
                        If Fejl0010Pending Then
                            SkrivFejl(5010, "E", $"{medd5010a}{vbNewLine}{vbNewLine}{medd5010b}{vbNewLine}{medd5010c}",
                                      splitStrings(0), splitStrings(2), "")
                        Else
                            Fejl0010Pending = True
                            IndlaegKommando("COMVER", True, "")
                        End If
                    Case "0011"
                        SkrivFejl(5011, "E", $"{medd5011a}{vbNewLine}{medd5011b}{vbNewLine}{medd5011c}",
                                  splitStrings(0), splitStrings(2), "")
                    Case "0012"
                        SkrivFejl(5012, "E", $"{medd5012a}{vbNewLine}{medd5012b}{vbNewLine}{medd5012c}",
                                  splitStrings(0), splitStrings(2), "")
                    Case "0013"
                        SkrivFejl(5013, "E", $"{medd5013a}{vbNewLine}{medd5013b}{vbNewLine}{medd5013c}",
                                  splitStrings(0), splitStrings(2), "")
                    Case "0014"
                        SkrivFejl(5014, "E", medd5014, splitStrings(0), "", "")

                    Case "0015"
                        ' 0015 gives an information message only when the failing command was
                        ' REBOOT; for any other command it ends with the connection closed and no
                        ' message.
                        If splitStrings(0) = "REBOOT" Then
                            SkrivFejl(5031, "I", medd5031, "", "", "")
                        End If

                    Case "0016"
                        If Fejl0010Pending Then
                            SkrivFejl(5016, "E", $"{medd5016a}{vbNewLine}{medd5016b}{vbNewLine}{medd5016c}{vbNewLine}" &
                                      $"{medd5016d}{vbNewLine}{medd5016e}",
                                      splitStrings(0), splitStrings(2), "")
                        Else
                            Fejl0010Pending = True
                            IndlaegKommando("COMVER", True, "")
                        End If

                    ' 0018 and 0019 end here with no message; the connection was already closed
                    ' above.
                    Case "0018" 'frmISP
                    Case "0019"
                    Case "0020"
                        SkrivFejl(5020, "E", $"{medd5020a}{vbNewLine}{vbNewLine}{medd5020b}{vbNewLine}{medd5020c}{vbNewLine}" &
                                  $"{vbNewLine}{medd5020d}{vbNewLine}{medd5020e}",
                                  splitStrings(0), "", "")
                        '000E: DP2001 Comm supports baud rate Is too slow, increase baud rate in Setup
                    Case "0021"
                        If PubCommunicationmode = 2 Then
                            VisPortLukket()
                        End If
                        ' Asked through SkrivSpg with an OK button only, so the dialog result is
                        ' not used.
                        SkrivSpg(5021, "E", $"{medd5015a}{vbNewLine}{vbNewLine}{medd5015b}{vbNewLine}{medd5021a}{vbNewLine}{vbNewLine}{medd5015d}{vbNewLine}{medd5021b}",
                                 MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, splitStrings(0), "", "", 0)
                        '000F: HW.CommMode changed only if reboot of DP2001 is requested by user.otherwise DP2001 does not know the current CommModewhen the program is initialized.
                    Case Else
                        ' Codes in the range that have no case of their own report both the
                        ' command and the code.
                        SkrivFejl(5000, "E", $"{medd5000a}{vbNewLine}{medd5000b}", splitStrings(0), splitStrings(1), "")
                End Select
            Else 'if ExRes>"0000" and ExRes<"0100" then
                ' Any reply outside 0001–0099 clears the retry flag, including the successful
                ' COMVER that the retry itself queued.
                Fejl0010Pending = False

                ' Codes 0100–0109 are handled before the command name is looked at; each of them
                ' first puts PubOnlineSubStatus back to the value held in
                ' OnlineSubStatusFoerTrans.
                Select Case splitStrings(1)
                    Case "0100"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        ' The default button is No (Button2), so PRESET is queued only when the
                        ' user picks Yes; log 501 is written before it is queued.
                        If SkrivSpg(119, "N", medd0119, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) _
                            = DialogResult.Yes Then
                            Skrivlog(501, "I", medd0501, "", "", "", "")
                            IndlaegKommando("PRESET", False, "")
                        End If
                    Case "0101"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        Skrivlog(201, "I", $"{medd0201a} {splitStrings(0)} {medd0201b}", "", "", "", "")
                        SkrivFejl(201, "N", medd0201c, "", "", "")
                    Case "0102"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        SkrivFejl(205, "W", $"{medd0205a}{vbNewLine}{medd0205b}", "", "", "")
                    Case "0103"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        Skrivlog(206, "W", $"{medd0206a} {splitStrings(0)} {medd0206b}", "", "", "", "")
                        SkrivFejl(206, "N", medd0206c, "", "", "")
                    Case "0104"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        SkrivFejl(207, "W", medd0207, "", "", "")
                    Case "0105"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        SkrivFejl(208, "W", medd0208, "", "", "")
                    Case "0106"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        SkrivFejl(209, "W", medd0209, "", "", "")
                    Case "0107"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        ' 0107 also switches the concert controls off before its warning.
                        SaetKoncertStartStop(False)
                        SkrivFejl(211, "W", medd0211, "", "", "")
                    Case "0108"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        ' Of 0100–0109 only 0108 closes the connection; 0109 shows a message of
                        ' the same form but leaves the link open.
                        VisPortLukket()

                        CloseConnection("Completed 4")

                        SkrivFejl(5017, "E", $"{medd5017a}{vbNewLine}{vbNewLine}{medd5017b}{vbNewLine}{vbNewLine}{medd5017c}",
                                  3, splitStrings(0), "")

                    Case "0109"
                        PubOnlineSubStatus = OnlineSubStatusFoerTrans '  bmOnlineSubstatus.FirmwareSenderIkke
                        SkrivFejl(5018, "E", $"{medd5018a}{vbNewLine}{vbNewLine}{medd5018b}{vbNewLine}{vbNewLine}{medd5018c}",
                                  3, splitStrings(0), "")
                    ' Return code "0000", and any code above "0109" that has no case here, is
                    ' dispatched on the command name in field 0; each command case then tests
                    ' field 1 itself.
                    Case Else
                        'laegspaa 3 Gaa online
                        SaetOnlineStyrke(10)
                        Select Case splitStrings(0)
                            ' A COMSTP reply closes the connection whatever its return code; the
                            ' SETSR2 case queues COMSTP after a successful change.
                            Case "COMSTP"
                                'Frameke
                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()}  BackgroundWorker1_RunWorkerCompleted svar fra DP2000 på COMSTP ")
                                VisPortLukket()
                                CloseConnection("COMSTP")
                                'Frameslut
                            Case "COMVER"
                                ' COMVER is the first handshake step. Field 2 must fit the
                                ' configured HW.CommVersion: 0 expects "0001", 1 expects "0002".
                                ' For example CommVersion 1 with field 2 "0002" goes on to GETMOD,
                                ' while "0001" shows 300 and closes.
                                If splitStrings(1) = "0000" Then
                                    If (PubData.HW.CommVersion = 0 And
                                        splitStrings(2) = "0001") Or
                                        (PubData.HW.CommVersion = 1 And
                                         splitStrings(2) = "0002") _
                                        Then
                                        ' GETMODmedDato marks this as the first GETMOD attempt, so
                                        ' that a failed GETMOD reply can be retried once (see the
                                        ' GETMOD Else branch).
                                        GETMODmedDato = True
                                        IndlaegKommando("GETMOD", True, "")

                                    Else
                                        ' The expected value is rebuilt for message 300; any
                                        ' CommVersion other than 0 is shown as "0002".
                                        Dim computedComVersion As String
                                        Select Case PubData.HW.CommVersion
                                            Case 0 : computedComVersion = "0001"
                                            Case Else : computedComVersion = "0002"
                                        End Select
                                        SkrivFejl(300, "E", $"{medd0300a}{vbNewLine}{medd0300b}", computedComVersion, splitStrings(2), "")
                                        VisPortLukket()
                                        CloseConnection("Completed 5")
                                        Exit Sub
                                    End If
                                Else
                                    ' Any COMVER return code other than 0000 ends the handshake at
                                    ' once.
                                    SkrivFejl(301, "E", medd0301 & medd0301a, "", "", "")
                                    VisPortLukket()
                                    CloseConnection("Completed 5")
                                    Exit Sub
                                End If
                            Case "GETMOD"
                                ' On 0000 the checks run in a fixed order and the first that fails
                                ' sets PubOnlineSubStatus, which starts at AlleTransTilladt:
                                ' missing identity, wrong HWid, the version check against
                                ' "10.25.06", the serial number, then the upload date. None of
                                ' them stops the handshake: VERSOK is queued at the end of every
                                ' path of this branch. Fields 2 to 5 are read, so the reply must
                                ' hold at least six fields.
                                If splitStrings(1) = "0000" Then
                                    PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                    ' Or does not short-circuit, so both fields are read; an
                                    ' all-zero id in field 2 or an all-zero serial in field 4
                                    ' counts as missing identity, and every later check is
                                    ' skipped.
                                    If splitStrings(2) = "000000" Or splitStrings(4) = "0000000000000000" Then
                                        SkrivFejl(343, "W", $"{medd0343a}{vbNewLine}{medd0343b}", "", "", "")
                                        PubOnlineSubStatus = bmOnlineSubstatus.HW_Firmware_Serial_Mangler
                                    Else
                                        ' Field 2 is compared with the configured HW.HWid; on a
                                        ' mismatch the version, serial and date checks are
                                        ' skipped.
                                        If splitStrings(2) <> PubData.HW.HWid Then 'Hvis der er brugt en DP2000 med forkert HWid
                                            SkrivFejl(302, "W", $"{medd0302a}{vbNewLine}{medd0302b}{vbNewLine}{medd0302c}", PubData.HW.HWid, splitStrings(2), "")
                                            PubOnlineSubStatus = bmOnlineSubstatus.HW_Firmware_Serial_EjOK
                                        Else
                                            ' Field 3, the firmware version, is passed with
                                            ' "10.25.06" to ErDP2000VersionOK; a False result
                                            ' gives warning 331 and skips the serial and date
                                            ' checks.
                                            If Not GenerelleFunktionerFiler.ErDP2000VersionOK(splitStrings(3), "10.25.06") Then 'Hvis DP2000 firmware er forældet (og blokerer 1/2-styring).
                                                SkrivFejl(331, "W", $"{medd0331a}{vbNewLine}{medd0331b}{vbNewLine}{medd0331c}", "10.25.06", splitStrings(3), "")
                                                PubOnlineSubStatus = bmOnlineSubstatus.DP2000FirmwareForGammel
                                            Else
                                                ' Once DP2000SenesteVersionAdvarsel is set this
                                                ' notice is not raised again by this code. It also
                                                ' needs a non-empty PubSenesteDP2000Version and
                                                ' HW.Simulation 0, and it leaves PubOnlineSubStatus
                                                ' as it is.
                                                If Not DP2000SenesteVersionAdvarsel And PubSenesteDP2000Version <> "" And PubData.HW.Simulation = 0 Then
                                                    If Not GenerelleFunktionerFiler.ErDP2000VersionOK(splitStrings(3), PubSenesteDP2000Version) Then 'Hvis DP2000 firmware er ikke den nyeste
                                                        DP2000SenesteVersionAdvarsel = True
                                                        SkrivFejl(352, "N", $"{medd0352a}{vbNewLine}{medd0352b}{vbNewLine}{medd0352c}", PubSenesteDP2000Version, splitStrings(3), "")
                                                    End If
                                                End If

                                                ' Field 4 must equal HW.SerialNumber; a mismatch
                                                ' skips the upload date checks.
                                                If splitStrings(4) <> PubData.HW.SerialNumber Then
                                                    SkrivFejl(303, "W", $"{medd0303a}{vbNewLine}{medd0303b}{vbNewLine}{medd0303c}",
                                                              PubData.HW.SerialNumber, splitStrings(4), "")
                                                    PubOnlineSubStatus = bmOnlineSubstatus.HW_Firmware_Serial_EjOK
                                                Else
                                                    'Tjek upload dato ! Er den for gammel? (forskellig fra på pc?)
                                                    If splitStrings(5) <> DateTime2Str(PubAktuelleDatoer.SidsteUpload) Then
                                                        ' Field 5 differs from the PC's last upload as
                                                        ' formatted by DateTime2Str. A value starting with
                                                        ' "2" is parsed by Str2Date for message 304, and if
                                                        ' that parse throws, the Catch shows 306 instead;
                                                        ' any other value gives 305 without parsing. All
                                                        ' three set UploadDato_EjOK.
                                                        Try
                                                            If Strings.Left(splitStrings(5), 1) = "2" Then
                                                                'Dette forhindrer en fejllog-optegnelse i datoer som mangler at blive bragt i samme format. SOM I FILNAVNET.
                                                                SkrivFejl(304, "W", $"{medd0304a}{vbNewLine}{medd0304b}{vbNewLine}{medd0304c}",
                                                                      PubAktuelleDatoer.SidsteUpload,
                                                                      Str2Date(splitStrings(5)), "")
                                                                PubOnlineSubStatus = bmOnlineSubstatus.UploadDato_EjOK
                                                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()}  " &
                                                                            $"BWorker1_RunWorkerCompleted HER MÅ GSTAT IKKE SENDES !!!! ")
                                                            Else
                                                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                                                            $"PubOnline status = {PubOnline} ")
                                                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()}  " &
                                                                            $"BWorker1_RunWorkerCompleted HER MÅ GSTAT IKKE SENDES !!!! Hvad fanden foregår der her??? ")

                                                                SkrivFejl(305, "W", $"{medd0305a}{vbNewLine}{medd0305b}{vbNewLine}{medd0305c}",
                                                                      PubAktuelleDatoer.SidsteUpload, "", "")
                                                                PubOnlineSubStatus = bmOnlineSubstatus.UploadDato_EjOK
                                                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                                                            $"GoTo GETMOD_TestFaerdig ")
                                                            End If
                                                        Catch ex As Exception
                                                            SkrivFejl(306, "W", $"{medd0306a}{vbNewLine}{medd0306b}{vbNewLine}{medd0306c}",
                                                                      PubAktuelleDatoer.SidsteUpload, splitStrings(5), "")
                                                            PubOnlineSubStatus = bmOnlineSubstatus.UploadDato_EjOK
                                                        End Try

                                                    Else
                                                        ' The upload dates match, yet a user or dealer
                                                        ' change recorded after that upload still flags the
                                                        ' data as out of date. The comparison is ordinal on
                                                        ' DateTime2Str text, so it holds only where that
                                                        ' text sorts in date order.
                                                        If splitStrings(5) < DateTime2Str(PubAktuelleDatoer.SidsteRettelseBrugerDp2000) Or
                                                            splitStrings(5) < DateTime2Str(PubAktuelleDatoer.SidsteRettelseForhandlerDp2000) Then
                                                            SkrivFejl(342, "W", $"{medd0342a}{vbNewLine}{medd0342b}", "", "", "")
                                                            PubOnlineSubStatus = bmOnlineSubstatus.UploadDato_EjOK
                                                        Else
                                                        End If
                                                    End If
                                                End If

                                            End If ' if version er ok
                                        End If
                                    End If

                                    ' The reported identity is stored whatever the checks above
                                    ' decided, so CFREAD and log 527 later use what the unit sent,
                                    ' not the configured values.
                                    PubAktuelDP2000.HWid = splitStrings(2)
                                    PubAktuelDP2000.FirmwareVersion = splitStrings(3)
                                    PubAktuelDP2000.SerialNumber = splitStrings(4)
                                    PubAktuelDP2000.DateLastUpload = splitStrings(5)

                                    ' Field 6 is optional: an upper bound of 6 means at least
                                    ' seven fields.
                                    If splitStrings.GetUpperBound(0) >= 6 Then
                                        PubAktuelDP2000.EkstraInfo = splitStrings(6)
                                    Else
                                        PubAktuelDP2000.EkstraInfo = ""
                                    End If

                                    ' VERSOK is the last handshake step and is sent even when a
                                    ' warning above limited PubOnlineSubStatus.
                                    IndlaegKommando("VERSOK", True, "")
                                Else
                                    ' A failed GETMOD is retried once: the first failure clears
                                    ' GETMODmedDato and queues GETMOD again; a second failure
                                    ' finds the flag False, reports 307 and closes.
                                    If GETMODmedDato Then
                                        GETMODmedDato = False
                                        IndlaegKommando("GETMOD", True, "")

                                        Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                                    $"frmControl RunWorkerCompleted - GETMOD = True")
                                    Else
                                        GETMODmedDato = False
                                        SkrivFejl(307, "E", medd0307, "", "", "") 'Kunne ikke identificere DP2000
                                        VisPortLukket()
                                        CloseConnection("Completed 5")
                                        Exit Sub
                                    End If
                                End If

                            Case "VERSOK"
                                ' A 0000 answer to VERSOK is the only place in this handler that
                                ' sets PubOnline to True; the menus, status and log then switch to
                                ' the connected state.
                                If splitStrings(1) = "0000" Then
                                    ' Cleared here; the GSTAT1 RTC item fills it again once an
                                    ' accepted device time arrives.
                                    PubDP2000tidTilUdgangstest = ""
                                    PubOnline = True

                                    Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                                $"frmControl RunWorkerCompleted VERSOK PubOnline = True")

                                    If PubLogTraceAktiveret Then
                                        Dim StraengTxt As String = "Melnovik is connected to DP2001 " & vbNewLine
                                        GenerelleFunktionerFiler.SkrivCommLogTrace(StraengTxt, Color.Blue)
                                    End If
                                    OnlineFarve = Color.Green
                                    SaetOnlineStyrke(0)
                                    SaetOnlineStyrke(10)
                                    ' Start is disabled and Stop enabled while connected, the
                                    ' reverse of the disconnected menu.
                                    StartToolStripMenuItem.Enabled = False
                                    StopToolStripMenuItem.Enabled = True
                                    SaetKoncertStartStop(False)
                                    SletStatus(False)
                                    SaetStatusPaaSkaerm()
                                    ' Log 527 records the identity that GETMOD stored in
                                    ' PubAktuelDP2000.
                                    Skrivlog(527, "I", medd0527, PubAktuelDP2000.HWid,
                                                 PubAktuelDP2000.FirmwareVersion, PubAktuelDP2000.SerialNumber, PubAktuelDP2000.EkstraInfo)

                                Else 'if ExRes(1) = "0000" Then
                                    ' Any other VERSOK code closes the connection, so PubOnline
                                    ' stays as it was.
                                    SkrivFejl(308, "E", medd0308, "", "", "")
                                    VisPortLukket()
                                    CloseConnection("Completed 6")
                                    Exit Sub
                                End If

                            ' CERASE is the first half of a configuration upload: on 0000 it
                            ' queues CFWRIT with the text held in CFWRITkommando, so that field
                            ' must be filled before CERASE is sent. It is emptied on both
                            ' outcomes, so the text is sent at most once.
                            Case "CERASE"
                                If splitStrings(1) = "0000" Then
                                    'RYDDET DATABASEN I DP2001.

                                    FrmProgressBar.Close()

                                    'Upload af customer til DP2001 - ok
                                    IndlaegKommando("CFWRIT", False, CFWRITkommando)
                                    CFWRITkommando = ""

                                Else 'Returkoden fra forespørgsel til DP2000 er ulig 0000. Fejl ved overførsel af programdata til DP2000.
                                    CFWRITkommando = ""
                                    SkrivFejl(341, "E", medd0341, splitStrings(1), "", "")
                                    VisPortLukket()
                                    CloseConnection("Completed 7")
                                    Exit Sub
                                End If
                            Case "CErace"
                                MsgBox("Visual Studio - wrong conversion In frmControl runworkercompleted. Search In code For CErace")

                            ' Second half of the upload that CERASE started.
                            Case "CFWRIT"
                                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                            $" RunWorkerCompleted Endof CFWRIT Returncode 0000? = ")

                                If splitStrings(1) = "0000" Then
                                    ' The upload time is stored twice, as text in
                                    ' PubAktuelDP2000.DateLastUpload and as a date in
                                    ' PubAktuelleDatoer.SidsteUpload; the next GETMOD compares its
                                    ' field 5 with DateTime2Str of the latter, so both are taken
                                    ' from the same PubDateLastUpload.
                                    PubAktuelDP2000.DateLastUpload = DateTime2Str(PubDateLastUpload)
                                    PubAktuelleDatoer.SidsteUpload = PubDateLastUpload
                                    RegistrerRettelse(-1, controlMenuFilerSend) 'Logget = BMLogonNiveau.INGEN_

                                    ' The result of SkrivMelnovik decides between 309 and 310;
                                    ' after 310 the connection closes and the progress bar below
                                    ' is not closed by this handler.
                                    If SkrivMelnovik() Then
                                        SkrivFejl(309, "I", medd0309, "", "", "")
                                        PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                    Else
                                        SkrivFejl(310, "E", medd0310, "", "", "")
                                        VisPortLukket()
                                        CloseConnection("Completed 8")
                                        Exit Sub
                                    End If

                                    FrmProgressBar.Close()

                                Else 'Returkoden fra forespørgelsen til DP2000 er ulig 0000. Fejl ved overførsel af programdata til DP2000.
                                    ' A CFWRIT code other than 0000 closes the connection and
                                    ' leaves the stored upload dates as they were.
                                    SkrivFejl(311, "E", medd0311, "", "", "")
                                    VisPortLukket()
                                    CloseConnection("Completed 9")
                                    Exit Sub
                                End If
                            Case "CFREAD"
                                ' CFREAD needs field 3, the configuration text; with fewer than
                                ' four fields 338 is shown and nothing is written. None of the
                                ' CFREAD errors closes the connection.
                                If splitStrings(1) = "0000" Then
                                    If splitStrings.GetLength(0) < 4 Then
                                        SkrivFejl(338, "E", $"{medd0338a}{vbNewLine}{medd0338b}", "", "", "")
                                    Else
                                        Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} " &
                                                    $"frmControl Case CFREAD")

                                        ' The text is written after trimbracket, overwriting
                                        ' PubAktuelDP2000RFilnavn in PubFileEncoding, and then
                                        ' read back through IndlaesMelnovikDat; if the write
                                        ' throws, Err.Number and Err.Description go into 312 and
                                        ' the handler stops.
                                        Try
                                            'Skriver customerdata til CFREAD.DAT
                                            My.Computer.FileSystem.WriteAllText(PubAktuelDP2000RFilnavn,
                                                                                trimbracket(splitStrings(3)),
                                                                                False,
                                                                                PubFileEncoding)
                                        Catch ex As Exception
                                            SkrivFejl(312, "E", $"{medd0312}{vbNewLine}{PubSystemfejlMedd}", Err.Number, Err.Description, "")
                                            Exit Sub
                                        End Try

                                        If IndlaesMelnovikDat(PubAktuelDP2000RFilnavn) Then
                                            Try
                                                ' DateLastUpload was set by GETMOD; if Str2Date
                                                ' throws, the error is ignored and SidsteUpload
                                                ' keeps its previous value.
                                                PubAktuelleDatoer.SidsteUpload = Str2Date(PubAktuelDP2000.DateLastUpload)
                                            Catch ex As Exception
                                            End Try

                                            RegistrerRettelse(-1, controlRetKonfigFraDP2000) 'BRUGER Logget = BMLogonNiveau.INGEN_

                                            ' Once the loaded configuration is saved, menus and
                                            ' texts are rebuilt from it, and the substatus is set
                                            ' again from the version check against "10.25.06".
                                            If SkrivMelnovik() Then
                                                SaetMenuerOgKnapper()
                                                IndsaetTekster()
                                                SkrivFejl(313, "I", medd0313, "", "", "")

                                                If Not ErDP2000VersionOK(PubAktuelDP2000.FirmwareVersion, "10.25.06") Then  'Hvis DP2000 firmware er forældet (og blokerer 1/2-styring).
                                                    PubOnlineSubStatus = bmOnlineSubstatus.DP2000FirmwareForGammel
                                                Else
                                                    PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                                End If
                                            Else
                                                SkrivFejl(3011, "E", medd3011, "", "", "")
                                            End If

                                        Else
                                            SkrivFejl(53, "E", medd0053, "", "", "")
                                        End If

                                    End If
                                Else
                                    SkrivFejl(314, "E", medd0314, "", "", "")
                                End If
                            Case "GDPLOG"
                                If splitStrings(1) = "0000" Then
                                    ' The file goes to PubIni.Datafilsti and is named from
                                    ' Date2FilStr(HentNu()); a second GDPLOG with the same time
                                    ' text overwrites the first. Field 2 is written as received,
                                    ' without trimbracket.
                                    pFilstien = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti,
                                                                                   $"DP2000{ Date2FilStr(HentNu())}.log")

                                    Try
                                        My.Computer.FileSystem.WriteAllText(pFilstien, splitStrings(2), False,
                                                                            PubFileEncoding)
                                    Catch ex As Exception
                                        SkrivFejl(328, "E", $"{medd0328}{vbNewLine}{PubSystemfejlMedd}", Err.Number, Err.Description, "")
                                        Exit Sub
                                    End Try
                                    SkrivFejl(329, "I", medd0329, pFilstien, "", "")
                                Else
                                    SkrivFejl(330, "E", medd0330, "", "", "")
                                End If

                            ' PRESET and TRESET leave concert mode whatever the return code; the
                            ' error, if any, is shown first.
                            Case "PRESET"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(315, "E", medd0315, "", "", "")
                                End If
                                If PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                                    PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                    SaetKoncertStartStop(False)
                                End If
                            Case "ARESET"
                                ' ARESET and the commands after it up to RUNPGM only report a code
                                ' other than 0000; success needs nothing here.
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(316, "E", medd0316, "", "", "")
                                End If

                            Case "TRESET"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(317, "E", medd0317, "", "", "")
                                End If
                                If PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
                                    PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                    SaetKoncertStartStop(False)
                                End If

                            Case "HURBLK"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(318, "E", medd0318, "", "", "")
                                End If
                            Case "OUTBLK"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(319, "E", medd0319, "", "", "")
                                End If
                            Case "SETRTC"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(320, "E", medd0320, "", "", "")
                                End If
                            Case "STRRTC"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(321, "E", medd0321, "", "", "")
                                End If
                            Case "BLKTWA"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(322, "E", medd0322, "", "", "")
                                End If
                            Case "SETTWA"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(323, "E", medd0323, "", "", "")
                                End If

                            Case "RUNPGM"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(324, "E", medd0324, "", "", "")
                                End If
                            ' On success SETSR2 shows note 339 and then queues COMSTP with "0",
                            ' whose reply closes the connection.
                            Case "SETSR2"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(337, "E", medd0337, "", "", "")
                                Else
                                    SkrivFejl(339, "N", medd0339, "", "", "")
                                    IndlaegKommando("COMSTP", True, "0")
                                End If
                            ' On failure concert mode ends; on success KlokkespilStart decides
                            ' whether concert mode starts or stops. SletStatus and
                            ' SletStatusPaaSkaerm run on every outcome.
                            Case "PLSTRT"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(344, "E", medd0344, "", "", "")
                                    'Afsluit Klokkespil
                                    If PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                    SaetKoncertStartStop(False)
                                Else
                                    If KlokkespilStart Then
                                        PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert
                                        SaetKoncertStartStop(True)
                                    Else
                                        PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
                                        SaetKoncertStartStop(False)
                                    End If
                                End If
                                SletStatus(False)
                                SletStatusPaaSkaerm()
                            Case "PLNOTE"
                                ' A failed PLNOTE reports 345 and queues PLSTRT with "0".
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(345, "E", medd0345, "", "", "")
                                    IndlaegKommando("PLSTRT", False, "0")
                                End If

                            ' PLNOTN replies need no handling.
                            Case "PLNOTN"
                            ' The GSTAT1 return code is not tested. From field 2 on, the reply is
                            ' a row of groups, each a key token starting with "[" and value
                            ' tokens, the last ending with "]"; k always points at the next unread
                            ' token.
                            Case "GSTAT1"
                                SletStatus(True)
                                k = 2
                                PubAktuelStatus.FejlIData = False

                                Try
                                    ' Each pass reads a key and lets its case take its own values.
                                    ' For example "...;[ARESET;1];[HSTRIKE;0]" splits into
                                    ' "[ARESET", "1]", "[HSTRIKE", "0]": the key "ARESET" is read
                                    ' at k, its value at k + 1, and k ends at "[HSTRIKE". Reading
                                    ' past the last token throws IndexOutOfRangeException, which
                                    ' the Catch reports as 326.
                                    Do While k < splitStrings.GetLength(0)
                                        Dim statusKey As String = trimbracket(splitStrings(k))
                                        k += 1

                                        Select Case statusKey
                                        'TRIMSKUD ny. Fjerner separatortegn [ ]
                                            Case "RTC"
                                                'RTC
                                                PubAktuelStatus.DP2000RTCModtaget = True

                                                ' RTC takes two values: the device time and a status
                                                ' number.
                                                PubAktuelStatus.DP2000RTC = Str2Date(trimbracket(splitStrings(k)))

                                                ' The time counts as received only when the clock
                                                ' function is allowed and the date is neither
                                                ' PubMinDate nor outside the two bounds written
                                                ' here; otherwise DP2000RTCModtaget goes back to
                                                ' False, although DP2000RTC still holds the parsed
                                                ' value.
                                                If Not ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) _
                                                    Or PubAktuelStatus.DP2000RTC = PubMinDate _
                                                    Or PubAktuelStatus.DP2000RTC < New Date(2010, 1, 1) _
                                                    Or PubAktuelStatus.DP2000RTC > New Date(2199, 12, 31) Then _
                                                    PubAktuelStatus.DP2000RTCModtaget = False

                                                k += 1
                                                PubAktuelStatus.DP2000RTCStatus = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1
                                                If PubAktuelStatus.DP2000RTCModtaget Then
                                                    ' Built only from an accepted time: the PC's current
                                                    ' time as Date2FilStr text followed directly by the
                                                    ' device time as DateTime2Str text.
                                                    PubDP2000tidTilUdgangstest = Date2FilStr(Now()) & DateTime2Str(PubAktuelStatus.DP2000RTC)
                                                End If

                                            Case "TOWER"
                                                'Tower
                                                PubAktuelStatus.DP2000TowerModtaget = True
                                                ' TOWER takes three values: a time, a weekday number
                                                ' and a status.
                                                PubAktuelStatus.DP2000Tower = Str2Date(trimbracket(splitStrings(k)))
                                                k += 1 'ugedag på DP2000
                                                PubAktuelStatus.DP2000TowerWeekday = Str2Tal(trimbracket(splitStrings(k)))

                                                k += 1
                                                PubAktuelStatus.DP2000TowerStatus = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1

                                            Case "PGM"
                                                'Aktuel Programkode
                                                PubAktuelStatus.AktuelProgramkode = splitStrings(k)
                                                If PubAktuelStatus.AktuelProgramkode = "" Then Throw New Exception("")

                                                k += 1
                                                'Tjek for ingen program
                                                If splitStrings(k) = "" Or Mid(splitStrings(k), 1, 1) = "0" Then Throw New Exception("")

                                                ' The received flags follow the clock permission
                                                ' only; the start and end times are stored either
                                                ' way.
                                                If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                                                    PubAktuelStatus.AktuelProgramStartTidModtaget = True
                                                Else
                                                    PubAktuelStatus.AktuelProgramStartTidModtaget = False
                                                End If

                                                'Aktuel programstart på DP2000
                                                PubAktuelStatus.AktuelProgramStart = Str2Date(trimbracket(splitStrings(k)))
                                                ' k now points past the start token. If that token
                                                ' did not close the group with "]", the next token
                                                ' is the end time; otherwise the end is worked out
                                                ' from the program's duration.
                                                k += 1

                                                'Tjek for kun 1 tid afsluttet med ] eller på næste element i arrayet.
                                                If Strings.Right(splitStrings(k - 1), 1) <> "]" Then
                                                    If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                                                        PubAktuelStatus.AktuelProgramSlutTidModtaget = True
                                                    Else
                                                        PubAktuelStatus.AktuelProgramSlutTidModtaget = False
                                                    End If

                                                    'Aktuel programslut på DP2000
                                                    PubAktuelStatus.AktuelProgramSlut = Str2Date(trimbracket(splitStrings(k)))
                                                    k += 1

                                                Else 'Underrutine bruges til at beregne tiden. Udgang registreres som ok. 
                                                    ' Without an end token the end is the start plus
                                                    ' GetProgramKlokkespilVarighed milliseconds; a
                                                    ' duration of 90000 gives start + 90 s. A duration
                                                    ' of 0 or less leaves AktuelProgramSlut and its flag
                                                    ' as they were.
                                                    Dim Varighed As Integer = PubData.GetProgramKlokkespilVarighed(PubAktuelStatus.AktuelProgramkode)

                                                    If Varighed > 0 Then
                                                        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                                                            PubAktuelStatus.AktuelProgramSlutTidModtaget = True
                                                        Else
                                                            PubAktuelStatus.AktuelProgramSlutTidModtaget = False
                                                        End If
                                                        'Aktuel programslut på DP2000
                                                        PubAktuelStatus.AktuelProgramSlut =
                                                            PubAktuelStatus.AktuelProgramStart.AddMilliseconds(Varighed)
                                                    End If
                                                End If
                                            Case "FUNC"
                                                'ikke på hjemmesiden ! könnte Ur oder Automatik sein
                                                'Aktuel Funktion, der udføres på DP2000
                                                Do
                                                    ' FUNC, OUT and BLKE take any number of values and
                                                    ' read until one ends with "]", adding one array
                                                    ' entry per token through ReDim Preserve;
                                                    ' GetUpperBound needs each array to exist before the
                                                    ' first GSTAT1 is parsed.
                                                    ReDim Preserve PubAktuelStatus.AktuelFunktion(PubAktuelStatus.AktuelFunktion.GetUpperBound(0) + 1)
                                                    PubAktuelStatus.AktuelFunktion(PubAktuelStatus.AktuelFunktion.GetUpperBound(0)) = trimbracket(splitStrings(k))
                                                    k += 1
                                                Loop Until Strings.Right(splitStrings(k - 1), 1) = "]"
                                            Case "PGMN"
                                                'Næste programkode
                                                PubAktuelStatus.NaesteProgramkode = splitStrings(k)
                                                If PubAktuelStatus.NaesteProgramkode = "" Then Throw New Exception("")
                                                k += 1
                                                'Næste programt på DP2000
                                                PubAktuelStatus.NaesteProgramStart = Str2Date(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "OUT"
                                                'Aktive porte
                                                Do
                                                    ' OUT skips tokens that are empty after trimbracket
                                                    ' but still moves past them.
                                                    If trimbracket(splitStrings(k)) <> "" Then
                                                        ReDim Preserve PubAktuelStatus.PorteAktive(PubAktuelStatus.PorteAktive.GetUpperBound(0) + 1)
                                                        PubAktuelStatus.PorteAktive(PubAktuelStatus.PorteAktive.GetUpperBound(0)) = Str2Tal(trimbracket(splitStrings(k)))
                                                    End If
                                                    k += 1
                                                Loop Until Strings.Right(splitStrings(k - 1), 1) = "]"

                                            Case "BLKE"
                                                'Blokerede porte
                                                Do
                                                    ReDim Preserve PubAktuelStatus.PorteBlokeret(PubAktuelStatus.PorteBlokeret.GetUpperBound(0) + 1)
                                                    PubAktuelStatus.PorteBlokeret(PubAktuelStatus.PorteBlokeret.GetUpperBound(0)) = Str2Tal(trimbracket(splitStrings(k)))
                                                    k += 1
                                                Loop Until Strings.Right(splitStrings(k - 1), 1) = "]"

                                            Case "ARESET"
                                                ' ARESET, TRESET and HSTRIKE each take one value
                                                ' through Str2Boolean.
                                                PubAktuelStatus.AutomatikBlokeret = Str2Boolean(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "TRESET"
                                                PubAktuelStatus.AltBlokeret = Str2Boolean(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "HSTRIKE"
                                                PubAktuelStatus.TimeslagBlokeret = Str2Boolean(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "HA"
                                                'Lugerstatus
                                                PubAktuelStatus.LugerStatus = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "REM"
                                                'Remotestyrke og batterispænding
                                                ReDim Preserve PubAktuelStatus.Remote(PubAktuelStatus.Remote.GetUpperBound(0) + 1)
                                                PubAktuelStatus.Remote(PubAktuelStatus.Remote.GetUpperBound(0)).RemoteNavn = splitStrings(k)
                                                k += 1
                                                PubAktuelStatus.Remote(PubAktuelStatus.Remote.GetUpperBound(0)).Remotetype = splitStrings(k)
                                                k += 1
                                                PubAktuelStatus.Remote(PubAktuelStatus.Remote.GetUpperBound(0)).Signalstyrke = Str2Tal(splitStrings(k))
                                                k += 1
                                                PubAktuelStatus.Remote(PubAktuelStatus.Remote.GetUpperBound(0)).BatteriStyrke = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "SIGN"
                                                'Signalstyrke
                                                PubAktuelStatus.Signalstyrke = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1

                                            Case "BAT"
                                                'Batterispænding
                                                PubAktuelStatus.BatteriSpaendingModtaget = True
                                                PubAktuelStatus.BatteriSpaending = Str2Tal(trimbracket(splitStrings(k)))
                                                k += 1
                                            Case "TST1"
                                                'Test af udgange 
                                                Do
                                                    ' TST1 values are skipped, not stored: k moves on
                                                    ' until the token just passed ends with "]".
                                                    k += 1

                                                Loop Until Strings.Right(splitStrings(k - 1), 1) = "]"

                                            Case Else
                                                ' An unknown key stops the parsing but the status is
                                                ' still marked received and shown; k + 1 is the
                                                ' 1-based position of the token after that key.
                                                ' BlokerStatus is True only while SkrivFejl runs.
                                                BlokerStatus = True
                                                SkrivFejl(325, "E", $"{medd0325a}{vbNewLine}{medd0325b}", k + 1, statusKey, DP2000Reply)
                                                BlokerStatus = False
                                                Exit Do
                                        End Select
                                    Loop
                                    ' Reached when the tokens run out or after an unknown key,
                                    ' never after an exception.
                                    PubAktuelStatus.ErStatusModtaget = True
                                    SaetStatusPaaSkaerm()

                                Catch ex As Exception
                                    ' Every parse exception ends here, including the ones PGM and
                                    ' PGMN throw and index errors on a short reply;
                                    ' ErStatusModtaget is not set and the screen is not refreshed.
                                    BlokerStatus = True
                                    SkrivFejl(326, "E", $"{medd0326a}{vbNewLine}{medd0326b}{vbNewLine}{medd0326c}", k + 1, ex.Message, DP2000Reply)
                                    BlokerStatus = False
                                End Try

                            Case "REBOOT"
                                If splitStrings(1) <> "0000" Then
                                    SkrivFejl(348, "E", medd0348, "", "", "")
                                    VisPortLukket()

                                    CloseConnection("Completed REBOOT")
                                Else
                                    ' A successful REBOOT marks the port open but offline, shows
                                    ' FrmOpstartDP2000 modally, which holds this handler until
                                    ' that form closes, and then restarts the handshake with
                                    ' COMVER.
                                    PubPortErAaben = True
                                    PubOnline = False
                                    FrmOpstartDP2000.ShowDialog()
                                    IndlaegKommando("COMVER", True, "")
                                End If

                            Case "DPTST1"
                                ' DPTST1 lists fields 2 onward, one per line, in note 355; nothing
                                ' is shown when there are none.
                                If splitStrings(1) = "0000" Then
                                    k = 2
                                    pFilnavn = ""
                                    Try
                                        Do While k < splitStrings.GetLength(0)
                                            pFilnavn &= splitStrings(k) & vbNewLine
                                            k += 1
                                        Loop
                                        If pFilnavn <> "" Then
                                            SkrivFejl(355, "N", $"{medd0355}{vbNewLine}{pFilnavn}", "", "", "")
                                        End If
                                    Catch ex As Exception
                                        SkrivFejl(357, "E", $"{medd0357a}{vbNewLine}{medd0357b}", DP2000Reply, "", "")
                                    End Try
                                Else
                                    SkrivFejl(356, "E", medd0356, "", "", "")
                                End If


                            Case Else
                                ' An unknown command name reports that name and the whole reply.
                                SkrivFejl(327, "E", $"{medd0327a}{vbNewLine}{medd0327b}{vbNewLine}{medd0327c}", splitStrings(0), DP2000Reply, "")
                        End Select
                        '"Case Else"
                End Select  '"Select Case ExRes(1)"
            End If
        End If

    End Sub

    ' Tegnsættet på linjen: "¤" i CRC-halen er én byte (&HA4).
    Private Shared ReadOnly DP2000Tegnsaet As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

    ''' <summary>
    ''' Sends the frame in e.Argument ("{...}") over PubComport (mode 1) or the TCP stream (modes 2
    ''' and 3) and puts the reply "{...}" in e.Result. With HW.CommVersion 1 both frames end with "¤"
    ''' and the CRC-16/ARC of the frame as 4 hex digits, which is checked and stripped here. A reply
    ''' with a wrong CRC, or no reply while CRC is used, sends the frame again, at most MaxForsoeg
    ''' times. A timeout or a reply that stays wrong throws, and RunWorkerCompleted shows 103.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
    Handles BackgroundWorker1.DoWork
        ' Number of sends per command; only CRC-related failures lead to a second one.
        Const MaxForsoeg As Integer = 3
        Dim Worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim Kommando As String = CStr(e.Argument)
        ' CommVersion 0 means plain frames; any other value adds the CRC tail both ways.
        Dim MedCRC As Boolean = PubData.HW.CommVersion <> 0
        Dim Data() As Byte = DP2000Tegnsaet.GetBytes(Kommando)
        Dim Fejl As String = ""

        ' The CRC covers the frame bytes alone, braces included; the frame is then encoded again
        ' with "¤" and the four hex digits, so a 10-byte frame goes out as 15 bytes.
        If MedCRC Then Data = DP2000Tegnsaet.GetBytes(Kommando & "¤" & BeregnCRC(Data, Data.Length))

        Try
            ' Each pass sends the same Data again.
            For Forsoeg As Integer = 1 To MaxForsoeg
                SkrivKommLinie("-> " & DP2000Tegnsaet.GetString(Data), Color.Blue)
                SendData(Data)
                ' CFWRIT frames get an extra pause of HW.PauseEfterCFWRIT ms before the reply is
                ' read.
                If Kommando.StartsWith("{CFWRIT") Then Thread.Sleep(PubData.HW.PauseEfterCFWRIT)

                Dim Laengde As Integer
                Try
                    Laengde = ModtagSvar(Worker, MedCRC)
                Catch ex As TimeoutException When MedCRC
                    ' DP2000 svarer ikke på en ramme, hvis CRC ikke passer
                    PubAntalCRCFejlSend += 1
                    ' With CRC a timeout counts as a rejected frame and the loop resends; without
                    ' CRC the When filter fails, and the TimeoutException leaves DoWork and
                    ' reaches RunWorkerCompleted as e.Error.
                    Fejl = ex.Message
                    SkrivKommLinie("!! " & Fejl, Color.Red)
                    Continue For
                End Try
                ' -1 means the worker was cancelled while waiting; RunWorkerCompleted then takes
                ' its e.Cancelled path.
                If Laengde < 0 Then
                    e.Cancel = True
                    Return
                End If

                ' The log shows all TcpIndex bytes read, which can include the CRC tail and any
                ' bytes that arrived after it.
                SkrivKommLinie("<- " & DP2000Tegnsaet.GetString(TcpBuffer, 0, TcpIndex), Color.Green)
                ' Svar is the frame only, without the tail, so RunWorkerCompleted never sees the
                ' CRC.
                Dim Svar As String = DP2000Tegnsaet.GetString(TcpBuffer, 0, Laengde)
                ' The five bytes after "}" must read "¤" and the CRC of the first Laengde bytes; a
                ' "}" at index 19 gives Laengde 20 and the tail in bytes 20–24. Without CRC the
                ' first reply is accepted as it is.
                If Not MedCRC OrElse DP2000Tegnsaet.GetString(TcpBuffer, Laengde, 5) = "¤" & BeregnCRC(TcpBuffer, Laengde) Then
                    e.Result = Svar
                    Return
                End If
                ' A wrong CRC counts in PubAntalCRCFejlModtag and leads to a resend on the next
                ' pass.
                PubAntalCRCFejlModtag += 1
                Fejl = "CRC " & Svar
                SkrivKommLinie("!! " & Fejl, Color.Red)
            Next
        Catch ex As Exception When Worker.CancellationPending
            ' Any exception raised while cancellation is pending, for example from a port being
            ' closed, becomes a cancel instead of an error.
            e.Cancel = True
            Return
        End Try

        ' Reached only when every pass failed; Fejl holds the text of the last failure.
        PubAntalHeleTransFejlSend += 1
        Throw New IO.IOException(Fejl)
    End Sub

    ''' <summary>
    ''' Writes the frame at once when it is at most HW.MaxBlockWrite bytes, else in pieces of
    ''' HW.MaxPortWrite bytes with HW.MaxBlockWriteSleep ms between them; then waits HW.PortSleep ms.
    ''' </summary>
    Private Sub SendData(Data() As Byte)
        ' For example 300 bytes with MaxBlockWrite 256 and MaxPortWrite 64 go out as 64, 64, 64,
        ' 64 and 44, with four MaxBlockWriteSleep pauses between them.
        Dim Blok As Integer = Data.Length
        If Data.Length > PubData.HW.MaxBlockWrite And PubData.HW.MaxPortWrite > 0 Then Blok = PubData.HW.MaxPortWrite
        Dim Pos As Integer = 0

        Do While Pos < Data.Length
            Dim Antal As Integer = Math.Min(Blok, Data.Length - Pos)
            ' Mode 1 writes to the serial port, every other mode to the TCP stream, as in
            ' ModtagSvar.
            If PubCommunicationmode = 1 Then
                PubComport.Write(Data, Pos, Antal)
            Else
                PubTcpClient.GetStream.Write(Data, Pos, Antal)
            End If
            Pos += Antal
            ' No pause follows the last piece; the PortSleep wait takes its place.
            If Pos < Data.Length Then Thread.Sleep(PubData.HW.MaxBlockWriteSleep)
        Loop
        Thread.Sleep(PubData.HW.PortSleep)
    End Sub

    ''' <summary>
    ''' Reads the reply into TcpBuffer until its closing "}" and, with CRC, the 5 bytes after it.
    ''' Returns the length of the frame up to and with "}", or -1 when the worker is cancelled.
    ''' Throws TimeoutException after MaxNulBytes (serial, 1 ms apart) or MaxNulTCPBytes (TCP,
    ''' DP2001Delay ms apart) empty reads in a row.
    ''' </summary>
    Private Function ModtagSvar(Worker As BackgroundWorker, MedCRC As Boolean) As Integer
        ' AntalNul counts empty polls in a row; any data sets it back to 0.
        Dim AntalNul As Integer = 0
        ' Slut stays -1 until "}" is seen and then holds the frame length.
        Dim Slut As Integer = -1

        ' TcpBuffer is kept between calls and used for serial replies too; TcpIndex starts at 0 so
        ' every reply begins at offset 0, which DoWork relies on when it decodes from there.
        If TcpBuffer Is Nothing Then ReDim TcpBuffer(4095)
        TcpIndex = 0
        Do
            If Worker.CancellationPending Then Return -1
            ' A full buffer is doubled, 4096 to 8192 bytes for example, keeping what was already
            ' read.
            If TcpIndex = TcpBuffer.Length Then ReDim Preserve TcpBuffer(2 * TcpBuffer.Length - 1)

            Dim Antal As Integer = 0
            If PubCommunicationmode = 1 Then
                ' Reads only what is available, so the loop never blocks on the port or stream and
                ' can see cancellation between polls.
                If PubComport.BytesToRead > 0 Then Antal = PubComport.Read(TcpBuffer, TcpIndex, TcpBuffer.Length - TcpIndex)
            ElseIf PubTcpClient.Available > 0 Then
                Antal = PubTcpClient.GetStream.Read(TcpBuffer, TcpIndex, TcpBuffer.Length - TcpIndex)
            ElseIf PubTcpClient.Client.Poll(0, Net.Sockets.SelectMode.SelectRead) AndAlso PubTcpClient.Available = 0 Then
                Throw New IO.IOException("DP2000 closed the connection")
            End If

            If Antal = 0 Then
                AntalNul += 1
                ' The test is strictly greater than, so the limit plus one empty polls in a row
                ' are needed before the timeout.
                If AntalNul > If(PubCommunicationmode = 1, MaxNulBytes, MaxNulTCPBytes) Then
                    Throw New TimeoutException("No reply from DP2000")
                End If
                Thread.Sleep(If(PubCommunicationmode = 1, 1, DP2001Delay))
            Else
                AntalNul = 0
                If Slut < 0 Then
                    ' Only the bytes just read are searched, and only until the first "}" is
                    ' found; adding 1 turns its index into a length, so "}" at index 7 gives Slut
                    ' 8.
                    Slut = Array.IndexOf(TcpBuffer, CByte(AscW("}")), TcpIndex, Antal)
                    If Slut >= 0 Then Slut += 1
                End If
                ' The loop ends once "}" is in and, with CRC, five more bytes; for Slut 8 that
                ' needs TcpIndex of at least 13.
                TcpIndex += Antal
            End If
        Loop Until Slut >= 0 AndAlso TcpIndex >= Slut + If(MedCRC, 5, 0)

        ' The length excludes the tail; bytes past Slut stay in TcpBuffer up to TcpIndex.
        Return Slut
    End Function

    ''' <summary>
    ''' CRC-16/ARC (polynomial &amp;H8005 reflected = &amp;HA001, start 0, no final xor) of the first
    ''' Antal bytes, as 4 upper-case hex digits. "{COMVER}" gives 7EEB.
    ''' </summary>
    Private Shared Function BeregnCRC(Data() As Byte, Antal As Integer) As String
        ' Crc stays within 16 bits: each step shifts right and xors with a 16-bit constant, and
        ' each xored byte is at most &HFF.
        Dim Crc As Integer = 0
        For i As Integer = 0 To Antal - 1
            ' Works bit by bit, lowest bit first. For the single byte &H01 the eight steps give
            ' A001, F001, D801, CC01, C601, C301, C181 and C0C1, so the result is "C0C1".
            Crc = Crc Xor Data(i)
            For b As Integer = 1 To 8
                If (Crc And 1) <> 0 Then Crc = (Crc >> 1) Xor &HA001 Else Crc >>= 1
            Next
        Next
        ' X4 pads with zeros to four digits, so the tail with "¤" is always five bytes, as
        ' ModtagSvar expects.
        Return Crc.ToString("X4")
    End Function

    ''' <summary>
    ''' One line with the time to Bellcomm.log and the trace window, when either is on.
    ''' </summary>
    Private Sub SkrivKommLinie(Tekst As String, Farve As Color)
        ' Called from DoWork on the worker thread as well, so SkrivCommLogTrace runs off the UI
        ' thread there; the line gets a millisecond time stamp and a line break.
        If PubCommlogAktiveret Or PubCommTraceAktiveret Then
            SkrivCommLogTrace(Format(Now, "HH:mm:ss.fff") & " " & Tekst & vbNewLine, Farve)
        End If
    End Sub
#End Region

End Class
