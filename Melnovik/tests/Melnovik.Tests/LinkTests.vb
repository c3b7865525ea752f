Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms

' Alle testklasser deler programmets globale data (PubData, PubOnline ...), så de køres efter hinanden.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The controller link through frmControl's own path (TimerKommando, BackgroundWorker1's DoWork and
''' RunWorkerCompleted) against the DP2000 stand-in on a free 127.0.0.1 port, in LAN mode with the
''' CRC trailer: the handshake and its checks, the jobs that talk to the controller, and the errors.
''' </summary>
Public Class LinkTests
    Implements IDisposable

    ''' <summary>
    ''' Identity the DP2000Stub controller reports in the handshake, matching PubData.HW in the
    ''' constructor so the identity check passes; a test that changes only the PC side (HWid
    ''' "DP2020") gets message 302 instead.
    ''' </summary>
    Private ReadOnly Styring As New DP2000Stub.Styring("DP2010", "11.17.08", "1000000000000001", "")
    ''' <summary>
    ''' Each test instance gets its own empty temp folder, so log files, Bellcomm.log and the GDPLOG
    ''' file found by a wildcard never come from another test.
    ''' </summary>
    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private F As frmControl
    ''' <summary>
    ''' A Windows Forms timer ticks only while this thread pumps messages, which Koer does through
    ''' Application.DoEvents; that is how message boxes and modal dialogs opened by the program get
    ''' answered.
    ''' </summary>
    Private ReadOnly Ur As New Windows.Forms.Timer With {.Interval = 50}
    ' Numre og tekster på de meddelelser, programmet viste; de besvares med første knap (OK/Ja).
    Private ReadOnly Meddelelser As New List(Of Integer)
    ''' <summary>
    ''' Message box texts plus the Name of any other modal dialog that the tick handler closed.
    ''' </summary>
    Private ReadOnly Tekster As New List(Of String)

    ''' <summary>
    ''' Every path the program writes goes into Mappe, the hardware section matches the controller,
    ''' and communication mode 2 is the LAN link. SkrivMelnovik saves this configuration so later
    ''' uploads and reconnects read the same data.
    ''' </summary>
    Public Sub New()
        PubIni.Datafilsti = Mappe
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubAktuelBellCommFilnavn = Path.Combine(Mappe, "Bellcomm.log")
        PubAktuelDP2000Filnavn = Path.Combine(Mappe, "DP2000.dat")
        PubAktuelDP2000RFilnavn = Path.Combine(Mappe, "DP2000R.dat")
        PubData = New ClassMelnovikfil With {.DataVersion = "01.00"}
        With PubData.HW
            .HWid = "DP2010"
            .SerialNumber = "1000000000000001"
            .CommVersion = 1
            .MaxPortWrite = 40
            .MaxBlockWrite = 45
            .MaxBytesKonfig = 9999999
            .SekunderMellemStatus = 3600
        End With
        PubData.BellIP.BellIPaddress = "127.0.0.1"
        ' Start(0) lets the operating system pick a free loopback port, and the program connects
        ' to whatever number comes back.
        PubData.BellIP.BellIPport = Styring.Start(0).ToString
        PubCommunicationmode = 2
        PubOnline = False
        PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
        PubKommando = ""
        PubCommlogAktiveret = False
        ' With no upload date on the PC side, the first handshake against a controller without
        ' configuration reports 305 and sets UploadDato_EjOK.
        PubAktuelleDatoer.SidsteUpload = Nothing
        Assert.True(SkrivMelnovik())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' F is created lazily in Koer, so a test that never ran the queue has no form, timer or
        ' connection to shut down. The command timer is stopped first so no new command starts
        ' while the connection closes.
        If F IsNot Nothing Then
            F.TimerKommando.Enabled = False
            Ur.Dispose()
            F.CloseConnection("test")
            F.Dispose()
        End If
        PubOnline = False
        Styring.Stop()
    End Sub

    ' Kører køen som programmet: TimerKommando giver kommandoen til BackgroundWorker1, og svaret
    ' behandles i RunWorkerCompleted, som kan lægge den næste i kø; til køen er tom.
    Private Sub Koer()
        ' The first call builds the form and its outputs and starts both timers. The
        ' WindowsFormsSynchronizationContext must be current before the first BackgroundWorker
        ' run, so RunWorkerCompleted is posted back to this thread and runs inside DoEvents rather
        ' than on a pool thread.
        If F Is Nothing Then
            F = New frmControl
            F.IndsaetUdgange()
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            AddHandler Ur.Tick, Sub()
                                    ' A visible frmMessagebox wins over other dialogs: its number
                                    ' is the first run of digits in lblTekst, and btnKnap1 answers
                                    ' it. Any other visible modal form is logged by Name and
                                    ' closed.
                                    Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
                                    Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(D) D.Modal AndAlso D.Visible)
                                    If Medd IsNot Nothing Then
                                        Meddelelser.Add(CInt(Regex.Match(Medd.lblTekst.Text, "\d+").Value))
                                        Tekster.Add(Medd.lblTekst.Text)
                                        Medd.btnKnap1.PerformClick()
                                    ElseIf Dialog IsNot Nothing Then
                                        Tekster.Add(Dialog.Name)
                                        Dialog.Close()
                                    End If
                                End Sub
            Ur.Start()
            F.TimerKommando.Enabled = True
        End If
        ' The assertion inside the loop turns a queue that never empties into a failed test after
        ' 40 seconds instead of a hang.
        Dim Frist = Date.Now.AddSeconds(40)
        ' The loop needs both conditions. RunWorkerCompleted can place the next command in
        ' PubKommando after the worker has finished, so an idle worker alone does not mean the
        ' queue is done.
        Do
            Application.DoEvents()
            Thread.Sleep(5)
            Assert.True(Date.Now < Frist, "the queue did not empty")
        Loop Until PubKommando = "" AndAlso Not F.BackgroundWorker1.IsBusy
    End Sub

    Private Sub Kommando(Navn As String, Optional Parm As String = "")
        ' IndlaegKommando returns 0 when the command is queued; the tests below expect 9 when it
        ' is refused and nothing is queued.
        Assert.Equal(0, F.IndlaegKommando(Navn, False, Parm))
        Koer()
    End Sub

    ''' <summary>
    ''' The first Koer makes sure the form and timers exist. StartCOMVER then queues the handshake,
    ''' and the second Koer runs it to the end.
    ''' </summary>
    Private Sub Forbind()
        Koer()
        Assert.True(F.StartCOMVER("MANUEL"))
        Koer()
        Assert.True(PubOnline)
    End Sub

    ' Forbinder og sender konfigurationen, så DP2000 har samme uploaddato som pc'en.
    Private Sub ForbindOgSend()
        Forbind()
        F.Upload()
        Koer()
        Assert.Equal({305, 309}, Meddelelser)
        Assert.Equal(bmOnlineSubstatus.AlleTransTilladt, PubOnlineSubStatus)
        Meddelelser.Clear()
        Tekster.Clear()
    End Sub

    Private Sub Genforbind()
        ' Stopping closes the TCP connection. The new handshake compares identity and upload date
        ' again, so messages from the reconnect show up in Meddelelser.
        F.StopToolStripMenuItem.PerformClick()
        Koer()
        Assert.False(PubOnline)
        Forbind()
    End Sub

    <Fact>
    Public Sub Forbind_HaandtrykMedCRCIdentitetOgUploaddato()
        ' With the comm log on, every frame is written to Bellcomm.log with "-> " for sent and "<-
        ' " for received lines.
        PubCommlogAktiveret = True
        Forbind()

        Assert.Equal("DP2010", PubAktuelDP2000.HWid)
        Assert.Equal("11.17.08", PubAktuelDP2000.FirmwareVersion)
        Assert.Equal("1000000000000001", PubAktuelDP2000.SerialNumber)
        Dim Kommlog = File.ReadAllText(PubAktuelBellCommFilnavn)
        ' The text after ¤ is the CRC trailer that LAN mode appends to each frame.
        Assert.Contains("-> {COMVER}¤7EEB", Kommlog)
        Assert.Contains("<- {COMVER;0000;0002}¤", Kommlog)
        ' DP2000 har endnu ingen konfiguration: uploaddatoen passer ikke, og kun bl.a. upload er tilladt.
        Assert.Equal({305}, Meddelelser)
        Assert.Equal(bmOnlineSubstatus.UploadDato_EjOK, PubOnlineSubStatus)
        ' While the substatus is UploadDato_EjOK, RUNPGM is refused with 9 and message 204 and is
        ' never queued.
        Assert.Equal(9, F.IndlaegKommando("RUNPGM", False, "100"))
        Assert.Equal({305, 204}, Meddelelser)
        Assert.Equal("", PubKommando)
    End Sub

    <Fact>
    Public Sub Forbind_AndenDP2000TypeEndKonfigurationen_302()
        ' Only the PC's configuration changes; the controller still reports DP2010, so the
        ' handshake flags a hardware mismatch.
        PubData.HW.HWid = "DP2020"
        Forbind()

        Assert.Equal({302}, Meddelelser)
        Assert.Equal(bmOnlineSubstatus.HW_Firmware_Serial_EjOK, PubOnlineSubStatus)
    End Sub

    <Fact>
    Public Sub Kommando_UdenForbindelse_202()
        ' Koer here only creates the form, so PRESET is attempted while offline and is refused
        ' with 202.
        Koer()
        Assert.Equal(9, F.IndlaegKommando("PRESET", False))
        Assert.Equal({202}, Meddelelser)
        Assert.Equal("", PubKommando)
    End Sub

    <Fact>
    Public Sub Stop_LukkerForbindelsen_StartNaarDenNyePort()
        Forbind()
        F.StopToolStripMenuItem.PerformClick()
        Koer()
        Assert.False(PubOnline)
        ' Client can be Nothing once the connection is closed, hence the null-conditional with
        ' False as the fallback.
        Assert.False(If(PubTcpClient.Client?.Connected, False))

        ' A second controller on a new port: the next Forbind can only see HWid "DP2020" if Start
        ' opened a fresh connection to the changed port. The Finally block stops it even when an
        ' assertion fails.
        Dim Anden As New DP2000Stub.Styring("DP2020", "11.17.08", "1000000000000001", "")
        PubData.BellIP.BellIPport = Anden.Start(0).ToString
        Try
            Forbind()
            Assert.Equal("DP2020", PubAktuelDP2000.HWid)
        Finally
            Anden.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Send_OgHentKonfiguration()
        ForbindOgSend()
        Genforbind()
        ' Samme uploaddato i DP2000 og på pc'en: ingen advarsel.
        Assert.Empty(Meddelelser)
        Assert.Equal(bmOnlineSubstatus.AlleTransTilladt, PubOnlineSubStatus)

        ' CFREAD writes the configuration read back from the controller to PubAktuelDP2000RFilnavn
        ' and reports 313. The IP address uploaded earlier proves the round trip.
        Kommando("CFREAD", "1")
        Assert.Equal({313}, Meddelelser)
        Assert.Contains("BellIPaddress,""127.0.0.1""", File.ReadAllText(PubAktuelDP2000RFilnavn))
    End Sub

    <Fact>
    Public Sub Blokeringer_OgProgram_VisesIStatus()
        ForbindOgSend()
        ' PubAktuelStatus is refreshed only by GSTAT1, so the block and program commands are
        ' checked together through the one status read at the end.
        Kommando("OUTBLK", "03;0")
        Kommando("HURBLK", "0")
        Kommando("ARESET", "0")
        Kommando("RUNPGM", "100")
        Kommando("GSTAT1")

        Assert.True(PubAktuelStatus.ErStatusModtaget)
        Assert.Equal({3}, PubAktuelStatus.PorteBlokeret)
        Assert.True(PubAktuelStatus.TimeslagBlokeret)
        Assert.True(PubAktuelStatus.AutomatikBlokeret)
        Assert.Equal("100", PubAktuelStatus.AktuelProgramkode)

        ' The second round undoes the port block and resets; the next GSTAT1 shows no blocked
        ' ports, no program code and AltBlokeret set, all without any message.
        Kommando("OUTBLK", "03;1")
        Kommando("PRESET")
        Kommando("TRESET")
        Kommando("GSTAT1")
        Assert.Empty(PubAktuelStatus.PorteBlokeret)
        Assert.Equal("", PubAktuelStatus.AktuelProgramkode)
        Assert.True(PubAktuelStatus.AltBlokeret)
        Assert.Empty(Meddelelser)
    End Sub

    <Fact>
    Public Sub Ur_OgTaarnur_VisesIStatus()
        ForbindOgSend()
        Kommando("SETRTC", "20300102030405")
        Kommando("BLKTWA", "0")
        Kommando("GSTAT1")
        ' The controller's clock keeps running between SETRTC and GSTAT1, so a 5-second tolerance
        ' is allowed.
        Assert.Equal(New Date(2030, 1, 2, 3, 4, 5), PubAktuelStatus.DP2000RTC, TimeSpan.FromSeconds(5))
        Assert.Equal(1, PubAktuelStatus.DP2000RTCStatus)
        Assert.Equal(1, PubAktuelStatus.DP2000TowerStatus)

        ' Viserne står en time efter: tårnuret stepper frem.
        Kommando("SETTWA", "20300102020000;3")
        ' STRRTC is sent after SETTWA and before the status read.
        Kommando("STRRTC")
        Kommando("GSTAT1")
        Assert.Equal(3, PubAktuelStatus.DP2000TowerStatus)
        Assert.Equal(3, PubAktuelStatus.DP2000TowerWeekday)
        Assert.Equal(2, PubAktuelStatus.DP2000RTCStatus)
        Assert.Empty(Meddelelser)
    End Sub

    <Fact>
    Public Sub Log_HentesTilFil()
        ForbindOgSend()
        Kommando("RUNPGM", "100")
        Kommando("GDPLOG")

        Assert.Equal({329}, Meddelelser)
        ' The GDPLOG file name is "DP2000" followed by 17 characters. Single also asserts that
        ' exactly one such file exists, which holds because the folder belongs to this test alone.
        Dim Log = Directory.GetFiles(Mappe, "DP2000?????????????????.log").Single
        Assert.Contains("RUNPGM 100", File.ReadAllText(Log))
    End Sub

    <Fact>
    Public Sub Selvtest_ViserDP2000sLinjer()
        ForbindOgSend()
        ' DPTST1 "3" produces message 355; its text carries the controller's self-test lines,
        ' including "Test 3".
        Kommando("DPTST1", "3")

        Assert.Equal({355}, Meddelelser)
        Assert.Contains("Test 3", Tekster.Single)
    End Sub

    <Fact>
    Public Sub Koncert_TilladerKunKoncertkommandoer()
        ForbindOgSend()
        ' PLSTRT "2" switches to the concert substatus. There RUNPGM is refused with 9 and 210,
        ' while PLNOTE is still accepted. PLSTRT "0" restores full access without another message.
        Kommando("PLSTRT", "2")
        Assert.Equal(bmOnlineSubstatus.KlokkeKoncert, PubOnlineSubStatus)
        Assert.Equal(9, F.IndlaegKommando("RUNPGM", False, "100"))
        Assert.Equal({210}, Meddelelser)
        Kommando("PLNOTE", "AN50;AN52")
        Kommando("PLSTRT", "0")

        Assert.Equal(bmOnlineSubstatus.AlleTransTilladt, PubOnlineSubStatus)
        Assert.Equal({210}, Meddelelser)
    End Sub

    <Fact>
    Public Sub TypeOgSerienr_GivesVedNaesteHaandtryk()
        ForbindOgSend()
        ' The SETSR2 parameter is type;serial;extra info, confirmed by 339. The controller reports
        ' the new identity only at the next handshake, and since the PC still expects DP2010, that
        ' reconnect adds 302.
        Kommando("SETSR2", "DP2020;2000000000000002;Ny")
        Assert.Equal({339}, Meddelelser)

        Genforbind()
        Assert.Equal("DP2020", PubAktuelDP2000.HWid)
        Assert.Equal("Ny", PubAktuelDP2000.EkstraInfo)
        Assert.Equal({339, 302}, Meddelelser)
    End Sub

    <Fact>
    Public Sub Reboot_VisesOgGiverNytHaandtryk()
        ForbindOgSend()
        ' The reset makes the program show FrmOpstartDP2000, which the tick handler closes and
        ' records by name. Afterwards the link is online again without any message box.
        F.ResetDP2000ToolStripMenuItem.PerformClick()
        Koer()

        Assert.Contains("FrmOpstartDP2000", Tekster)
        Assert.True(PubOnline)
        Assert.Empty(Meddelelser)
    End Sub

    ' En DP2000 der svarer på hver ramme med Svar ("" intet svar, Nothing: lukker forbindelsen).
    Private Function FalskDP2000(Svar As String) As Integer
        ' Port 0 lets the operating system choose. The listener is started before the port is
        ' returned, so the program's connect is queued even if the thread has not reached
        ' AcceptTcpClient yet.
        Dim Lytter As New TcpListener(IPAddress.Loopback, 0)
        Lytter.Start()
        ' The thread serves one client. After each Read with data, it closes the connection when
        ' Svar is Nothing, stays silent when Svar is "", and otherwise writes Svar. Code page 1252
        ' is single-byte, so Svar.Length equals the byte count. IsBackground keeps a thread
        ' blocked in Read from holding the process open.
        Dim T As New Thread(Sub()
                                Dim Klient = Lytter.AcceptTcpClient()
                                Dim Buf(4095) As Byte
                                Do While Klient.GetStream().Read(Buf, 0, Buf.Length) > 0
                                    If Svar Is Nothing Then Klient.Close() : Exit Do
                                    If Svar <> "" Then Klient.GetStream().Write(System.Text.Encoding.GetEncoding(1252).GetBytes(Svar), 0, Svar.Length)
                                Loop
                            End Sub) With {.IsBackground = True}
        T.Start()
        Return CType(Lytter.LocalEndpoint, IPEndPoint).Port
    End Function

    <Fact>
    Public Sub ForkertCRC_SendesIgenOgGiver103()
        ' Every reply has a CRC trailer that the program does not accept. The global error
        ' counters accumulate across tests, so their values are saved first and only the increase
        ' is asserted.
        PubData.BellIP.BellIPport = FalskDP2000("{COMVER;0000;0002}¤0000").ToString
        Dim Modtag = PubAntalCRCFejlModtag, Hele = PubAntalHeleTransFejlSend
        Koer()
        F.StartCOMVER("MANUEL")
        Koer()

        ' Three rejected replies, but only one failed transaction: the frame is resent before the
        ' link gives up with 103 and stays offline.
        Assert.Equal(Modtag + 3, PubAntalCRCFejlModtag)
        Assert.Equal(Hele + 1, PubAntalHeleTransFejlSend)
        Assert.Equal({103}, Meddelelser)
        Assert.False(PubOnline)
    End Sub

    <Fact>
    Public Sub LukketForbindelse_103OgNyForbindelseVedStart()
        ' The real controller's port is kept so the second half can reconnect. That connect still
        ' gives 305, so the closed connection from the first attempt did not block a new one.
        Dim Port = PubData.BellIP.BellIPport
        PubData.BellIP.BellIPport = FalskDP2000(Nothing).ToString
        Koer()
        F.StartCOMVER("MANUEL")
        Koer()
        Assert.Equal({103}, Meddelelser)

        PubData.BellIP.BellIPport = Port
        Forbind()
        Assert.Equal({103, 305}, Meddelelser)
    End Sub

    <Fact>
    Public Sub IntetSvar_Timeout103()
        ' The silent peer never answers, so only the program's timeout ends the handshake, with
        ' 103 and offline.
        PubData.HW.CommVersion = 0
        PubData.BellIP.BellIPport = FalskDP2000("").ToString
        Koer()
        F.StartCOMVER("MANUEL")
        Koer()

        Assert.Equal({103}, Meddelelser)
        Assert.False(PubOnline)
    End Sub

End Class
