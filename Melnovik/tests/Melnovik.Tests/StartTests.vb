Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Programmets start (frmControl's Load): ini-fil, datamappe, første konfiguration fra modellen,
''' logon og hovedvinduet med datafilens programmer og udgange.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Meddelelser As New List(Of Integer)
    Private ReadOnly Ur As New Timer With {.Interval = 50}
    ' Den knap, modale dialoger (ikke meddelelser) lukkes med.
    Private Knap As String = "Cancel_Button"
    ' Hovedvinduet, som Start har åbnet; Dispose lukker det.
    Private F As frmControl

    Public Sub New()
        PubIni = New classInifil With {.IniFilnavn = Path.Combine(Mappe, "Melnovik.ini")}
        PubLogonNiveau = bmLogonNiveau.IngenLogon
        PubOnline = False
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ur.Stop()
        PubiCalUsed = False
        If F IsNot Nothing Then
            PubForcerLukning = True
            F.Close()
        End If
    End Sub

    Private Sub LukDialog(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            Dim Nr = Regex.Match(Medd.lblTekst.Text, "\d+")
            Meddelelser.Add(If(Nr.Success, CInt(Nr.Value), 0))
            Medd.btnKnap1.PerformClick()
            Return
        End If
        Dim Dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(D) D.Modal AndAlso D.Visible)
        If Dialog IsNot Nothing Then CType(Dialog.Controls.Find(Knap, True)(0), Button).PerformClick()
    End Sub

    Private ReadOnly Model As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Model", "Melnovik_Standard.dat")

    Private Sub SkrivIni()
        Directory.CreateDirectory(Path.Combine(Mappe, "Data", "Kirke"))
        File.WriteAllText(PubIni.IniFilnavn, "Creator,test" & vbCrLf & "Datadir," & Path.Combine(Mappe, "Data") & vbCrLf)
    End Sub

    ' Starter hovedvinduet med modellens konfiguration som den eneste i datamappen.
    Private Sub Start()
        SkrivIni()
        File.Copy(Model, Path.Combine(Mappe, "Data", "Kirke", "Melnovik20240101120000000.dat"))
        F = New frmControl
        F.Show()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Start_ViserModellensProgrammerOgUdgange_UdenLogon()
        Start()
        Assert.Equal(Path.Combine(Mappe, "Data", "Kirke"), PubIni.Datafilsti)
        Assert.Equal(Path.Combine(Mappe, "Data", "Kirke", "Melnovik.log"), PubAktuelLogFilnavn)
        Assert.Equal({"P001", "P002"}, F.livProgrammer.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray())
        Assert.Equal(7, F.livUdgangStatus.Items.Count)
        ' Logon blev annulleret: intet logon og kun menuerne for niveau 0.
        Assert.Equal(bmLogonNiveau.IngenLogon, PubLogonNiveau)
        Assert.False(F.KonfigurationToolStripMenuItem.Visible)
    End Sub

    <Fact>
    Public Sub Konfiguration_NytProgramOgUdgangsnavn_VisesNaarMenuenLukker()
        Start()
        ' Som gemt i forhandlermenuen: P002 er blevet til P010, og udgang 1 har fået nyt navn.
        PubAktuelMelnovikFilnavn = Path.Combine(Mappe, "Data", "Kirke", "Melnovik20240101130000000.dat")
        File.WriteAllText(PubAktuelMelnovikFilnavn, File.ReadAllText(Model).Replace("""P002""", """P010""").Replace("HWExits,1,""Stor klokke""", "HWExits,1,""Tenor klokke"""))
        Knap = "OK_Button"
        F.KonfigurationToolStripMenuItem.PerformClick()
        Assert.Equal({"P001", "P010"}, F.livProgrammer.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray())
        Assert.Equal("01 Tenor klokke", F.livUdgangStatus.Items(0).Text)
        ' Uden forbindelse står det én gang i menuens konfigurationstekst.
        Using M As New frmForhandlerMenu
            M.Dan_Konfig_HW()
            Assert.Single(Regex.Matches(M.rtxKonfiguration.Text, "Ingen forbindelse til DP2000"))
        End Using
    End Sub

    <Fact>
    Public Sub Start_MedICalFil_KonkreteDatoerHenterDatoerne_UkendtProgramIICalloggen()
        SkrivIni()
        File.WriteAllText(Path.Combine(Mappe, "Data", "Kirke", "iCal.txt"), "20301224T160000 P001" & vbCrLf & "20301225T100000 P099" & vbCrLf & "20301226T100000 C099" & vbCrLf & "20301231T230000 P002" & vbCrLf)
        Start()
        Using K As New FrmKalenderKonkret
            K.Show()
            Application.DoEvents()
            Assert.Equal({"P002", "P001"}, K.livProgrammer.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(2).Text).ToArray())
            Assert.Contains("4202", File.ReadAllText(Path.Combine(Mappe, "Data", "Kirke", "iCallog.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Start_UdenKonfiguration_OpretterDenFraModellen()
        SkrivIni()
        Knap = "OK_Button"
        Assert.True(IndlaesInifil())
        Assert.True(FindSenesteMelnovikdat())
        Assert.True(IndlaesMelnovikDat())
        Assert.StartsWith(Path.Combine(Mappe, "Data", "Kirke", "Melnovik"), PubAktuelMelnovikFilnavn)
        Assert.Equal("DP2050", PubData.HW.HWid)
        Assert.Contains(1026, Meddelelser)
    End Sub

    <Fact>
    Public Sub Start_UdenIniFil_AnnulleretInstallation_Stopper()
        Assert.False(IndlaesInifil())
        Assert.False(File.Exists(PubIni.IniFilnavn))
    End Sub

    <Fact>
    Public Sub Start_IniUdenDatamappe_Meddelelse1011()
        File.WriteAllText(PubIni.IniFilnavn, "Creator,test" & vbCrLf)
        Assert.False(IndlaesInifil())
        Assert.Equal({1011}, Meddelelser)
    End Sub
End Class
