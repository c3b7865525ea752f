' Carries out the main control form's menu commands: loading a saved or demo configuration,
' opening tool and viewer dialogs, sending clock and serial-number commands to the DP2000, and
' starting or stopping the link to it. Device commands go out through IndlaegKommando.
' ProevStartForbindelse guards them and queues COMVER through StartCOMVER when offline.
' ProevStopForbindelse guards configuration changes and queues COMSTP after a confirmation.
' GenerelleData.PubCommunicationmode picks the link: 1 lists COM ports, 2 uses TCP to
' PubData.BellIP, 3 uses TCP to PubData.WiFi, with PubTcpClient and PubComport shared through
' GenerelleData. After a configuration change, handlers call SaetMenuerOgKnapper and
' IndsaetTekster so the menus and texts match the new data.
Imports System.Threading

Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

#Region "Data"

#End Region

#Region "Menuvalg"

#Region "Pricipielle"

    Private Sub HentIndstillingerFraMappeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HentIndstillingerFraMappeToolStripMenuItem.Click

        ' A configuration may only be replaced while offline, so the user is asked to stop an open
        ' link first; answering No, or failing to go offline, leaves everything unchanged.
        If Not ProevStopForbindelse() Then Exit Sub
        With OpenFileDialog
            .Title = My.Resources.controlHentDialogTitel
            ' With both existence checks off, the dialog accepts any typed name, so a missing file
            ' is caught by the FileExists test after the dialog instead, as error 332.
            .CheckFileExists = False
            .CheckPathExists = False
            ' An empty remembered path means no file has been picked yet in this session, so the
            ' dialog starts in the data folder from the ini settings.
            If GenerelleData.PubSenesteHentGemSti = "" Then
                .InitialDirectory = GenerelleData.PubIni.Datafilsti
            Else
                .InitialDirectory = GenerelleData.PubSenesteHentGemSti
            End If
            ' The filter only narrows the listing. A typed name can still be anything, which is
            ' why the "Melnovik" prefix is checked again after the dialog.
            .Filter = My.Resources.controlHentDialogFiltitel & "|Melnovik?????????????????.dat"
            ' ShowHelp adds the Help button whose click raises OpenFileDialog_HelpRequest.
            .ShowHelp = True

            Dim filenavn As String
            Try
                If .ShowDialog = DialogResult.OK Then

                    filenavn = .FileName
                    If Not My.Computer.FileSystem.FileExists(filenavn) Then
                        GenerelleFunktionerFiler.SkrivFejl(332, "E", My.Resources.medd0332, filenavn)
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Catch ex As Exception
                GenerelleFunktionerFiler.SkrivFejl(214, "N", My.Resources.medd0214a & vbCrLf & My.Resources.medd0214b)
                Exit Sub
            End Try

            ' The folder is remembered before the name check, so even a refused file makes the
            ' next dialog open in the same place.
            GenerelleData.PubSenesteHentGemSti = FindDirectorynavn(filenavn)

            ' Data findes, kontroller valgt filnavn.
            If Not Mid(My.Computer.FileSystem.GetName(filenavn), 1, Len("Melnovik")) = "Melnovik" Then
                ' A name not starting with "Melnovik" is refused with error 333, and nothing is
                ' loaded.
                GenerelleFunktionerFiler.SkrivFejl(333, "E", My.Resources.medd0333, filenavn, "Melnovik")
            Else
                ' Loading, logging the correction and writing the working file happen in that
                ' order; each failure exits before SaetMenuerOgKnapper, so the screen is refreshed
                ' only after a full success. For example, a picked file named "Backup.dat" gives
                ' "Backup.d" from Mid at the check above, which differs from "Melnovik", so error
                ' 333 is shown and none of this runs.
                If GenerelleFunktionerFiler.IndlaesMelnovikDat(filenavn) Then  ' Konfiguration succesfuldt registreret i RAM og evt. andre steder
                    ' Indlæser konfigurationen fra fil.
                    RegistrerRettelse(-1, My.Resources.controlRetKonfigFraFil & " " & filenavn)
                    If GenerelleFunktionerFiler.SkrivMelnovik() Then
                        GenerelleFunktionerFiler.SkrivFejl(334, "I", My.Resources.medd0334, filenavn)
                    Else
                        GenerelleFunktionerFiler.SkrivFejl(335, "E", My.Resources.medd0335)
                        Exit Sub
                    End If
                Else
                    GenerelleFunktionerFiler.SkrivFejl(336, "E", My.Resources.medd0336)
                    Exit Sub
                End If
                ' Skal opdaterere på skærmen
                SaetMenuerOgKnapper()
                IndsaetTekster()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds the configuration from the model, then reloads it with an empty file name, the same
    ''' call the settings handlers below use to reread the current configuration. If
    ''' OpretKonfigFraModel returns False, nothing further happens and no message is shown here.
    ''' </summary>
    Private Sub HentDemokonfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs)

        If Not ProevStopForbindelse() Then Exit Sub
        If GenerelleFunktionerFiler.OpretKonfigFraModel() Then
            If GenerelleFunktionerFiler.IndlaesMelnovikDat("") Then
                ' Indlæser konfigurationen fra model (Demokonfiguration).
                RegistrerRettelse(-1, My.Resources.controlRetKonfigFraModel)
                If GenerelleFunktionerFiler.SkrivMelnovik() Then
                    GenerelleFunktionerFiler.SkrivFejl(346, "I", My.Resources.medd0346)
                Else
                    GenerelleFunktionerFiler.SkrivFejl(335, "E", My.Resources.medd0335)
                    Exit Sub
                End If
            Else
                GenerelleFunktionerFiler.SkrivFejl(336, "E", My.Resources.medd0336)
                Exit Sub
            End If
            ' Skal opdaterere på skærmen
            SaetMenuerOgKnapper()
            IndsaetTekster()
        End If
    End Sub

    ''' <summary>
    ''' Shows the help topic for loading a configuration when the dialog's Help button is pressed.
    ''' </summary>
    Private Sub OpenFileDialog_HelpRequest(sender As Object, hlpevent As EventArgs) Handles OpenFileDialog.HelpRequest
        VisHjaelp(Me, bmHjaelp.frmControl_Hent)
    End Sub
    Private Sub SendIndstillingerEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendIndstillingerEmailToolStripMenuItem.Click
        ' The request is logged as 513 before the mail dialog opens, so it is recorded even if the
        ' user cancels.
        GenerelleFunktionerFiler.Skrivlog(513, "I", My.Resources.medd0513)
        Resultat = frmSendMail.ShowDialog
    End Sub

    Private Sub KopierIndstillingerTilMappeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierIndstillingerTilMappeToolStripMenuItem.Click
        Resultat = frmKopierTilMappe.ShowDialog
    End Sub

    Private Sub SletGamleDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SletGamleDataToolStripMenuItem.Click
        Resultat = frmVedligehold.ShowDialog
    End Sub

    ''' <summary>
    ''' Unlike the configuration commands, this one does not ask to stop the link first.
    ''' </summary>
    Private Sub ResetDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetDP2000ToolStripMenuItem.Click
        ' NB: Protokol for start med åben COM skal sikre at der ikke lokes til konfiguration getDP2000data 
        GenerelleData.PubAutostartEfterReset = True
        ' The reboot command goes to BackgroundWorker1 as its argument, and the autostart flag is
        ' set beforehand so it is already in place when the worker runs. RunWorkerAsync throws if
        ' the worker is still busy with an earlier run.
        BackgroundWorker1.RunWorkerAsync("{REBOOT;0}")
        GenerelleFunktionerFiler.Skrivlog(402, "I", "Reboot DP2001 from Melnovik")
    End Sub

    Private Sub FlereDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FlereDP2000ToolStripMenuItem.Click
        If Not ProevStopForbindelse() Then Exit Sub
        Resultat = frmFlereDP2000.ShowDialog
    End Sub

    Private Sub SystemindstillingerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SystemindstillingerToolStripMenuItem.Click
        If Not ProevStopForbindelse() Then Exit Sub
        ' Resultat is the form's shared field for the last dialog result, reused by most handlers
        ' here.
        Resultat = frmInifil.ShowDialog
        If Resultat = DialogResult.OK Then
            ' The flag is set before Close so the code that runs while the form closes can see
            ' that this close is forced.
            GenerelleData.PubForcerLukning = True
            Close()
        End If
    End Sub

    Private Sub AfslutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfslutToolStripMenuItem.Click
        Close()
    End Sub
#End Region

#Region "Konfiguration"


#End Region

#Region "Statusvinduer"

    Private Sub StatusvindueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusvindueToolStripMenuItem.Click
        VisStatus()
    End Sub

    ''' <summary>
    ''' If the status form is already showing, it is brought forward and restored from minimized;
    ''' otherwise it is opened modeless, so the main form stays usable alongside it.
    ''' </summary>
    Public Sub VisStatus()
        If frmStatus.Visible Then
            frmStatus.Select()
            If frmStatus.WindowState = FormWindowState.Minimized Then frmStatus.WindowState = FormWindowState.Normal
        Else
            frmStatus.Show()
        End If
    End Sub

    Private Sub VisKommendeProgrammerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisKommendeProgrammerToolStripMenuItem.Click
        Resultat = frmKommende.ShowDialog
    End Sub

    Private Sub VisLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisLogToolStripMenuItem.Click
        Resultat = frmVisLog.ShowDialog
    End Sub

    Private Sub DP2000LogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisDP2000LogToolStripMenuItem.Click
        Resultat = frmDP2000Log.ShowDialog
    End Sub
    Private Sub VisMelnovikdatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisMelnovikdatToolStripMenuItem.Click
        ' frmVisFil reads the file to show from PubVisFilnavn, so the name has to be set before
        ' ShowDialog; the five handlers below work the same way with other file names.
        GenerelleData.PubVisFilnavn = "Melnovik.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub

    Private Sub VisDP2000datToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisDP2000datToolStripMenuItem.Click
        GenerelleData.PubVisFilnavn = "DP2000.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub

    Private Sub VisDP2000RdatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisDP2000RdatToolStripMenuItem.Click
        GenerelleData.PubVisFilnavn = "DP2000R.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub VisMelnovikiniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisMelnovikiniToolStripMenuItem.Click
        GenerelleData.PubVisFilnavn = "Melnovik.ini"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub VisBellCommlogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisBellCommlogToolStripMenuItem.Click
        GenerelleData.PubVisFilnavn = "Bellcomm.log"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub VisEmuleringslogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisEmuleringslogToolStripMenuItem.Click
        GenerelleData.PubVisFilnavn = "Bellemul.log"
        Resultat = frmVisFil.ShowDialog
    End Sub

#End Region

#Region "DP2000"

    Private Sub SynkroniserTårnurDp2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SynkroniserTårnurDp2000ToolStripMenuItem.Click
        ' ProevStartForbindelse only queues COMVER when offline, so the commands below may be
        ' queued before the link is fully up.
        If Not ProevStartForbindelse() Then Exit Sub

        ' Stopper først tårnurskørsel, dernæst Aflæs tårnur, dernæst Beregn
        If GenerelleFunktionerFiler.SkrivSpg(602, "N", My.Resources.medd0602a & vbCrLf & vbCrLf &
                                                          My.Resources.medd0602b & vbCrLf & My.Resources.medd0602c,
                                             MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1, "", "", "", 0) = DialogResult.Yes Then
            GenerelleFunktionerFiler.Skrivlog(515, "I", My.Resources.medd0515)
            ' The tower clock is stopped first; the dialog and the new time follow only when
            ' IndlaegKommando returns 0. Any other value ends the handler with no restart command
            ' sent.
            If IndlaegKommando("BLKTWA", False, "0") = 0 Then   ' Stopper tårnur
                ' The clock value from the last status is used only when a status has arrived and
                ' it carried the tower time; otherwise the dialog starts from the current time.
                If PubAktuelStatus.ErStatusModtaget And PubAktuelStatus.DP2000TowerModtaget Then
                    GenerelleData.PubTowerClock = PubAktuelStatus.DP2000Tower
                Else
                    GenerelleData.PubTowerClock = HentNu()
                End If
                Resultat = frmIndstilTaarnur.ShowDialog
                If Resultat = DialogResult.OK Then
                    GenerelleFunktionerFiler.Skrivlog(516, "I", My.Resources.medd0516, Dato2ShortDateString(GenerelleData.PubTowerClock), Dato2LongTimeString(GenerelleData.PubTowerClock))
                    ' The time is sent as DateTime2Str of the edited clock, then ";" and the
                    ' weekday of that same date.
                    IndlaegKommando("SETTWA", False, DateTime2Str(GenerelleData.PubTowerClock) & ";" & CStr(GenerelleData.PubTowerClock.DayOfWeek))
                Else
                    GenerelleFunktionerFiler.Skrivlog(517, "I", My.Resources.medd0517)
                    ' Cancelling the dialog sends BLKTWA with "1", the value the Start tower clock
                    ' handler uses, so the clock stopped above runs again.
                    IndlaegKommando("BLKTWA", False, "1")
                End If

            End If
        End If
    End Sub

    Private Sub StartSøgningAfDCFGPSTidToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartSøgningAfDCFGPSTidToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub
        GenerelleFunktionerFiler.Skrivlog(518, "I", My.Resources.medd0518)
        ' STRRTC is queued with an empty parameter and is logged as 518 first.
        IndlaegKommando("STRRTC", False, "")
    End Sub

    Private Sub IndstilDP2000TidToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndstilDP2000TidToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub
        Dim NuHms As String
        ' The same formatted string is both logged and sent, so the log shows exactly the time the
        ' DP2000 was given.
        NuHms = DateTime2Str(HentNu())
        GenerelleFunktionerFiler.Skrivlog(519, "I", My.Resources.medd0519, NuHms)
        IndlaegKommando("SETRTC", False, NuHms)
    End Sub

#End Region

#Region "Forhandler"

    Private Sub IndstillingerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndstillingerToolStripMenuItem.Click
        ' While the link is online in the KlokkeKoncert substatus, the user settings are refused
        ' with message 603.
        If GenerelleData.PubOnline And GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KlokkeKoncert Then
            GenerelleFunktionerFiler.SkrivFejl(603, "N", My.Resources.medd0603)
        Else
            Resultat = FrmBrugermenu.ShowDialog
            ' The configuration is reread whatever the dialog returned, Cancel included. If
            ' rereading fails, the program cannot go on with a partly loaded configuration, so it
            ' shows 51 and forces the form to close.
            If Not GenerelleFunktionerFiler.IndlaesMelnovikDat("") Then
                GenerelleFunktionerFiler.SkrivFejl(51, "E", My.Resources.medd0051)
                GenerelleData.PubForcerLukning = True
                Close()
            Else
                SaetMenuerOgKnapper()
                IndsaetTekster()
                If GenerelleData.PubOnline Then
                    ' Only the KonfigRettet substatus clears the stored status and redraws it, so
                    ' the screen does not show status that belongs to the old configuration.
                    If GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KonfigRettet Then
                        SletStatus(False)
                        SaetStatusPaaSkaerm()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub KonfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonfigurationToolStripMenuItem.Click
        If GenerelleData.PubOnline Then
            If GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KlokkeKoncert Then
                GenerelleFunktionerFiler.SkrivFejl(603, "N", My.Resources.medd0603)
                Exit Sub
            ElseIf GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.HW_Firmware_Serial_Mangler Or GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.HW_Firmware_Serial_EjOK Then
                ProevStopForbindelse(1)
            End If
        End If
        Resultat = frmForhandlerMenu.ShowDialog
        ' As in the user settings handler, the configuration is reloaded whatever the dialog
        ' result; failure is error 52 and a forced close.
        If Not GenerelleFunktionerFiler.IndlaesMelnovikDat("") Then
            GenerelleFunktionerFiler.SkrivFejl(52, "E", My.Resources.medd0052)
            GenerelleData.PubForcerLukning = True
            Close()
        Else
            SaetMenuerOgKnapper()
            IndsaetTekster()
            If GenerelleData.PubOnline Then
                If GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KonfigRettet Then
                    SletStatus(False)
                    SaetStatusPaaSkaerm()
                End If
            End If

        End If
    End Sub

    Private Sub IndsætTypeOgSerienrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndsætTypeOgSerienrToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub
        Dim Svar As DialogResult
        Dim Restekst As String
        If GenerelleData.PubOnline And GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KlokkeKoncert Then
            GenerelleFunktionerFiler.SkrivFejl(603, "N", My.Resources.medd0603)
        Else
            ' When still offline after ProevStartForbindelse, question 535 offers three paths:
            ' Cancel stops, Yes starts COMVER by hand and stops, and No goes on to the serial
            ' dialog without a live link.
            If Not GenerelleData.PubOnline Then
                Svar = GenerelleFunktionerFiler.SkrivSpg(535, "I", My.Resources.medd0535, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button1, "", "", "", 0)
                If Svar = DialogResult.Cancel Then
                    Exit Sub
                ElseIf Svar = DialogResult.Yes Then
                    StartCOMVER("MANUEL")
                    Exit Sub
                End If
            End If


            Resultat = frmSetSer.ShowDialog
            If Resultat = DialogResult.OK Then
                Restekst = "SETSR2"
                ' The three values from frmSetSer are joined with ";" in a fixed order; for
                ' example type "A", serial "123" and empty extra info give "A;123;". The values
                ' are logged as 524 only when IndlaegKommando returns 0.
                If IndlaegKommando(Restekst, False, PubSetSerDP2000Type & ";" & PubSetSerSerialNumber & ";" & PubSetSerEkstraInfo) = 0 Then
                    GenerelleFunktionerFiler.Skrivlog(524, "I", My.Resources.medd0524, PubSetSerDP2000Type, PubSetSerSerialNumber, PubSetSerEkstraInfo)
                End If

            End If
        End If
    End Sub

    Private Sub DanSDkortToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmSDKort.ShowDialog()
    End Sub


#End Region

#Region "Kommunikation"

    Private Sub StartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem.Click
        StartCOMVER("MANUEL")
    End Sub

    ''' <summary>
    ''' PubCommunicationmode 1 lists the COM ports, 2 sets up the TCP stream, 3 connects over WiFi.
    ''' Returns False when listing the ports throws or the LAN or WiFi connect fails, and then COMVER
    ''' is not queued.
    ''' </summary>
    Public Function StartCOMVER(Starttype As String) As Boolean

        ' The flag is set before the mode switch, so it stays True even on the False returns
        ' below.
        GenerelleData.PubKommandoInitieret = True   ' ! NB: Hvorfor er denne sat true? Det synes kun for MANUEL.

        ' A mode other than 1, 2 or 3 matches no case, makes no connection and still queues COMVER
        ' and returns True.
        Select Case GenerelleData.PubCommunicationmode
            Case 1
                Try
                    FrmCommunication.InsertComports()
                    Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber}  frmControl insertComport PubCommunicationmode = {PubCommunicationmode}")

                Catch ex As Exception
                    Return False
                End Try
            Case 2
                ' InitializeTcpStream shows its own error 3550 on failure, so here the result is
                ' only passed on as False.
                If Not InitializeTcpStream() Then Return False
            Case 3
                Try
                    ' Mode 3 reuses the existing PubTcpClient; any exception from Connect, such as
                    ' an unreachable address, returns False with no message.
                    GenerelleData.PubTcpClient.Connect(PubData.WiFi.WiFiAddress, PubData.WiFi.WiFiPort)
                Catch ex As Exception
                    Return False
                End Try
        End Select

        ' COMVER is queued only after the chosen link is prepared.
        IndlaegKommando("COMVER", True)
        Return True


    End Function

    ''' <summary>
    ''' LAN (mode 2): connects PubTcpClient to PubData.BellIP unless it is connected already, and
    ''' empties the receive buffer. A closed TcpClient, or one whose other end has closed (readable
    ''' with nothing to read), cannot be used again, so a new one replaces it. A failed connect
    ''' shows 3550 and returns False.
    ''' </summary>
    Private Function InitializeTcpStream() As Boolean
        Try
            ' OrElse stops at the first true test, so Poll and Available are reached only when
            ' Client exists and reports Connected.
            If GenerelleData.PubTcpClient.Client Is Nothing OrElse Not GenerelleData.PubTcpClient.Connected OrElse
               (GenerelleData.PubTcpClient.Client.Poll(0, Net.Sockets.SelectMode.SelectRead) AndAlso GenerelleData.PubTcpClient.Available = 0) Then
                ' The old client is closed before being replaced, which frees its socket; the new
                ' client then connects with the port converted to Integer.
                GenerelleData.PubTcpClient.Close()
                GenerelleData.PubTcpClient = New Net.Sockets.TcpClient
                GenerelleData.PubTcpClient.Connect(PubData.BellIP.BellIPaddress, CInt(PubData.BellIP.BellIPport))
            End If
        Catch ex As Exception
            GenerelleFunktionerFiler.SkrivFejl(3550, "N", My.Resources.medd3550 & vbCrLf & vbCrLf & My.Resources.medd3550a & vbCrLf & vbCrLf &
                               My.Resources.medd3550b & vbCrLf & vbCrLf &
                               My.Resources.medd3550c)
            Return False
        End Try
        ' The receive buffer is recreated as 4096 bytes (0 to 4095) and the index reset even when
        ' the existing connection was kept, so unread bytes from earlier traffic are dropped. A
        ' failed connect returns above and never reaches this reset.
        ReDim TcpBuffer(4095)
        TcpIndex = 0
        Return True
    End Function

    Public Function ProevStartForbindelse() As Boolean
        ' Being online is enough; no link is checked or reset.
        If GenerelleData.PubOnline Then Return True

        ' In mode 1 the ports are listed here and again inside StartCOMVER.
        If PubCommunicationmode = 1 Then FrmCommunication.InsertComports()

        If PubCommunicationmode = 2 Then
            ' Exit Function in a Boolean function returns False, so a failed LAN connect stops the
            ' caller. On success StartCOMVER runs InitializeTcpStream again, which finds the
            ' client connected and only resets the buffer.
            If Not InitializeTcpStream() Then Exit Function
        End If


        ' True means COMVER was requested, not that the link is online; the StartCOMVER result is
        ' not checked, so callers go on to queue their own command.
        If Not PubOnline Then StartCOMVER("MANUEL")

        Return True
    End Function


    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        ' PubOnline is cleared first and in every mode, before any COMSTP is queued.
        GenerelleData.PubOnline = False         ' altid !! !
        ' Only modes 1, 2 and 3 queue COMSTP; any other mode only logs 521.
        If PubCommunicationmode = 1 Then
            ' Skal sende COMSTP før timeren slukkes
            IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer
        End If
        If PubCommunicationmode = 2 Then
            ' Skal sende COMSTP før timeren slukkes
            IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer
        End If
        If PubCommunicationmode = 3 Then
            ' Skal sende COMSTP før timeren slukkes
            IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer
        End If

        GenerelleFunktionerFiler.Skrivlog(521, "I", My.Resources.medd0521)

    End Sub
    ''' <summary>
    ''' Closes the link for the current mode, trying up to 5 times (t = 0 to 4) with 2000 ms between
    ''' tries, so a link that never closes holds this thread for about 4 × 2 s = 8 s before error
    ''' 101 appears. It returns False, both after a close and after all tries fail. Lukkested is
    ''' used only in the debug trace.
    ''' </summary>
    Public Function CloseConnection(Lukkested As String) As Boolean
        ' Five tries run for t = 0 to maxt; raising maxt adds a 2 s wait for each extra try.
        Dim t As Integer
        Dim maxt As Integer = 4
        Dim Fejl As String = ""

        Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber} GenFuncFiler CloseConnection Lukkested = {Lukkested}")

        For t = 0 To maxt
            If t <> 0 Then
                Thread.Sleep(2000)
                Debug.Print($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber}  GenFuncFiler ************  SLEEP *************")
            End If

            ' Cancellation of the background worker is requested on every try, before the link is
            ' closed.
            BackgroundWorker1.CancelAsync()
            Try
                ' With a mode outside 1 to 3, no case matches and nothing throws, so the loop runs
                ' all five tries and all four sleeps, about 8 s, and then reports 522 and error
                ' 101 with an empty error text.
                Select Case GenerelleData.PubCommunicationmode
                    Case 1
                        GenerelleData.PubComport.Close()

                        Return False
                    Case 2
                        GenerelleData.PubTcpClient.Close()
                        GenerelleData.PubTcpClient.Dispose()

                        Return False
                    Case 3
                        GenerelleData.PubTcpClient.Close()
                        GenerelleData.PubTcpClient.Dispose()

                        Return False
                End Select

            Catch ex As Exception
                ' Only the message from the last failed try is kept and passed to error 101.
                Fejl = ex.Message

            End Try
        Next t
        GenerelleFunktionerFiler.Skrivlog(522, "I", My.Resources.medd0522)
        GenerelleFunktionerFiler.SkrivFejl(101, "E", My.Resources.medd0101a & vbCrLf & vbCrLf &
                                           My.Resources.medd0101b & vbCrLf & vbCrLf &
                                           My.Resources.medd0101c & vbCrLf &
                                           My.Resources.medd0101d, Fejl)

        Return False

    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object holding a Boolean; callers use it with
    ''' Not. When already offline it returns True without asking.
    ''' </summary>
    Public Function ProevStopForbindelse(Optional Medd As Integer = 0)
        Dim Svar As DialogResult
        If Not GenerelleData.PubOnline Then Return True
        ' Medd 1 asks question 545 and any other value asks 538; any answer other than Yes returns
        ' False and nothing is sent.
        Select Case Medd
            Case 1
                Svar = GenerelleFunktionerFiler.SkrivSpg(545, "N", My.Resources.medd0545a & vbCrLf & vbCrLf & My.Resources.medd0545b, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1, "", "", "", 0)
                If Not Svar = DialogResult.Yes Then Return False

            Case Else
                Svar = GenerelleFunktionerFiler.SkrivSpg(538, "N", My.Resources.medd0538a & vbCrLf & vbCrLf & My.Resources.medd0538b, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1, "", "", "", 0)
                If Not Svar = DialogResult.Yes Then Return False
        End Select


        ' Skal sende COMSTP før timeren slukkes
        IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer
        GenerelleFunktionerFiler.Skrivlog(521, "I", My.Resources.medd0521)
        Svar = GenerelleFunktionerFiler.SkrivSpg(539, "N", My.Resources.medd0539, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, "", "", "", 0)
        ' PubOnline is read only after the user closes the 539 box, so it reflects whatever the
        ' queued COMSTP has changed by then; still online gives 523 and False.
        If Not Svar = DialogResult.OK Then Return False
        If GenerelleData.PubOnline Then    ' Stadig online
            GenerelleFunktionerFiler.SkrivFejl(523, "N", My.Resources.medd0523a & vbCrLf & My.Resources.medd0523b)
            Return False
        End If
        Return True
    End Function


    Private Sub MidlertidigComportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MidlertidigComportToolStripMenuItem.Click
        If Not ProevStopForbindelse() Then Exit Sub
        ' The temporary port dialog opens only while offline; otherwise message 523 is shown.
        If GenerelleData.PubOnline Then
            GenerelleFunktionerFiler.SkrivFejl(523, "N", My.Resources.medd0523a & vbCrLf & My.Resources.medd0523b)
        Else
            FrmCommunication.ShowDialog()

        End If
    End Sub

    Private Sub VisOpstartAfDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisOpstartAfDP2000ToolStripMenuItem.Click
        ' NB: Protokol for start med åben DP2000 skal sikre at der ikke lokes til konfiguration getDP2000data 
        If Not ProevStopForbindelse() Then Exit Sub
        ' Both flags are cleared before the startup form opens. This is the reverse of the reset
        ' handler, which sets autostart to True.
        GenerelleData.PubPortErAaben = False
        GenerelleData.PubAutostartEfterReset = False

        FrmOpstartDP2000.ShowDialog()

    End Sub

    Private Sub AfbrydToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfbrydToolStripMenuItem.Click
        ' CloseConnection() - vil forsøge at lukke alle måder vi kunne have oprettet forbindelse

        If GenerelleData.PubKommando = "{COMSTP}" Then
            ' The per-mode close and the extra COMSTP happen only when the current command is
            ' exactly "{COMSTP}". In every case CloseConnection runs afterwards, and its argument
            ' is used only in its debug trace.
            GenerelleData.PubOnline = False
            If PubCommunicationmode = 1 Then
                GenerelleData.PubComport.Close()
                ' Skal sende COMSTP før timeren slukkes
                IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer
            End If
            If PubCommunicationmode = 2 Then
                GenerelleData.PubTcpClient.Close()
                GenerelleData.PubTcpClient.Dispose()
                ' Skal sende COMSTP før timeren slukkes
                IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer

            End If

            If PubCommunicationmode = 3 Then
                GenerelleData.PubTcpClient.Close()
                GenerelleData.PubTcpClient.Dispose()
                ' Skal sende COMSTP før timeren slukkes
                IndlaegKommando("COMSTP", True)      ' Sender kommandoen COMSTP fra bufferen og stopper comport timer

            End If

        End If

        CloseConnection(CStr(CommunicationVaerdier.WiFi))
        ' Logged as 522 after CloseConnection returns, whether or not its tries succeeded.
        GenerelleFunktionerFiler.Skrivlog(522, "I", My.Resources.medd0522)

    End Sub

    Private Sub StopTårnurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopTårnurToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub

        ' "0" stops the tower clock, the same value the synchronise handler sends before showing
        ' the clock dialog.
        IndlaegKommando("BLKTWA", False, "0")
    End Sub

    Private Sub StartTårnurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartTårnurToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub

        ' "1" starts the tower clock again, as when that clock dialog is cancelled.
        IndlaegKommando("BLKTWA", False, "1")
    End Sub

    Private Sub SætDP2000UrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SætDP2000UrToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub
        Dim DP As DateTime
        Dim Tid As DateTime
        Dim UrHmsDato As String
        DP = HentNu()
        ' Both prompts start from one reading of the current time, DP, so the default date and
        ' time belong together.
        UrHmsDato = Dato2ShortDateString(DP)
        Dim Dato As DateTime = DP
        Do
            ' The "&" that marks a menu access key is removed so the menu text can serve as the
            ' input box title. An empty answer, which Cancel also gives, leaves Dato at today's
            ' date, so the time prompt still follows.
            UrHmsDato = InputBox(My.Resources.controlIndtastDato, Replace(My.Resources.controlMenuFunktionerTestSætDP2000ur, "&", ""),
                               UrHmsDato)
            If UrHmsDato = "" Then Exit Do
            UrHmsDato = FormatInputDato(UrHmsDato)
            ' An invalid date loops back with the text the user typed, so it can be corrected
            ' instead of retyped.
            If IsValidDato(UrHmsDato, My.Resources.controlIndtastDato) Then  ' Svaret er OK. Ur sættes til visningstid
                Dato = DatoVaerdi(UrHmsDato)
                Exit Do
            End If
        Loop
        UrHmsDato = Dato2LongTimeString(DP)
        Do
            UrHmsDato = InputBox(My.Resources.controlIndtastKlokkeslæt, Replace(My.Resources.controlMenuFunktionerTestSætDP2000ur, "&", ""),
                             UrHmsDato)
            ' An empty time answer ends the handler without sending SETRTC.
            If UrHmsDato = "" Then Exit Do
            UrHmsDato = FormatInputHms(UrHmsDato)
            If IsValidHms(UrHmsDato, My.Resources.controlIndtastKlokkeslæt) Then  ' Svaret er OK. Ur sættes til visningstid
                ' The hour, minute and second are read at offsets 0, 3 and 6, so FormatInputHms
                ' must return an "hh:mm:ss" layout; for example "14:05:30" gives 14, 5 and 30 on
                ' the chosen date.
                Tid = New DateTime(Dato.Year, Dato.Month, Dato.Day, Str2Tal(UrHmsDato.Substring(0, 2)), Str2Tal(UrHmsDato.Substring(3, 2)), Str2Tal(UrHmsDato.Substring(6, 2)))
                Dim tidstr As String
                tidstr = DateTime2Str(Tid)
                GenerelleFunktionerFiler.Skrivlog(519, "I", My.Resources.medd0519, tidstr)
                IndlaegKommando("SETRTC", False, tidstr)
                Exit Do
            End If
        Loop

    End Sub

    Private Sub NodetestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NodetestToolStripMenuItem.Click
        If Not ProevStartForbindelse() Then Exit Sub
        ' The node test needs the link, so it first goes through ProevStartForbindelse.
        Resultat = frmNodetest.ShowDialog
    End Sub

    Private Sub UdgtestIndspilningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgtestIndspilningToolStripMenuItem.Click
        ' The recording form opens modeless with Show, while the viewing form below opens as a
        ' modal dialog.
        frmUdgangstestIndspil.Show()
    End Sub

    Private Sub UdgtestVisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgtestVisToolStripMenuItem.Click
        frmUdgangstestVis.ShowDialog()
    End Sub

#End Region

#End Region

End Class
