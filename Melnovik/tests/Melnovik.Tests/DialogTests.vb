Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Hovedvinduets dialoger gennem deres egne formularer: hver job giver sit resultat (vist,
''' skrevet, kopieret, slettet, gemt, afleveret), og den fejl, formularen selv kontrollerer, standser
''' den.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own empty folder under the temp path, and all data files of the
    ''' test are written there.
    ''' </summary>
    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ' Numrene på de viste meddelelser (0 uden nummer); de besvares med første knap.
    Private ReadOnly Meddelelser As New List(Of Integer)
    ' Hvad der gøres med den næste anden modale dialog.
    Private ReadOnly Handlinger As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Dialogs whose action is running are kept here, so a nested tick during that action's own
    ''' modal loop does not pick the same dialog again.
    ''' </summary>
    Private ReadOnly IGang As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, even inside modal loops and DoEvents, which is
    ''' how dialogs opened by the code under test get answered.
    ''' </summary>
    Private ReadOnly Ur As New Timer With {.Interval = 50}

    ''' <summary>
    ''' The shared program state is reset to a minimal offline configuration: one output, function
    ''' B1 and program P001 "Ringning", which the tests below rely on.
    ''' </summary>
    Public Sub New()
        PubIni.Datafilsti = Mappe
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubAktuelDP2000Filnavn = Path.Combine(Mappe, "DP2000.dat")
        PubAktuelMelnovikFilnavn = ""
        PubLogonNiveau = bmLogonNiveau.SuperBruger
        PubCommunicationmode = 1
        PubOnline = False
        PubAktuelleDatoer = New StructDatoer
        ReDim PubAktuelleRettelser(-1)
        PubData = New ClassMelnovikfil With {.DataVersion = "01.00"}
        PubData.HW.HWid = "DP2050"
        PubData.HW.MaxBytesKonfig = 9999999
        PubData.BellIP.BellIPaddress = "127.0.0.1"
        PubData.HW.Udgang = {New StructUdgang With {.Nr = 1, .Navn = "Udg1"}}
        PubData.OpdaterFunktion("B1", "Klokke 1", 0, True, True, {1})
        PubData.Ringeprogram = {New StructProgram With {.Programkode = "P001", .Programnavn = "Ringning",
                                .ProgramFunktion = {New StructProgramFunktion With {.Funktion = "B1", .Varighed = 60000}}}}
        ' The timer runs for the whole test, answering message boxes and queued dialogs as they
        ' appear.
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the timer keeps it from acting on forms opened by later tests.
        Ur.Stop()
    End Sub

    ''' <summary>
    ''' Message boxes come first and are always answered; other modal dialogs are handled only when
    ''' an action is queued, and otherwise stay open.
    ''' </summary>
    Private Sub LukDialog(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            ' The first run of digits in the text is taken as the message number; a text with no
            ' digits records 0.
            Dim Nr = Regex.Match(Medd.lblTekst.Text, "\d+")
            Meddelelser.Add(If(Nr.Success, CInt(Nr.Value), 0))
            Medd.btnKnap1.PerformClick()
            Return
        End If
        ' A modal, visible form that is not already being handled is the candidate for the next
        ' action.
        Dim Dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(D) D.Modal AndAlso D.Visible AndAlso Not IGang.Contains(D))
        If Dialog Is Nothing OrElse Handlinger.Count = 0 Then Return
        IGang.Add(Dialog)
        ' The action is dequeued before it runs, so one queued action handles exactly one dialog.
        Handlinger.Dequeue()(Dialog)
        IGang.Remove(Dialog)
    End Sub

    ' Viser dialogen, så dens Load kører, og giver den tilbage til testen.
    Private Shared Function Aaben(Of T As {Form, New})() As T
        ' Show rather than ShowDialog keeps the test in control, and DoEvents lets Load run before
        ' the form is returned.
        Dim F As New T
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    Private Function Fil(Navn As String) As String
        Dim Sti = Path.Combine(Mappe, Navn)
        ' The file's content is its own name, so a viewer showing the file also shows that name.
        File.WriteAllText(Sti, Navn)
        Return Sti
    End Function

    <Fact>
    Public Sub VisLog_NyesteFoerst_AfviserOmvendtPeriode()
        Skrivlog(1, "I", "Første linje")
        Skrivlog(2, "W", "Anden linje")
        Dim F = Aaben(Of frmVisLog)()
        ' The newer line must come after the header (index at least 1) and before the older line.
        Assert.InRange(F.rtxLog.Text.IndexOf("Anden linje"), 1, F.rtxLog.Text.IndexOf("Første linje"))
        ' Number, type and text each sit in their own tab-separated column.
        Assert.Contains(vbTab & "2" & vbTab & "W" & vbTab & "Anden linje", F.rtxLog.Text)

        ' A to-date two months back falls before the default from-date one month back, so the
        ' period is reversed.
        F.txtDatoTil.Text = Dato2ShortDateString(Now.AddMonths(-2))
        F.btnOpdater.PerformClick()
        Assert.Equal({3014}, Meddelelser)
        ' The rejected refresh leaves the earlier lines on screen.
        Assert.Contains("Anden linje", F.rtxLog.Text)
    End Sub

    <Fact>
    Public Sub TidlMelnovik_GoerDenValgteVersionAktuel_AfviserUgyldigDato()
        PubData.Bruger.Shortname = "Gammel"
        Assert.True(SkrivMelnovik())
        ' The pause gives the two saved versions different millisecond stamps in their file names.
        Threading.Thread.Sleep(20)
        PubData.Bruger.Shortname = "Ny"
        RegistrerRettelse(bmLogonNiveau.SuperBruger, "Navn")
        Assert.True(SkrivMelnovik())

        Dim F = Aaben(Of frmTidlMelnovik)()
        ' An unreadable date is rejected with message 4 before any list is built.
        F.txtDatoFra.Text = "xx"
        F.btnOpdater.PerformClick()
        Assert.Equal({4}, Meddelelser)
        F.txtDatoFra.Text = Dato2ShortDateString(Now)
        F.btnOpdater.PerformClick()
        Assert.Equal(2, F.livFiler.Items.Count)
        ' The newest version comes first and shows the change registered before the second save.
        Assert.Equal("Navn", F.livFiler.Items(0).SubItems(3).Text)
        F.livFiler.Items(1).Selected = True
        ' Choosing the older version asks for confirmation, message 334, which LukDialog answers
        ' with the first button.
        F.OK_Button.PerformClick()

        Assert.Equal(DialogResult.OK, F.DialogResult)
        Assert.Equal({4, 334}, Meddelelser)
        ' Restoring the older version leaves three Melnovik files on disk.
        Assert.Equal(3, Directory.GetFiles(Mappe, "Melnovik*.dat").Length)
        Assert.True(IndlaesMelnovikDat(""))
        Assert.Equal("Gammel", PubData.Bruger.Shortname)
    End Sub

    <Fact>
    Public Sub Vedligehold_SletterGamleFilerMenIkkeDenAktuelle_AfviserFremtidigDato()
        Dim GammelKonfig = Fil("Melnovik20000101000000000.dat")
        ' The current configuration is as old as the others but must survive the deletion.
        PubAktuelMelnovikFilnavn = Fil("Melnovik20000102000000000.dat")
        Dim GammelLog = Fil("DP200020000101000000000.log")
        ' A log stamped now is not before a from-date of today, so it is kept.
        Dim NyLog = Fil("DP2000" & Date2FilStr(Now) & ".log")

        Dim F = Aaben(Of frmVedligehold)()
        F.cbDP2000log.Checked = True
        ' A from-date of tomorrow is rejected with 3069, and nothing is deleted.
        F.txtDatoFra.Text = Dato2ShortDateString(Now.AddDays(1))
        F.OK_Button.PerformClick()
        Assert.Equal({3069}, Meddelelser)
        Assert.True(File.Exists(GammelKonfig))

        F.txtDatoFra.Text = Dato2ShortDateString(Now)
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        Assert.False(File.Exists(GammelKonfig))
        Assert.False(File.Exists(GammelLog))
        ' The current configuration is excluded by name, whatever its date.
        Assert.True(File.Exists(PubAktuelMelnovikFilnavn))
        Assert.True(File.Exists(NyLog))
    End Sub

    <Fact>
    Public Sub Inifil_SkriverIndstillingerne_AfviserTomDatamappe()
        PubIni.Inidir = Mappe
        PubIni.IniFilnavn = Path.Combine(Mappe, "Melnovik.ini")
        PubIni.OprettetAf = "Test"
        Dim F = Aaben(Of frmInifil)()
        ' An empty data folder gives message 7, and no ini file is written.
        F.txtDatadir.Text = ""
        F.OK_Button.PerformClick()
        Assert.Equal({7}, Meddelelser)
        Assert.False(File.Exists(PubIni.IniFilnavn))

        F.txtDatadir.Text = Mappe
        F.cboPorte.SelectedIndex = PorteTilBrugType.SpecifiedVidPid
        F.txtVidPid.Text = "0403,6001"
        F.cboCulture.SelectedItem = "da-DK"
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        Dim Ini = File.ReadAllText(PubIni.IniFilnavn)
        ' The data folder is written quoted, while the VID/PID pair is written as two bare fields.
        Assert.Contains("Datadir,""" & Mappe & """", Ini)
        Assert.Contains("Ports,5,", Ini)
        Assert.Contains("VidPid,0403,6001", Ini)
        Assert.Contains("Culture,""da-DK""", Ini)
    End Sub

    <Fact>
    Public Sub SendMail_AflevererMailMedKonfigurationen_AfviserManglendeAdresse()
        PubData.Bruger.Shortname = "Kirken"
        Assert.True(SkrivMelnovik())
        ' Afhentningsmappen fra testens App.config.
        Dim Afhentning = "/tmp/MelnovikTestMail"
        ' Files already in the pickup folder are counted first, so only the new mail is checked.
        Dim Foer = If(Directory.Exists(Afhentning), Directory.GetFiles(Afhentning).Length, 0)

        Dim F = Aaben(Of frmSendMail)()
        ' With no dealer address the form shows a message without a number, recorded as 0.
        F.OK_Button.PerformClick()
        Assert.Equal({0}, Meddelelser)

        PubData.Forhandler.Email = "forhandler@example.dk"
        F = Aaben(Of frmSendMail)()
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        ' The newest file by write time is taken as the mail just delivered.
        Dim Mails = New DirectoryInfo(Afhentning).GetFiles().OrderBy(Function(M) M.LastWriteTime).ToArray()
        Assert.Equal(Foer + 1, Mails.Length)
        Dim Mail = File.ReadAllText(Mails.Last.FullName)
        Assert.Contains("To: forhandler@example.dk", Mail)
        Assert.Contains(Path.GetFileName(PubAktuelMelnovikFilnavn), Mail)
    End Sub

    <Fact>
    Public Sub SDKort_SkriverOverfoerslen_AfviserManglendeMappe()
        Assert.True(SkrivMelnovik())
        Dim F = Aaben(Of frmSDKort)()
        ' A folder that does not exist is rejected with 3050.
        F.txtMappe.Text = Path.Combine(Mappe, "findes ikke")
        F.OK_Button.PerformClick()
        Assert.Equal({3050}, Meddelelser)

        F.txtMappe.Text = Directory.CreateDirectory(Path.Combine(Mappe, "SD")).FullName
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        Dim Data = File.ReadAllText(Path.Combine(Mappe, "SD", "DP2000.dat"))
        Dim Dat = Data.IndexOf(";[DAT;")
        ' The transfer file has a header before the ";[DAT;" marker.
        Assert.True(Dat > 0)
        ' The part before the marker holds no line feed.
        Assert.DoesNotContain(vbLf, Data.Substring(0, Dat))
        ' The current configuration follows the marker unchanged and is closed by "]".
        Assert.EndsWith(File.ReadAllText(PubAktuelMelnovikFilnavn) & "]", Data)
    End Sub

    <Fact>
    Public Sub TCPconfig_TesterOgGemmerAdressen_AfviserUgyldigAdresse()
        ' Port 0 lets the system choose a free port for the listener.
        Dim Lytter As New TcpListener(IPAddress.Loopback, 0)
        Lytter.Start()
        Dim F = Aaben(Of frmTCPconfig)()
        F.txtIP.Text = "300.1.1.1"
        F.OK_Button.PerformClick()
        ' An invalid address is caught before any connection, and the dialog stays open.
        Assert.Equal(Melnovik.My.Resources.commenumsgPing5, F.lblPingStatus.Text)
        Assert.Equal(DialogResult.None, F.DialogResult)

        F.txtIP.Text = "127.0.0.1"
        F.txtPort.Text = CStr(CType(Lytter.LocalEndpoint, IPEndPoint).Port)
        ' The test connection is made while the listener is still accepting.
        F.btnPing.PerformClick()
        Lytter.Stop()
        Assert.EndsWith(Melnovik.My.Resources.commenumsgPing3, F.lblPingStatus.Text)
        F.cbBrugTCP.Checked = True
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        ' Choosing TCP sets communication mode 2, and the address and port are saved into the
        ' configuration, which is read back to check them.
        Assert.Equal(2, PubCommunicationmode)
        Assert.True(IndlaesMelnovikDat(""))
        Assert.Equal("127.0.0.1", PubData.BellIP.BellIPaddress)
        Assert.Equal(F.txtPort.Text, PubData.BellIP.BellIPport)
    End Sub

    <Fact>
    Public Sub Status_ViserProgramOgBlokering_OgIngenForbindelse()
        ' The form is never shown; SaetStatusPaaSkaerm is called directly.
        Dim F As New frmStatus
        F.SaetStatusPaaSkaerm()
        Assert.StartsWith(Melnovik.My.Resources.statusOffline, F.rtxStatus.Text)

        PubOnline = True
        PubAktuelStatus.ErStatusModtaget = True
        PubAktuelStatus.AktuelProgramkode = "P001"
        PubAktuelStatus.AltBlokeret = True
        F.SaetStatusPaaSkaerm()
        Assert.Contains(Melnovik.My.Resources.statusIGangNu & " Ringning", F.rtxStatus.Text)
        Assert.Contains(Melnovik.My.Resources.statusAltStoppet, F.rtxStatus.Text)
        ' The shared status is reset, so other tests do not see a received status.
        PubAktuelStatus.ErStatusModtaget = False
    End Sub

    <Fact>
    Public Sub UdgangstestVis_ViserDenValgteOptagelse()
        ' A file stamped now falls inside the default period of the last month.
        Fil("Bellexit" & Date2FilStr(Now) & ".log")
        Dim Vist As String = Nothing
        ' VisFil opens frmVisFil modally; this action reads its text and closes it, so
        ' PerformClick returns.
        Handlinger.Enqueue(Sub(D)
                               Vist = CType(D, frmVisFil).rtxFil.Text
                               D.Close()
                           End Sub)
        Dim F = Aaben(Of frmUdgangstestVis)()
        Assert.Equal(1, F.livFiler.Items.Count)
        F.livFiler.Items(0).Selected = True
        F.OK_Button.PerformClick()
        Assert.Contains("Bellexit", Vist)
    End Sub

    <Fact>
    Public Sub UdgangstestIndspil_SkriverAabnOgLukFraMIDIenheden()
        ' MIDI-enhedens stand-in (stubs/winmm) giver hver 3 byte i dette rør som en MIDI-besked.
        Dim Roer = Path.Combine(Mappe, "midi-in")
        ' mkfifo creates a named pipe, which the MIDI input reads from through the variable set
        ' next.
        Process.Start("mkfifo", Roer).WaitForExit()
        Environment.SetEnvironmentVariable("MELNOVIK_MIDI_IN", Roer)
        Dim F = Aaben(Of frmUdgangstestIndspil)()
        ' Starting the recording creates the Bellexit log, which is then looked up by pattern.
        F.btnStart.PerformClick()
        ' Node 36 (udgang 01) til og fra. Åbnet til læsning og skrivning venter røret ikke på en læser.
        Using Skriv As New FileStream(Roer, FileMode.Open, FileAccess.ReadWrite)
            Skriv.Write({&H90, 36, 127, &H80, 36, 0}, 0, 6)
        End Using
        Dim Log = Directory.GetFiles(Mappe, "Bellexit*.log").Single
        Dim Frist = Date.Now.AddSeconds(10)
        ' The loop waits up to ten seconds for a header and two event lines, pumping messages so
        ' the form can handle input.
        Do Until File.ReadAllLines(Log).Length = 3 OrElse Date.Now > Frist
            Application.DoEvents()
        Loop
        F.Close()
        Dim Linjer = File.ReadAllLines(Log)
        Assert.Equal(3, Linjer.Length)
        ' The first event line starts with 0 and output 01, the second with 1 and output 01.
        Assert.StartsWith("0,01,0,", Linjer(1))
        Assert.StartsWith("1,01,1,", Linjer(2))
    End Sub

    <Fact>
    Public Sub Brugermenu_AabnerEditorOgGemmerFoerLuk()
        PubData.KonkretDatoprogram = {New StructKonkretDatoProgram With {.Dato = #12/24/2030#, .Tid = #4:00:00 PM#, .Programkode = "P001"}}
        Assert.True(SkrivMelnovik())
        Dim F = Aaben(Of FrmBrugermenu)()
        ' The calendar shows date, time, code and program name in tab-separated columns.
        Assert.Contains("24-12-2030" & vbTab & "16:00" & vbTab & "P001" & vbTab & "Ringning", F.rtxKalender.Text)

        ' The settings dialog, opened modally from the menu, is answered by setting the start
        ' status to yes and confirming.
        Handlinger.Enqueue(Sub(D)
                               CType(D, frmIndstilVisning).cboStartStatus.Text = Melnovik.My.Resources.genJa
                               CType(D, frmIndstilVisning).OK_Button.PerformClick()
                           End Sub)
        F.VisningToolStripMenuItem.PerformClick()
        Assert.Contains(Melnovik.My.Resources.umnuStartStatus & vbTab & Melnovik.My.Resources.genJa, F.rtxIndstillinger.Text)
        F.OK_Button.PerformClick()
        ' The first message on OK is 3101, answered with the first button before the form closes.
        Assert.Equal(3101, Meddelelser.First)
        Assert.Equal(DialogResult.OK, F.DialogResult)
        ' Reading the saved configuration back shows that the start status was stored.
        Assert.True(IndlaesMelnovikDat(""))
        Assert.True(PubData.Visning.StartStatus)
    End Sub

End Class
