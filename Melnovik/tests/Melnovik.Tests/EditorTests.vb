Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' The dealer menu's editors frmTaarnur, frmRingeprogram, frmNodeFunktioner, frmPassword,
''' frmSendData and FrmRemote with frmRemoteDP433Tx, through their own forms: the change goes into
''' PubData, survives SkrivMelnovik and IndlaesMelnovikDat, and reaches DP2000.dat; and the
''' mistakes each one checks leave PubData alone.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own new folder under the temp path. The constructor points the
    ''' data folder, the log and DP2000.dat there, so saved configurations never mix between tests.
    ''' </summary>
    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ' Numrene på de viste meddelelser (-1 for en MsgBox); de lukkes med første knap.
    Private ReadOnly Meddelelser As New List(Of Integer)
    ' Hvad der gøres med den næste anden dialog, fx frmRemoteDP433Tx.
    Private ReadOnly Handlinger As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Holds the dialogs already handed to a queued action. LukDialog skips them, so a later tick
    ''' cannot close a dialog while its action is still working in it. The FormClosed handler added
    ''' in LukDialog removes each one again.
    ''' </summary>
    Private ReadOnly IGang As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, and only while messages are pumped, for
    ''' example by DoEvents or a modal loop. Every message or dialog shown during a PerformClick is
    ''' therefore seen and closed 50 ms later, and the call then returns.
    ''' </summary>
    Private ReadOnly Ur As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Every test starts from the same global state: a dealer login with function F, offline, and a
    ''' DP2050 with three outputs. It has two bell functions: B1, mapped to output 1 with duration
    ''' 0, and B2, mapped to output 2 with 4000 ms.
    ''' </summary>
    Public Sub New()
        PubIni.Datafilsti = Mappe
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubAktuelDP2000Filnavn = Path.Combine(Mappe, "DP2000.dat")
        PubLogonNiveau = bmLogonNiveau.Forhandler
        PubLoginFunktion = "F"
        PubCommunicationmode = 1
        PubOnline = False
        PubAktuelleDatoer = New StructDatoer
        ' ReDim to -1 leaves an empty array rather than Nothing.
        ReDim PubAktuelleRettelser(-1)
        ' DP2050 har tårnur, klokkespil og kalender; ingen kalender sendes (TilDP2000 = 0).
        PubData = New ClassMelnovikfil With {.DataVersion = "01.00"}
        PubData.HW.HWid = "DP2050"
        PubData.BellIP.BellIPaddress = "127.0.0.1"
        ' The three outputs are numbered 1 to 3. The tests show that output combo index 1 is saved
        ' as output "2" and index 2 as "03", so index n stands for output n+1.
        PubData.HW.Udgang = {1, 2, 3}.Select(Function(N) New StructUdgang With {.Nr = N, .Navn = "Udg" & N}).ToArray()
        PubData.OpdaterFunktion("B1", "Klokke 1", 0, True, True, {1})
        PubData.OpdaterFunktion("B2", "Klokke 2", 4000, False, True, {2})
        ' The timer runs for the whole life of the instance. It has to run before any editor
        ' opens, because a rejection can show a message inside the first PerformClick.
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    ''' <summary>
    ''' Stopping the timer keeps this instance's ticks from touching forms opened by later tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ur.Stop()
    End Sub

    ''' <summary>
    ''' Each tick handles at most one dialog, and a frmMessagebox goes first. Any other visible
    ''' modal form not in IGang is either closed (recorded as -1) when no action is queued, or
    ''' handed to the next queued action.
    ''' </summary>
    Private Sub LukDialog(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            ' The number of the message is the first run of digits in its text; for a text reading
            ' "2027 ..." that is 2027. This number is what the tests compare against their
            ' expected lists.
            Meddelelser.Add(CInt(Regex.Match(Medd.lblTekst.Text, "\d+").Value))
            Medd.btnKnap1.PerformClick()
            Return
        End If
        ' Modal is true only for forms shown with ShowDialog. The editors opened by Aaben with
        ' Show are therefore never closed here.
        Dim Dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(D) D.Modal AndAlso D.Visible AndAlso Not IGang.Contains(D))
        If Dialog Is Nothing Then Return
        ' With no queued action, the dialog is just closed. Close on a modal form ends its
        ' ShowDialog, so the code that opened it goes on.
        If Handlinger.Count = 0 Then
            Meddelelser.Add(-1)
            Dialog.Close()
            Return
        End If
        ' Handlingen kører fra beskedløkken, så dens egne meddelelser kan lukkes af næste tik.
        Dim Handling = Handlinger.Dequeue()
        ' The dialog is added to IGang before the action is posted, so the next tick cannot pick
        ' the same dialog again before the action starts.
        IGang.Add(Dialog)
        AddHandler Dialog.FormClosed, Sub() IGang.Remove(Dialog)
        ' BeginInvoke posts the action and returns at once. The tick ends before the action's
        ' clicks start any nested modal loop.
        Dialog.BeginInvoke(Sub() Handling(Dialog))
    End Sub

    ' Viser editoren, så dens Load kører, og giver den tilbage til testen.
    Private Shared Function Aaben(Of T As {Form, New})() As T
        ' Show opens the editor without a modal loop. DoEvents then processes the pending
        ' messages, including Load, so the controls hold PubData's values before the test changes
        ' them.
        Dim F As New T
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ' Gem og ny start: konfigurationen skrives og læses igen, og DP2000.dat dannes.
    Private Function GemOgGenstart() As String
        ' The order is needed. The configuration is written, then read back into PubData, and
        ' DP2000.dat is built from what was read. The assertions after it therefore check what
        ' survives a restart, not just what the form put in memory.
        Assert.True(SkrivMelnovik())
        Assert.True(IndlaesMelnovikDat(""))
        Assert.True(SkrivDP2000dat())
        ' The whole DP2000.dat text is returned for the Contains checks on its records.
        Return File.ReadAllText(PubAktuelDP2000Filnavn)
    End Function

    <Fact>
    Public Sub Taarnur_GemmerUrOgPulserne_AfviserPulsUdenforGraense()
        Dim F = Aaben(Of frmTaarnur)()
        F.cboTaarnurFindes.Text = Melnovik.My.Resources.genJa
        ' A step pulse of 0 is rejected with message 2. TaarnurFindes stays False from the
        ' constructor, which shows that nothing reached PubData.
        F.txtStepPuls.Text = "0"
        F.OK_Button.PerformClick()
        Assert.Equal({2}, Meddelelser)
        Assert.False(PubData.Taarnur.TaarnurFindes)

        F.txtStepPuls.Text = "500"
        F.txtMinPause.Text = "200"
        F.cboFrekvens.SelectedIndex = 2
        ' 01:30:00 is 1.5 hours, which is stored as 5400000 ms and written as 013000000 in the TC
        ' record.
        F.txtMaxVent.Text = "01:30:00"
        F.cboSekundVisning.Text = Melnovik.My.Resources.genJa
        F.txtPulsA.Text = "Puls A"
        F.txtPulsB.Text = "Puls B"
        ' Pulse A on index 1 is saved as output "2" for MA, and pulse B on index 2 appears as 03
        ' in MB's MAP record.
        F.cboPulsAUdgang.SelectedIndex = 1
        F.cboPulsBUdgang.SelectedIndex = 2
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        Dim DP2000 = GemOgGenstart()
        Assert.True(PubData.Taarnur.TaarnurFindes)
        Assert.Equal(2, PubData.Taarnur.Frekvens)
        Assert.Equal(5400000, PubData.Taarnur.MaxVentHvisUrForanRTC)
        Assert.True(PubData.Taarnur.UrHarSekundVisning)
        ' The pulse names become the names of functions MA and MB, and the step pulse of 500
        ' becomes MB's duration.
        Assert.Equal("Puls B", PubData.GetFunktionsnavn("MB"))
        Assert.Equal("2", PubData.GetFunktionsmap("MA"))
        Assert.Equal(500, PubData.GetFunktionsVarighed("MB"))
        Assert.Contains(";[TC;500;200;2;013000000]", DP2000)
        Assert.Contains(";[MAP;MB;03]", DP2000)

        ' Uret kan ikke fjernes, mens et ringeprogram bruger MB.
        PubData.Ringeprogram = {New StructProgram With {.Programkode = "P001", .Programnavn = "Ur",
                                .ProgramFunktion = {New StructProgramFunktion With {.Funktion = "MB"}}}}
        F = Aaben(Of frmTaarnur)()
        F.cboTaarnurFindes.Text = Melnovik.My.Resources.genNej
        F.OK_Button.PerformClick()
        ' The message list keeps the 2 from the first attempt; 2027 is the refusal to remove the
        ' clock.
        Assert.Equal({2, 2027}, Meddelelser)
        Assert.True(PubData.Taarnur.TaarnurFindes)
        ' The editor was opened with Show and not as a dialog, so the test closes it itself.
        F.Close()
    End Sub

    ' Tilføjer et program med to funktioner i frmRingeprogram, der er i listevisning.
    Private Shared Sub NytProgram(F As frmRingeprogram, Kode As String, Navn As String, ParamArray Funktioner() As String)
        F.btnAdd.PerformClick()
        F.txtProgram.Text = Kode
        F.txtNavn.Text = Navn
        F.txtSortering.Text = "1"
        F.livFunktioner.Items.Clear()
        For Each Funk In Funktioner
            Dim Del = Funk.Split("|"c)
            F.txtStarttid.Text = Del(0)
            F.txtFunkVarighed.Text = Del(1)
            F.cboFunktion.Text = Del(2) & " " & PubData.GetFunktionsnavn(Del(2))
            F.btnFunkNy.PerformClick()
        Next
        F.OK_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub Ringeprogram_ToProgrammerMedFunktioner_AfviserFejlOgSletningAfBrugtProgram()
        Dim F = Aaben(Of frmRingeprogram)()
        ' En B1 uden varighed og en kode der begynder med C afvises; programmet er ikke gemt.
        NytProgram(F, "P001", "Morgen", "00:00:00|00:00:00|B1")
        ' One rejected attempt gives both 2163 and 2162, in that order.
        Assert.Equal({2163, 2162}, Meddelelser)
        ' Cancel drops the rejected entry. The count of 2 below shows that neither rejected
        ' program was added.
        F.Cancel_Button.PerformClick()
        NytProgram(F, "C001", "Morgen", "00:00:00|00:01:00|B1")
        Assert.Equal({2163, 2162, 2160}, Meddelelser)
        F.Cancel_Button.PerformClick()

        ' B2 is entered first with start 10 s and no duration, and is then stored after B1. Taking
        ' B2's own 4 s, it ends at 14 s while B1 ends at 60 s, so the program lasts 60000 ms.
        NytProgram(F, "P001", "Morgen", "00:00:10|00:00:00|B2", "00:00:00|00:01:00|B1")
        ' Here the entered 30 s is used for B2 rather than its 4 s, which gives 30000.
        NytProgram(F, "P002", "Aften", "00:00:00|00:00:30|B2")
        Assert.Equal(2, F.livProgrammer.Items.Count)
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        Dim DP2000 = GemOgGenstart()
        Assert.Equal({"P001", "P002"}, PubData.Ringeprogram.Select(Function(P) P.Programkode).ToArray())
        ' Funktionerne står i starttidens orden; B2 varer sine egne 4 s.
        Assert.Equal({"B1", "B2"}, PubData.Ringeprogram(0).ProgramFunktion.Select(Function(P) P.Funktion).ToArray())
        Assert.Equal(60000, PubData.Ringeprogram(0).Varighed)
        Assert.Equal(30000, PubData.Ringeprogram(1).Varighed)
        Assert.Contains(";[PGM;P002;B2;", DP2000)

        ' Et program i kalenderen kan ikke slettes.
        PubData.FasteUgeProgrammer = {New StructFasteUgeProgram With {.Programkode = "P002"}}
        F = Aaben(Of frmRingeprogram)()
        F.livProgrammer.Items(1).Selected = True
        F.btnDelete.PerformClick()
        ' Last is used because the list still holds the messages from the earlier attempts.
        Assert.Equal(3201, Meddelelser.Last)
        Assert.Equal(2, F.livProgrammer.Items.Count)
        F.Close()
    End Sub

    ' Tilføjer en node i frmNodeFunktioner.
    Private Shared Sub NyNode(F As frmNodeFunktioner, Node As String, Puls As String, Udgang As Integer)
        F.btnAdd.PerformClick()
        F.cboNode.Text = Node
        F.txtForsinkelse.Text = "10"
        F.txtPuls.Text = Puls
        F.txtPause.Text = "0"
        F.cboUdgang.SelectedIndex = Udgang
        F.OK_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub NodeFunktioner_ToNoderIStigendeOrden_AfviserDobbeltNodeOgSletningAfSpilletNode()
        ' A1 is an existing controlled function that is not a node. It keeps first place when the
        ' nodes are appended, and it is not listed in the node view.
        PubData.AFunktion = {New StructAFunktion With {.Funktion = "A1", .Gentagelsesantal = 1, .Slag = {New StructAFunkSlag With {.Puls = 100}}}}
        PubData.OpdaterFunktion("A1", "Styret", 100, False, True, {3})
        Dim F = Aaben(Of frmNodeFunktioner)()
        Assert.Equal(0, F.livNoder.Items.Count)
        NyNode(F, "5D", "80", 1)
        NyNode(F, "5C", "90", 2)
        ' Entering node 5D a second time is refused with 2022. Cancel leaves that entry, and OK
        ' then saves the two accepted nodes.
        NyNode(F, "5D", "80", 0)
        Assert.Equal({2022}, Meddelelser)
        F.Cancel_Button.PerformClick()
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        Dim DP2000 = GemOgGenstart()
        ' The nodes are stored in ascending order, not in the order entered. AN50 carries the
        ' pulse of 90 from 5C, and AN52 has output "2" from 5D's index 1.
        Assert.Equal({"A1", "AN50", "AN52"}, PubData.AFunktion.Select(Function(A) A.Funktion).ToArray())
        Assert.False(PubData.Funktionsnavn(PubData.GetFunktionIndex("AN50")).IndgaaIProgram)
        ' The duration adds the delay, pulse and pause: 10 + 90 + 0 = 100.
        Assert.Equal(100, PubData.GetFunktionsVarighed("AN50"))
        Assert.Equal("2", PubData.GetFunktionsmap("AN52"))
        Assert.Contains(";[AN50;1;90;10;0]", DP2000)

        ' En node som et klokkespil spiller, slettes ikke.
        PubData.Klokkespil = {New StructKlokkespil With {.Programkode = "C001", .KlokkespilFunktion = {New StructKlokkespilFunktion With {.Funktion = "AN52"}}}}
        F = Aaben(Of frmNodeFunktioner)()
        F.livNoder.Items(1).Selected = True
        F.btnDelete.PerformClick()
        Assert.Equal({2022, -1}, Meddelelser)
        Assert.Equal(2, F.livNoder.Items.Count)
        F.Close()
    End Sub

    ' frmAFunktioner: a new controlled function keeps its strokes and their outputs; one with no
    ' strokes is listed and saved without outputs.
    <Fact>
    Public Sub StyredeFunktioner_SlagOgUdgangeGemmes_UdenSlagIngenUdgange()
        ' A3 is added with no strokes and A2 with one stroke. The list shows A2 first, with output
        ' "02", and A3 with an empty output column.
        Dim F = Aaben(Of frmAFunktioner)()
        F.btnAdd.PerformClick()
        F.txtFunktion.Text = "A3"
        F.txtNavn.Text = "Tom"
        F.txtGentagelse.Text = "1"
        F.OK_Button.PerformClick()
        F.btnAdd.PerformClick()
        F.txtFunktion.Text = "A2"
        F.txtNavn.Text = "Styret"
        F.txtGentagelse.Text = "2"
        F.txtForsink1.Text = "100"
        F.txtPuls1.Text = "200"
        F.txtPause1.Text = "300"
        F.cboUdgang1.SelectedIndex = 1
        F.OK_Button.PerformClick()
        Assert.Equal({"02", ""}, F.livFunktioner.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(2).Text).ToArray())
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)
        Assert.Empty(Meddelelser)
        ' The duration is the repetition count times the sum of the stroke's delay, pulse and
        ' pause: 2 × (100 + 200 + 300) = 1200.
        Assert.Equal(1200, PubData.GetFunktionsVarighed("A2"))
        Assert.Equal({"2", ""}, {PubData.GetFunktionsmap("A2"), PubData.GetFunktionsmap("A3")})
    End Sub

    <Fact>
    Public Sub Password_GemmesKrypteretForForhandlerOgBruger_AfviserForskelligeIndtastninger()
        Dim F = Aaben(Of frmPassword)()
        F.txtNytPW.Text = "Hemmelig1"
        F.txtGentagPW.Text = "Hemmelig2"
        ' Different entries are refused with 2150, and the dealer password is still Nothing.
        F.OK_Button.PerformClick()
        Assert.Equal({2150}, Meddelelser)
        Assert.Null(PubData.PW.Forhandler)
        F.txtGentagPW.Text = "Hemmelig1"
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        ' The login function decides which password the form sets: F sets the dealer's and K the
        ' user's.
        PubLoginFunktion = "K"
        F = Aaben(Of frmPassword)()
        F.txtNytPW.Text = "Bruger7"
        F.txtGentagPW.Text = "Bruger7"
        F.OK_Button.PerformClick()

        GemOgGenstart()
        ' The password is stored encrypted with KrypterPW, keyed by the login function that set
        ' it.
        Assert.Equal(KrypterPW("Hemmelig1", "F"), PubData.PW.Forhandler)
        Assert.Equal(KrypterPW("Bruger7", "K"), PubData.PW.Bruger)
    End Sub

    <Fact>
    Public Sub SendData_GemmerHWFelterne_AfviserVaerdiUdenforGraense()
        Dim F = Aaben(Of frmSendData)()
        ' A value of 0 is refused with 2. MaxBlockWrite staying 0 shows that none of the HW fields
        ' were taken.
        F.txtMaxPortWrite.Text = "0"
        F.OK_Button.PerformClick()
        Assert.Equal({2}, Meddelelser)
        Assert.Equal(0, PubData.HW.MaxBlockWrite)

        F.txtMaxPortWrite.Text = "40"
        F.txtMaxBlockWrite.Text = "45"
        F.txtMaxBytesKonfig.Text = "20000"
        F.txtPauseEfterCFWRIT.Text = "3000"
        ' Combo index 1 is stored as CommVersion 1, and "yes" for sending zeros is stored as the
        ' number 1.
        F.cboCommVersion.SelectedIndex = 1
        F.cboCRCErrorSound.Text = Melnovik.My.Resources.genJa
        F.cboMedsendNuller.Text = Melnovik.My.Resources.genJa
        F.cboFlereUdgange.Text = Melnovik.My.Resources.genJa
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        GemOgGenstart()
        Assert.Equal({40, 45, 20000, 3000, 1, 1}, {PubData.HW.MaxPortWrite, PubData.HW.MaxBlockWrite, PubData.HW.MaxBytesKonfig,
                                                    PubData.HW.PauseEfterCFWRIT, PubData.HW.CommVersion, PubData.HW.MedsendNullerIPGM})
        Assert.True(PubData.HW.CRCErrorSound)
        ' The several-outputs choice is stored in DataIndhold, not in HW.
        Assert.True(PubData.DataIndhold.FlereUdgangeAfunktioner)
    End Sub

    <Fact>
    Public Sub Remote_KanalerOgKnapnavne_AfviserTomtNavnOgSletterRemote()
        PubData.Ringeprogram = {"P001", "P002"}.Select(Function(K) New StructProgram With {.Programkode = K, .Programnavn = "Pgm " & K,
                                .ProgramFunktion = {New StructProgramFunktion With {.Funktion = "B2"}}}).ToArray()
        Dim F = Aaben(Of FrmRemote)()
        ' The action is for the frmRemoteDP433Tx dialog that btnDP433Tx opens. The empty name is
        ' refused with message 7, which the next tick closes, and the second OK closes the dialog.
        Handlinger.Enqueue(Sub(D)
                               Dim R = CType(D, frmRemoteDP433Tx)
                               R.txtRemoteNavn.Text = ""
                               R.cboChan1.Text = "P002 Pgm P002"
                               R.cboChan3.Text = "P001 Pgm P001"
                               R.OK_Button.PerformClick()
                               R.txtRemoteNavn.Text = "Kirkens"
                               R.OK_Button.PerformClick()
                           End Sub)
        ' PerformClick only returns after the modal dialog closes, so the action has already run
        ' when the assertion below checks the messages.
        F.btnDP433Tx.PerformClick()
        Assert.Equal({7}, Meddelelser)
        ' The name typed goes to the selected key. Items 0 and 11 are saved as PubBtnNames 1 and
        ' 12.
        F.livKnapper.Items(0).Selected = True
        F.txtKnapnavn.Text = "Morgen"
        F.livKnapper.Items(11).Selected = True
        F.txtKnapnavn.Text = "Aften"
        F.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, F.DialogResult)

        ' Forhandlermenuens tekst viser navnet og lader det være.
        Using M As New frmForhandlerMenu
            ' The configuration text is built from PubData before the save, so it already contains
            ' the remote's name.
            M.Dan_Konfig_Haandterminal()
            Assert.Contains("Kirkens", M.rtxKonfiguration.Text)
        End Using
        Dim DP2000 = GemOgGenstart()
        Assert.Equal("Kirkens", PubData.Remote(0).Navn)
        ' P001 sits on channel 3 of the only remote, and the call gives 0.
        Assert.Equal(0, PubData.BrugesProgramIRemote("P001"))
        Assert.Equal({"Morgen", "Aften"}, {PubBtnNames(1), PubBtnNames(12)})
        ' The REM record lists the channels in order: P002 on channel 1, channel 2 empty, and P001
        ' on channel 3.
        Assert.Contains(";[REM;DP433Tx;P002;;P001;;;]", DP2000)

        F = Aaben(Of FrmRemote)()
        F.livRemotes.Items(0).Selected = True
        F.btnSlet.PerformClick()
        F.OK_Button.PerformClick()
        ' With its only remote deleted, Remote is Nothing and not an empty array.
        Assert.Null(PubData.Remote)
    End Sub

    ' frmKlokkespilRaekkefoelge: the moved row's order survives a new start, also for a
    ' carillon without notes (read back as an empty note list).
    <Fact>
    Public Sub KlokkespilRaekkefoelge_FlytNedBytterOrdenen_SpilUdenNoderLaesesIgen()
        ' The two carillons have empty note arrays. Saving and reading them first makes the form
        ' show what came back from a restart.
        PubData.Klokkespil = {New StructKlokkespil With {.Programkode = "C001", .Programnavn = "Et", .Sortnr = 1, .KlokkespilFunktion = {}},
                              New StructKlokkespil With {.Programkode = "C002", .Programnavn = "To", .Sortnr = 2, .KlokkespilFunktion = {}}}
        GemOgGenstart()
        Dim F = Aaben(Of frmKlokkespilRaekkefoelge)()
        Assert.Equal({"C001", "C002"}, F.livProgrammer.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray())
        F.livProgrammer.Items(0).Selected = True
        ' Moving the first row down swaps the Sortnr values. The array keeps C001 then C002, so
        ' the values read back are 2 and 1.
        F.btnFlytNed.PerformClick()
        F.OK_Button.PerformClick()

        GemOgGenstart()
        Assert.Equal({2, 1}, PubData.Klokkespil.Select(Function(K) K.Sortnr).ToArray())
        ' GetLength(0) = 0 shows that a carillon without notes is read back as an empty array.
        Assert.Equal({0, 0}, PubData.Klokkespil.Select(Function(K) K.KlokkespilFunktion.GetLength(0)).ToArray())
    End Sub

    ' frmFlereDP2000, shown modal as the File menu does: OK creates, renames and deletes the
    ' folders beside the data folder; Annuller during an edit leaves the dialog open.
    <Fact>
    Public Sub FlereDP2000_OpretterOmdoeberOgSletterMapper_AnnullerIRedigeringLukkerIkke()
        ' The data folder becomes Standard. Kapel, Gammel and Kor (which holds a file) are placed
        ' beside it, so the renames and the delete work on folders beside the data folder.
        PubIni.Datafilsti = Directory.CreateDirectory(Path.Combine(Mappe, "Standard")).FullName
        Directory.CreateDirectory(Path.Combine(Mappe, "Kapel"))
        Directory.CreateDirectory(Path.Combine(Mappe, "Gammel"))
        File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(Mappe, "Kor")).FullName, "Kor.txt"), "")
        Dim StodAaben As Boolean
        Handlinger.Enqueue(Sub(D)
                               Dim F = CType(D, frmFlereDP2000)
                               Dim Vaelg = Sub(Navn As String) F.livKonfig.Items.Cast(Of ListViewItem).First(Function(I) I.Text = Navn).Selected = True
                               ' Cancel during this add must only end the edit. StodAaben records
                               ' whether the dialog was still visible after the message loop had a
                               ' turn.
                               F.btnAdd.PerformClick()
                               F.Cancel_Button.PerformClick()
                               ' Resten efter en tur gennem beskedløkken, som ville lukke dialogen.
                               F.BeginInvoke(Sub()
                                                 StodAaben = F.Visible
                                                 ' Standard is also the data folder's own name. The
                                                 ' three recorded messages come from this whole
                                                 ' sequence.
                                                 For Each Navn In {"Kirke2", "Standard"}
                                                     F.btnAdd.PerformClick()
                                                     F.txtNavn.Text = Navn
                                                     F.OK_Button.PerformClick()
                                                 Next
                                                 F.Cancel_Button.PerformClick()
                                                 Vaelg("Kapel")
                                                 F.btnModify.PerformClick()
                                                 F.txtNavn.Text = "Kapellet"
                                                 F.OK_Button.PerformClick()
                                                 ' Kor tager Kapels gamle navn.
                                                 Vaelg("Kor")
                                                 F.btnModify.PerformClick()
                                                 F.txtNavn.Text = "Kapel"
                                                 F.OK_Button.PerformClick()
                                                 Vaelg("Gammel")
                                                 F.btnDelete.PerformClick()
                                                 F.OK_Button.PerformClick()
                                             End Sub)
                           End Sub)
        ' ShowDialog starts the modal loop. The timer finds this form as a modal dialog and runs
        ' the queued action, and ShowDialog gives OK after the final click.
        Assert.Equal(DialogResult.OK, New frmFlereDP2000().ShowDialog())
        Assert.True(StodAaben)
        Assert.Equal({3147, 3140, 3143}, Meddelelser)
        Assert.True(File.Exists(Path.Combine(Mappe, "Kapel", "Kor.txt")))
        ' Gammel is gone, and no second Standard folder was made.
        Assert.Equal({"Kapel", "Kapellet", "Kirke2", "Standard"}, Directory.GetDirectories(Mappe).Select(Function(M) Path.GetFileName(M)).OrderBy(Function(M) M).ToArray())
    End Sub

    ' FrmKalenderKonkret: en linje med samme dato, tid og program afvises, og Gem med overlap
    ' lader vinduet stå, til overlappet er rettet.
    <Fact>
    Public Sub KonkreteDatoer_DobbeltLinjeAfvises_OverlapGemmesIkke()
        ' The program lasts 60 s, so a start at 10:00:00 runs to 10:01:00.
        PubData.Ringeprogram = {New StructProgram With {.Programkode = "P001", .Programnavn = "Ringning", .Varighed = 60000,
                                .ProgramFunktion = {New StructProgramFunktion With {.Funktion = "B1"}}}}
        Dim F = Aaben(Of FrmKalenderKonkret)()
        ' Both lines are dated today. The second 10:00:00 repeats the first and is refused with
        ' 2100, while 10:00:30 is accepted but falls inside the first line's minute.
        For Each Tid In {"10:00:00", "10:00:00", "10:00:30"}
            F.btnAdd.PerformClick()
            F.txtDatoFra.Text = Dato2ShortDateString(HentNu())
            F.txtTid.Text = Tid
            F.OK_Button.PerformClick()
        Next
        Assert.Equal(2, F.livProgrammer.Items.Count)
        ' Gem refuses to save the overlap with 3015, and the form is not disposed.
        F.BtnGem.PerformClick()
        Assert.Equal({2100, 3015}, Meddelelser)
        Assert.False(F.IsDisposed)

        ' After one line is deleted no overlap is left, so Gem saves and closes the form.
        F.btnDelete.PerformClick()
        F.BtnGem.PerformClick()
        Assert.True(F.IsDisposed)
        Assert.Equal("P001", PubData.KonkretDatoprogram.Single().Programkode)
    End Sub

    ' frmTimeslag: navnene gemmes, som de er skrevet, også når de ligner tal.
    <Fact>
    Public Sub Timeslag_NavneGemmesSomSkrevet()
        Dim F = Aaben(Of frmTimeslag)()
        F.cboTimeslagFindes.Text = Melnovik.My.Resources.genJa
        ' All eight quarter-hour and hour pulses are set to 100 before OK.
        For Each Puls In {F.txtKvarterslagPuls00, F.txtKvarterslagPuls15, F.txtKvarterslagPuls30, F.txtKvarterslagPuls45,
                          F.txtTimeslagPuls00, F.txtTimeslagPuls15, F.txtTimeslagPuls30, F.txtTimeslagPuls45}
            Puls.Text = "100"
        Next
        ' Select gives the box focus before its text changes, as it would have when a user types
        ' there.
        F.txtNavn00.Select()
        F.txtNavn00.Text = "00"
        F.OK_Button.PerformClick()
        ' "00" looks like a number but is kept as the text entered.
        Assert.Equal("00", PubData.GetFunktionsnavn("H00"))
    End Sub

End Class
