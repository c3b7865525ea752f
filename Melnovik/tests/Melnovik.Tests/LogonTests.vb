Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Logon og passwords gennem frmLogon's egen OK: forkert password og for mange forsøg,
''' Demo med nyt password i frmPassword, dagspasswords, et gemt forhandlerpassword ved næste start;
''' frmDagsPW; KrypterPW og dagspasswords; demo-reglen i ErFunkTilladt.
''' </summary>
Public Class LogonTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh temp folder per test instance, used as the data path, so saved configuration files
    ''' do not leak between tests.
    ''' </summary>
    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ' Numrene på de viste meddelelser (0 uden nummer); de besvares med første knap.
    Private ReadOnly Meddelelser As New List(Of Integer)
    ' Det password, der tastes (to gange) i frmPassword, når den vises.
    Private NytPW As String = ""
    ''' <summary>
    ''' Ticks only while the thread pumps messages. That happens inside the modal message boxes and
    ''' frmPassword opened by PerformClick, and in Application.DoEvents.
    ''' </summary>
    Private ReadOnly Ur As New Timer With {.Interval = 50}

    ''' <summary>
    ''' The logon state is reset because these globals are shared with the other test classes. The
    ''' standard model configuration is loaded from the test output folder, and the installation
    ''' code "KIRKE" is what the day and month passwords are derived from.
    ''' </summary>
    Public Sub New()
        PubIni.Datafilsti = Mappe
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubAktuelMelnovikFilnavn = ""
        PubLogonNiveau = bmLogonNiveau.IngenLogon
        PubOnline = False
        PubAktuelleDatoer = New StructDatoer
        ' An upper bound of -1 leaves PubAktuelleRettelser as an empty array.
        ReDim PubAktuelleRettelser(-1)
        ' Modellens konfiguration, med en installationskode.
        IndlaesMelnovikDat(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Model", "Melnovik_Standard.dat"))
        PubData.HW.Installationskode = "KIRKE"
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ur.Stop()
    End Sub

    ''' <summary>
    ''' Message boxes are handled first: a number is recorded, or 0 when the text has no digits, and
    ''' the first button is clicked. Otherwise a visible frmPassword gets NytPW in both fields and
    ''' is confirmed.
    ''' </summary>
    Private Sub LukDialog(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            Dim Nr = Regex.Match(Medd.lblTekst.Text, "\d+")
            Meddelelser.Add(If(Nr.Success, CInt(Nr.Value), 0))
            Medd.btnKnap1.PerformClick()
            Return
        End If
        Dim P = Application.OpenForms.OfType(Of frmPassword).FirstOrDefault(Function(D) D.Visible)
        If P IsNot Nothing Then
            P.txtNytPW.Text = NytPW
            P.txtGentagPW.Text = NytPW
            P.OK_Button.PerformClick()
        End If
    End Sub

    ' Viser logonvinduet, så dens Load kører, og trykker OK med passwordet.
    Private Shared Function LogPaa(Password As String, Optional Forhandler As Boolean = False) As frmLogon
        Dim F As New frmLogon
        F.Show()
        Application.DoEvents()
        If Forhandler Then F.rbDealer.Checked = True
        F.txtPassw.Text = Password
        F.OK_Button.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub Logon_ForkertPassword_2002_TreForkerte_2001()
        ' An empty password first gives 2004, then one wrong password gives 2002, and the window
        ' stays open.
        Dim F = LogPaa("")
        F.txtPassw.Text = "forkert"
        F.OK_Button.PerformClick()
        Assert.Equal({2004, 2002}, Meddelelser)
        Assert.False(F.IsDisposed)

        ' Et tomt password tæller ikke som forsøg: det tredje forkerte lukker vinduet.
        F.txtPassw.Text = "forkert"
        F.OK_Button.PerformClick()
        F.txtPassw.Text = "forkert"
        F.OK_Button.PerformClick()
        ' After three wrong passwords, the third 2002 is followed by 2001 and the window ends with
        ' Cancel.
        Assert.Equal({2004, 2002, 2002, 2002, 2001}, Meddelelser)
        Assert.Equal(DialogResult.Cancel, F.DialogResult)
    End Sub

    <Fact>
    Public Sub Logon_Demo_NytPasswordIFrmPassword_Superbruger()
        ' Logging on with "Demo" opens frmPassword, where LukDialog types NytPW. The result is
        ' SuperBruger level, and the stored value is KrypterPW with type "K", not the plain text.
        NytPW = "bruger7"
        Dim F = LogPaa("Demo")
        Assert.Equal(DialogResult.OK, F.DialogResult)
        Assert.Equal(bmLogonNiveau.SuperBruger, PubLogonNiveau)
        Assert.Equal(KrypterPW("bruger7", "K"), PubData.PW.Bruger)

        ' Det nye password er nu brugerens, også når konfigurationen er læst igen fra filen.
        Assert.True(IndlaesMelnovikDat(""))
        Assert.Equal(DialogResult.OK, LogPaa("bruger7").DialogResult)
        Assert.Empty(Meddelelser)
    End Sub

    <Fact>
    Public Sub Logon_DagspasswordForInstallationskoden_ForhandlerOgBrimeno()
        ' The dealer radio button plus the day password of type "F" gives Forhandler; the month
        ' password of type "D" gives Brimeno.
        Assert.Equal(DialogResult.OK, LogPaa(DanDagsPW("KIRKE", Now, "F"), True).DialogResult)
        Assert.Equal(bmLogonNiveau.Forhandler, PubLogonNiveau)
        Assert.Equal(DialogResult.OK, LogPaa(DanMaanedsPW("KIRKE", Now, "D"), True).DialogResult)
        Assert.Equal(bmLogonNiveau.Brimeno, PubLogonNiveau)

        ' Brugerens dagspassword giver ikke forhandlerniveau, og en anden installations heller ikke.
        LogPaa(DanDagsPW("KIRKE", Now, "K"), True).Close()
        LogPaa(DanDagsPW("ANDEN", Now, "F"), True).Close()
        Assert.Equal({2002, 2002}, Meddelelser)
    End Sub

    <Fact>
    Public Sub Logon_GemtForhandlerpassword_GaelderVedNaesteStart()
        ' Som fra forhandlermenuen: frmPassword gemmer forhandlerens password, og filen skrives.
        PubLoginFunktion = "F"
        ' PubData is replaced by an empty object before reading, so the dealer password can only
        ' come from the saved file. ShowDialog's own message loop lets LukDialog fill in and
        ' confirm frmPassword.
        NytPW = "fh2024"
        Assert.Equal(DialogResult.OK, New frmPassword().ShowDialog())
        Assert.True(SkrivMelnovik())
        PubData = New ClassMelnovikfil
        Assert.True(IndlaesMelnovikDat(""))

        Assert.Equal(DialogResult.OK, LogPaa("fh2024", True).DialogResult)
        Assert.Equal(bmLogonNiveau.Forhandler, PubLogonNiveau)
        ' Som bruger gælder forhandlerens password ikke.
        LogPaa("fh2024").Close()
        Assert.Equal({2002}, Meddelelser)
    End Sub

    <Fact>
    Public Sub DagsPW_ViserUgensPasswords_BrimenoKolonnerKunPaaDetNiveau()
        PubLoginFunktion = "F"
        ' At Forhandler level the list has 3 columns and 7 rows. Row 1 is tomorrow, and its column
        ' 2 is the dealer "F" password.
        PubLogonNiveau = bmLogonNiveau.Forhandler
        Dim F As New frmDagsPW
        F.Show()
        Application.DoEvents()
        Assert.Equal(3, F.livPW.Columns.Count)
        Assert.Equal(7, F.livPW.Items.Count)
        Assert.Equal(DanDagsPW("KIRKE", Today.AddDays(1), "F"), F.livPW.Items(1).SubItems(2).Text)

        ' The two-letter code "AB" is rejected with message 7 and the list is not rebuilt. The
        ' code "ANDEN" rebuilds it, with today's user "K" password in row 0, column 1.
        F.txtInstallationskode.Text = "AB"
        F.btnVis.PerformClick()
        Assert.Equal({7}, Meddelelser)
        F.txtInstallationskode.Text = "ANDEN"
        F.btnVis.PerformClick()
        Assert.Equal(DanDagsPW("ANDEN", Today, "K"), F.livPW.Items(0).SubItems(1).Text)
        F.Close()

        ' At Brimeno level a fourth column and three more rows appear; row 8, column 3 holds next
        ' month's "D" password.
        PubLogonNiveau = bmLogonNiveau.Brimeno
        F = New frmDagsPW
        F.Show()
        Application.DoEvents()
        Assert.Equal(4, F.livPW.Columns.Count)
        Assert.Equal(10, F.livPW.Items.Count)
        Assert.Equal(DanMaanedsPW("KIRKE", Today.AddMonths(1), "D"), F.livPW.Items(8).SubItems(3).Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub KrypterPW_OgDagspasswords_AfhaengerAfTypeDatoOgKode()
        ' KrypterPW is deterministic, depends on both the text and the type letter, and its output
        ' never contains the plain password.
        Assert.Equal(KrypterPW("abc", "K"), KrypterPW("abc", "K"))
        Assert.NotEqual(KrypterPW("abc", "K"), KrypterPW("abc", "F"))
        Assert.NotEqual(KrypterPW("abc", "K"), KrypterPW("abd", "K"))
        Assert.DoesNotContain("abc", KrypterPW("abc", "K"))

        Dim D As New Date(2024, 5, 17, 8, 0, 0)
        ' The day password is six digits and depends only on the calendar date. For example, 08:00
        ' plus 15 hours is 23:00 on the same day and gives the same value, while the next day,
        ' another code or another type does not.
        Dim PW = DanDagsPW("KIRKE", D, "F")
        Assert.Matches("^\d{6}$", PW)
        Assert.Equal(PW, DanDagsPW("KIRKE", D.AddHours(15), "F"))
        Assert.NotEqual(PW, DanDagsPW("KIRKE", D.AddDays(1), "F"))
        Assert.NotEqual(PW, DanDagsPW("KIRKF", D, "F"))
        Assert.NotEqual(PW, DanDagsPW("KIRKE", D, "K"))

        Dim Md = DanMaanedsPW("KIRKE", D, "D")
        ' 17 May plus 13 days is 30 May, so it is still the same month and the same month
        ' password; one month later it changes.
        Assert.Equal(Md, DanMaanedsPW("KIRKE", D.AddDays(13), "D"))
        Assert.NotEqual(Md, DanMaanedsPW("KIRKE", D.AddMonths(1), "D"))
    End Sub

    <Fact>
    Public Sub ErFunkTilladt_IDemoTaellerBrugerenSomForhandler()
        ' SuperBruger is below Forhandler. With Simulation = 1 the demo rule lets it pass, unless
        ' the third argument is False. The rule never reaches Brimeno, and with no logon even
        ' SuperBruger functions are refused.
        PubLogonNiveau = bmLogonNiveau.SuperBruger
        Assert.False(ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK))
        PubData.HW.Simulation = 1
        Assert.True(ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK))
        Assert.False(ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, False))
        Assert.False(ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK))
        PubLogonNiveau = bmLogonNiveau.IngenLogon
        Assert.False(ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK))
    End Sub
End Class
