Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' The dialogs of the online jobs (frmSetSer, frmIndstilTaarnur, frmNodetest, FrmProgressBar,
''' FrmOpstartDP2000) opened from frmControl's own menu items, with the link running against the
''' DP2000 stand-in on a free 127.0.0.1 port.
''' </summary>
Public Class OnlineFormTests
    Implements IDisposable

    ''' <summary>
    ''' This controller reports DP2050, matching PubData.HW.HWid, so connecting gives only the
    ''' upload-date warning 305.
    ''' </summary>
    Private ReadOnly Styring As New DP2000Stub.Styring("DP2050", "11.17.08", "1000000000000001", "")
    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private F As frmControl
    ' To ure: meddelelser besvares også, mens en dialog behandles.
    Private ReadOnly Ur As New Windows.Forms.Timer With {.Interval = 50}
    ''' <summary>
    ''' Behandl's actions can block while they wait in Vent. Ur keeps answering message boxes during
    ''' that wait, because both timers tick inside the nested DoEvents.
    ''' </summary>
    Private ReadOnly DialogUr As New Windows.Forms.Timer With {.Interval = 50}
    ' Numrene på de viste meddelelser; de besvares med første knap (OK/Ja).
    Private ReadOnly Meddelelser As New List(Of Integer)
    ' Hvad der gøres med de næste modale dialoger.
    Private ReadOnly Handlinger As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Dialogs whose action is still running; a nested DialogUr tick skips them, so one dialog
    ''' never receives a second action.
    ''' </summary>
    Private ReadOnly IGang As New HashSet(Of Form)

    ''' <summary>
    ''' Unlike LinkTests, the form, the synchronization context and both timers are set up here,
    ''' before any test code runs. The two functions AN50 and AN52, each with one stroke, are what
    ''' the note test and the keyboard play, and PLNOTE is enabled for this hardware.
    ''' </summary>
    Public Sub New()
        PubIni.Datafilsti = Mappe
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubAktuelDP2000Filnavn = Path.Combine(Mappe, "DP2000.dat")
        PubData = New ClassMelnovikfil With {.DataVersion = "01.00"}
        With PubData.HW
            .HWid = "DP2050"
            .SerialNumber = "1000000000000001"
            .CommVersion = 1
            .PLNOTE = True
            .MaxBytesKonfig = 9999999
            .SekunderMellemStatus = 3600
        End With
        Dim Slag = {New StructAFunkSlag With {.Puls = 100}}
        PubData.AFunktion = {New StructAFunktion With {.Funktion = "AN50", .Slag = Slag}, New StructAFunktion With {.Funktion = "AN52", .Slag = Slag}}
        PubData.BellIP.BellIPaddress = "127.0.0.1"
        PubData.BellIP.BellIPport = Styring.Start(0).ToString
        PubCommunicationmode = 2
        PubOnline = False
        PubOnlineSubStatus = bmOnlineSubstatus.AlleTransTilladt
        PubKommando = ""
        PubAktuelleDatoer.SidsteUpload = Nothing
        Assert.True(SkrivMelnovik())
        F = New frmControl
        F.IndsaetUdgange()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        AddHandler Ur.Tick, AddressOf Besvar
        AddHandler DialogUr.Tick, AddressOf Behandl
        Ur.Start()
        DialogUr.Start()
        F.TimerKommando.Enabled = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.TimerKommando.Enabled = False
        Ur.Dispose()
        DialogUr.Dispose()
        ' PubOnline is set True only for the CloseConnection call and reset afterwards, so the
        ' next test class starts offline.
        PubOnline = True
        F.CloseConnection("test")
        F.Dispose()
        PubOnline = False
        Styring.Stop()
    End Sub

    Private Sub Besvar(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            Meddelelser.Add(CInt(Regex.Match(Medd.lblTekst.Text, "\d+").Value))
            Medd.btnKnap1.PerformClick()
        End If
    End Sub

    Private Sub Behandl(sender As Object, e As EventArgs)
        ' Only a visible modal form that is not a message box and is not already being handled
        ' qualifies. Nothing is dequeued until both a dialog and an action exist, so each action
        ' is paired with the next such dialog.
        Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(D) D.Modal AndAlso D.Visible AndAlso Not TypeOf D Is frmMessagebox AndAlso Not IGang.Contains(D))
        If Dialog Is Nothing OrElse Handlinger.Count = 0 Then Return
        IGang.Add(Dialog)
        Handlinger.Dequeue()(Dialog)
        IGang.Remove(Dialog)
    End Sub

    ' Lader programmet arbejde, til Faerdig er sand.
    Private Shared Sub Vent(Faerdig As Func(Of Boolean))
        ' The loop pumps messages so timers, the background worker's completion and dialogs all
        ' make progress; after 40 seconds it fails the test.
        Dim Frist = Date.Now.AddSeconds(40)
        Do Until Faerdig()
            Application.DoEvents()
            Thread.Sleep(5)
            Assert.True(Date.Now < Frist, "timeout")
        Loop
    End Sub

    ' Til kommandokøen er tom og svaret behandlet.
    Private Sub Koer()
        ' Handlinger must also be empty, so a menu click whose dialog has not appeared yet does
        ' not count as finished.
        Vent(Function() PubKommando = "" AndAlso Not F.BackgroundWorker1.IsBusy AndAlso Handlinger.Count = 0)
    End Sub

    Private Sub Forbind()
        Assert.True(F.StartCOMVER("MANUEL"))
        Koer()
        Assert.True(PubOnline)
    End Sub

    Private Function Log() As String
        ' GDPLOG writes the controller's log into Mappe. Single works because each test reads the
        ' log at most once.
        Assert.Equal(0, F.IndlaegKommando("GDPLOG", False))
        Koer()
        Return File.ReadAllText(Directory.GetFiles(Mappe, "DP2000?????????????????.log").Single)
    End Function

    ' Uploaden: fremdriftsvinduet står fra CERASE, til DP2000 har svaret.
    Private Sub ForbindOgSend()
        Forbind()
        F.Upload()
        ' The progress window is already visible when Upload returns and is gone once the queue
        ' has drained.
        Assert.True(Fremdrift())
        Koer()
        Assert.False(Fremdrift())
        Assert.Equal({305, 309}, Meddelelser)
        Meddelelser.Clear()
    End Sub

    Private Shared Function Fremdrift() As Boolean
        Return Application.OpenForms.OfType(Of FrmProgressBar).Any(Function(P) P.Visible)
    End Function

    <Fact>
    Public Sub SetSer_SkriverTypeOgSerienrIDP2000_AfviserNulSerienr()
        Forbind()
        Handlinger.Enqueue(Sub(D)
                               Dim S = CType(D, frmSetSer)
                               Assert.Equal({"DP2050", "1000000000000001"}, {S.cboDP2000Type.Text, S.txtSerialNumber.Text})
                               ' The all-zero serial number is refused with 3070 and the dialog
                               ' stays open. The second OK with the new type, serial and extra
                               ' info sends them and gets 339.
                               S.txtSerialNumber.Text = "0000000000000000"
                               S.OK_Button.PerformClick()
                               S.cboDP2000Type.Text = "DP2040"
                               S.txtSerialNumber.Text = "2000000000000002"
                               S.txtEkstraInfo.Text = "Tårn"
                               S.OK_Button.PerformClick()
                           End Sub)
        F.IndsætTypeOgSerienrToolStripMenuItem.PerformClick()
        Koer()
        Assert.Equal({305, 3070, 339}, Meddelelser)

        ' After a reconnect the controller reports the new identity. The PC still expects DP2050,
        ' hence 302.
        F.StopToolStripMenuItem.PerformClick()
        Koer()
        Forbind()
        Assert.Equal({"DP2040", "2000000000000002", "Tårn"}, {PubAktuelDP2000.HWid, PubAktuelDP2000.SerialNumber, PubAktuelDP2000.EkstraInfo})
        Assert.Equal({305, 3070, 339, 302}, Meddelelser)
    End Sub

    <Fact>
    Public Sub Upload_UdenForbindelse_IntetFremdriftsvindue()
        ' Nothing listens on port 1, so the connect fails: 3550 twice, then 202, and no progress
        ' window is opened.
        PubData.BellIP.BellIPport = "1"
        F.Upload()
        Koer()
        Assert.False(Fremdrift())
        Assert.Equal({3550, 3550, 202}, Meddelelser)
    End Sub

    <Fact>
    Public Sub Taarnur_SaettesTilDenIndtastedeVisning_AfviserUgyldigTid()
        ForbindOgSend()
        Handlinger.Enqueue(Sub(D)
                               Dim T = CType(D, frmIndstilTaarnur)
                               ' BLKTWA skal være besvaret, før SETTWA kan lægges i kø.
                               Vent(Function() PubKommando = "" AndAlso Not F.BackgroundWorker1.IsBusy)
                               ' "25:00:00" is refused with 602 and the dialog stays open.
                               ' Day-month-year "02-01-2030" with "7.30" is accepted with message
                               ' 5 and stored in PubTowerClock.
                               T.txtTid.Text = "25:00:00"
                               T.OK_Button.PerformClick()
                               T.txtDato.Text = "02-01-2030"
                               T.txtTid.Text = "7.30"
                               T.OK_Button.PerformClick()
                           End Sub)
        F.SynkroniserTårnurDp2000ToolStripMenuItem.PerformClick()
        Koer()
        Assert.Equal({602, 5}, Meddelelser)
        Assert.Equal(New Date(2030, 1, 2, 7, 30, 0), PubTowerClock)

        ' A status read confirms that the controller now holds the entered tower time, with
        ' weekday 3.
        Assert.Equal(0, F.IndlaegKommando("GSTAT1", False))
        Koer()
        Assert.Equal(New Date(2030, 1, 2, 7, 30, 0), PubAktuelStatus.DP2000Tower)
        Assert.Equal(3, PubAktuelStatus.DP2000TowerWeekday)
    End Sub

    <Fact>
    Public Sub Nodetest_SlaarAlleNoderAnOgStopperKoncerten()
        ForbindOgSend()
        Handlinger.Enqueue(Sub(D)
                               Dim N = CType(D, frmNodetest)
                               ' The action waits until Play all is enabled and then until the
                               ' close button shows the genLuk text before closing. The log must
                               ' show PLSTRT 1, one PLNOTE per function, then PLSTRT 0, and the
                               ' substatus must be back to full access.
                               Vent(Function() N.btnSpilAlle.Enabled)
                               N.btnSpilAlle.PerformClick()
                               Vent(Function() N.btnLuk.Text = Melnovik.My.Resources.genLuk)
                               N.btnLuk.PerformClick()
                           End Sub)
        F.NodetestToolStripMenuItem.PerformClick()
        Koer()
        Assert.Equal(bmOnlineSubstatus.AlleTransTilladt, PubOnlineSubStatus)
        ' Each log line has two space-separated fields before the command.
        Assert.Matches("PLSTRT 1\s+\S+ \S+ PLNOTE AN50\s+\S+ \S+ PLNOTE AN52\s+\S+ \S+ PLSTRT 0", Log())
    End Sub

    <Fact>
    Public Sub KoncertKeyboard_PCTastaturSenderNodenSomPLNOTE()
        ForbindOgSend()
        ' The concert is started before the keyboard dialog opens; the last sound device and the
        ' play-with-display option are chosen.
        F.KoncertStartToolStripMenuItem.PerformClick()
        Koer()
        Handlinger.Enqueue(Sub(D)
                               Dim K = CType(D, frmKoncertKeyboard)
                               K.rbSpilKlokkermedVisning.Checked = True
                               K.lbLydenheder.SelectedIndex = K.lbLydenheder.Items.Count - 1
                               K.btnSpil.PerformClick()
                               ' Note 60 is pressed and must reach the log as PLNOTE AN50; the
                               ' one-second wait gives Timer1 time to queue it.
                               K.IndlaegNodetryk(60)
                               ' Timer1 sender noden til køen inden for et sekund.
                               Dim Til = Date.Now.AddSeconds(1)
                               Vent(Function() Date.Now > Til)
                               K.btnLuk.PerformClick()
                               K.btnLuk.PerformClick()
                           End Sub)
        F.KoncertSpilFrakeyboardToolStripMenuItem.PerformClick()
        ' The menu click above returns only after its modal dialog has been handled, so the
        ' concert is stopped after the note was queued.
        F.KoncertStopToolStripMenuItem.PerformClick()
        Koer()
        Assert.Matches("PLNOTE AN50\s+\S+ \S+ PLSTRT 0", Log())
    End Sub

    <Fact>
    Public Sub Nodetest_UdenNoder_3322()
        ForbindOgSend()
        ' With no bell functions the note test stops at 3322 and never starts a concert.
        PubData.AFunktion = {}
        F.NodetestToolStripMenuItem.PerformClick()
        Koer()
        Assert.Equal({3322}, Meddelelser)
        Assert.DoesNotContain("PLSTRT", Log())
    End Sub

    <Fact>
    Public Sub VisOpstart_ViserDP2000sLinjerOgLukkerPorten()
        ' En DP2000 der skriver sin opstart, når der forbindes.
        Dim Lytter As New TcpListener(IPAddress.Loopback, 0)
        Lytter.Start()
        Dim Lukket As Boolean = False
        Dim T As New Thread(Sub()
                                Dim Klient = Lytter.AcceptTcpClient()
                                Dim Opstart = Text.Encoding.ASCII.GetBytes("DP2000 starter" & vbCrLf & "Konfiguration OK" & vbCrLf)
                                Klient.GetStream().Write(Opstart, 0, Opstart.Length)
                                Lukket = Klient.GetStream().Read(New Byte(9) {}, 0, 10) = 0
                            End Sub) With {.IsBackground = True}
        T.Start()
        PubData.BellIP.BellIPport = CType(Lytter.LocalEndpoint, IPEndPoint).Port.ToString
        Dim Tekst As String = ""
        Handlinger.Enqueue(Sub(D)
                               Dim O = CType(D, FrmOpstartDP2000)
                               ' The dialog fills in as the lines arrive, so the action waits for
                               ' the last line before copying the text and confirming.
                               Vent(Function() O.rtxOpstart.Text.Contains("Konfiguration OK"))
                               Tekst = O.rtxOpstart.Text
                               O.OK_Button.PerformClick()
                           End Sub)
        F.VisOpstartAfDP2000ToolStripMenuItem.PerformClick()
        Koer()
        ' The text starts with "..." and each received line gets two fields and a tab in front of
        ' it. Join ensures the thread has finished before Lukket is read.
        Assert.Matches("\.\.\.\s+\S+ \S+\tDP2000 starter\s+\S+ \S+\tKonfiguration OK", Tekst)
        Assert.True(T.Join(5000))
        Assert.True(Lukket)
        Assert.Empty(Meddelelser)
    End Sub

End Class
