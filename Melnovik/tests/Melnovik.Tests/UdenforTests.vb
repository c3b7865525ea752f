Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Jobs der ender i et program udenfor: forhandlerhjælpen hentes fra update-serverens
''' stand-in (stubs/UpdateServer, startet her på en fri port og nået som proxy) og lægges på plads ved
''' næste start; udskrifter går til pdf-printeren (stubs/printer/start-printer.sh skal køre).
''' </summary>
Public Class UdenforTests
    Implements IDisposable

    Private ReadOnly Mappe As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Programmappe As String = My.Application.Info.DirectoryPath
    Private ReadOnly Meddelelser As New List(Of Integer)
    Private ReadOnly Ur As New Timer With {.Interval = 50}
    Private Server As Process
    ' Antal sider i den viste vis-udskrift (-1: ingen vist).
    Private Sider As Integer = -1

    Public Sub New()
        PubAktuelLogFilnavn = Path.Combine(Mappe, "Melnovik.log")
        PubData = New ClassMelnovikfil
        AddHandler Ur.Tick, AddressOf LukDialog
        Ur.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ur.Stop()
        If Server IsNot Nothing Then Server.Kill()
        WebRequest.DefaultWebProxy = Nothing
        For Each Fil In Directory.GetFiles(Programmappe, "MelnovikDealer*").Append(Path.Combine(Programmappe, "fh.tmp"))
            File.Delete(Fil)
        Next
    End Sub

    ' Meddelelser besvares med første knap; hjælpens Ja/OK, printerdialogens OK og vis-udskriften,
    ' når dens sider er dannet, lukkes.
    Private Sub LukDialog(sender As Object, e As EventArgs)
        Dim Medd = Application.OpenForms.OfType(Of frmMessagebox).FirstOrDefault(Function(D) D.Visible)
        If Medd IsNot Nothing Then
            Dim Nr = Regex.Match(Medd.lblTekst.Text, "\d+")
            Meddelelser.Add(If(Nr.Success, CInt(Nr.Value), 0))
            Medd.btnKnap1.PerformClick()
            Return
        End If
        For Each F In Application.OpenForms.Cast(Of Form)().Where(Function(D) D.Visible).ToList()
            If TypeOf F Is frmKontrollerForhandlerHjælp Then
                Dim Ja = CType(F, frmKontrollerForhandlerHjælp).btnJa
                If Ja.Visible Then Ja.PerformClick()
            ElseIf TypeOf F Is PrintPreviewDialog Then
                ' Mono danner siderne, når kontrollen tegnes første gang.
                Dim Felt = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.Instance Or BindingFlags.NonPublic)
                Dim Dannet = CType(Felt.GetValue(CType(F, PrintPreviewDialog).PrintPreviewControl), Array)
                If Dannet IsNot Nothing Then Sider = Dannet.Length : F.Close()
            ElseIf F.Modal AndAlso F.GetType().Assembly Is GetType(Form).Assembly Then
                Dim OK = Alle(F).OfType(Of Button).FirstOrDefault(Function(K) K.Text = "OK")
                If OK IsNot Nothing Then OK.PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Alle(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control)().SelectMany(Function(B) {B}.Concat(Alle(B)))
    End Function

    ' Stand-in'en på en fri port med Mappe som sin mappe; programmets WebClient når den som proxy.
    Private Sub StartServer(Serverside As String)
        Dim Lytter As New TcpListener(IPAddress.Loopback, 0)
        Lytter.Start()
        Dim Port = CType(Lytter.LocalEndpoint, IPEndPoint).Port
        Lytter.Stop()
        Dim Exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "..",
                                                "stubs", "UpdateServer", "bin", "Debug", "net48", "UpdateServer.exe"))
        Server = Process.Start(New ProcessStartInfo("mono", $"""{Exe}"" {Port} ""{Serverside}""") With {
                               .UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.StartsWith("Klar", Server.StandardOutput.ReadLine())
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port & "/")
    End Sub

    <Fact>
    Public Sub ForhandlerHjaelp_HentesFraServeren_OgLaegesPaaPladsVedNaesteStart()
        Dim Eksempel = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "..", "stubs", "UpdateServer", "www"))
        StartServer(Eksempel)
        Dim Hentet = Path.Combine(Eksempel, "OpdNet", "Forhandler", "MelnovikDealer.chm")

        Assert.Equal(DialogResult.OK, New frmKontrollerForhandlerHjælp().ShowDialog())
        Assert.Empty(Meddelelser)
        Assert.Equal(File.ReadAllText(Hentet), File.ReadAllText(Path.Combine(Programmappe, "MelnovikDealer.chm.NY")))
        Assert.True(File.Exists(Path.Combine(Programmappe, "MelnovikDealer.da.chm.NY")))

        ' Næste start: den hentede hjælp erstatter den gamle og findes som hjælpefil.
        File.WriteAllText(Path.Combine(Programmappe, "MelnovikDealer.chm"), "gammel")
        HentNyForhandlerHjaelp()
        FindHjaelpFil()
        Assert.Equal(File.ReadAllText(Hentet), File.ReadAllText(Path.Combine(Programmappe, "MelnovikDealer.chm")))
        Assert.Empty(Directory.GetFiles(Programmappe, "MelnovikDealer*.NY"))
        Assert.StartsWith(Path.Combine(Programmappe, "MelnovikDealer."), PubAktuelHelpFilnavn)
    End Sub

    <Fact>
    Public Sub ForhandlerHjaelp_ForkertLaengde_Meddelelse3494_IntetLaegges()
        Dim Side = Directory.CreateDirectory(Path.Combine(Mappe, "OpdNet", "Forhandler")).FullName
        File.WriteAllText(Path.Combine(Side, "MelnovikDealer.chm"), "12345")
        File.WriteAllText(Path.Combine(Side, "OpdOpl.txt"), "CHM;MelnovikDealer.chm;20240101;6" & vbCrLf)
        StartServer(Mappe)

        Assert.Equal(DialogResult.Cancel, New frmKontrollerForhandlerHjælp().ShowDialog())
        Assert.Equal({3494}, Meddelelser)
        Assert.Empty(Directory.GetFiles(Programmappe, "MelnovikDealer*"))
    End Sub

    ''' <summary>Vis fil: Udskriv lander som pdf hos printeren; Vis udskrift viser siderne og udskriver intet.</summary>
    <Fact>
    Public Sub VisFil_UdskrivGiverPdf_VisUdskriftViserSiderne()
        Dim Pdfmappe = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim Foer = If(Directory.Exists(Pdfmappe), Directory.GetFiles(Pdfmappe).Length, 0)
        PubVisFilnavn = Path.Combine(Mappe, "vis.txt")
        File.WriteAllText(PubVisFilnavn, "Linje 1" & vbLf & "Linje 2")
        Dim F As New frmVisFil
        F.Show()
        Try
            F.btnUdskriv.PerformClick()
            Dim Frist = Date.Now.AddSeconds(30)
            Do While Date.Now < Frist AndAlso (Not Directory.Exists(Pdfmappe) OrElse Directory.GetFiles(Pdfmappe).Length = Foer)
                Threading.Thread.Sleep(200)
            Loop
            Assert.Equal(Foer + 1, Directory.GetFiles(Pdfmappe).Length)

            F.btnVisUdskrift.PerformClick()
            Assert.Equal(1, Sider)
            Threading.Thread.Sleep(3000)
            Assert.Equal(Foer + 1, Directory.GetFiles(Pdfmappe).Length)
        Finally
            F.Close()
        End Try
        Assert.Empty(Meddelelser)
    End Sub
End Class
