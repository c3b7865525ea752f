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

    Public Sub New()
        PubIni = New classInifil With {.IniFilnavn = Path.Combine(Mappe, "Melnovik.ini")}
        PubLogonNiveau = bmLogonNiveau.IngenLogon
        PubOnline = False
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ur.Stop()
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

    Private Sub SkrivIni()
        Directory.CreateDirectory(Path.Combine(Mappe, "Data", "Kirke"))
        File.WriteAllText(PubIni.IniFilnavn, "Creator,test" & vbCrLf & "Datadir," & Path.Combine(Mappe, "Data") & vbCrLf)
    End Sub

    <Fact>
    Public Sub Start_ViserModellensProgrammerOgUdgange_UdenLogon()
        SkrivIni()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Model", "Melnovik_Standard.dat"),
                  Path.Combine(Mappe, "Data", "Kirke", "Melnovik20240101120000000.dat"))
        Dim F As New frmControl
        F.Show()
        Application.DoEvents()
        Try
            Assert.Equal(Path.Combine(Mappe, "Data", "Kirke"), PubIni.Datafilsti)
            Assert.Equal(Path.Combine(Mappe, "Data", "Kirke", "Melnovik.log"), PubAktuelLogFilnavn)
            Assert.Equal({"P001", "P002"}, F.livProgrammer.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray())
            Assert.Equal(7, F.livUdgangStatus.Items.Count)
            ' Logon blev annulleret: intet logon og kun menuerne for niveau 0.
            Assert.Equal(bmLogonNiveau.IngenLogon, PubLogonNiveau)
            Assert.False(F.KonfigurationToolStripMenuItem.Visible)
        Finally
            PubForcerLukning = True
            F.Close()
        End Try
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
