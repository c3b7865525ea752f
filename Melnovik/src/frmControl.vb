' Sets up and runs the main control window: on load it reads the ini file and the latest
' configuration, works out the data file paths, fills the window and asks for logon, and it may
' start the connection. IndsaetTekster rebuilds the window's texts and calls IndsaetUdgange and
' IndsaetProgrammer, which rebuild the outputs list and the programs list from the configuration
' and the Vis menu ticks. The strength bars share the SaetStyrke helper. Handlers attached to
' SystemEvents note Windows clock changes and close or reopen the connection around sleep.
Imports Microsoft.Win32
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents VisEmuleringslogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VisOpstartAfDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgHammerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndstillingerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KonfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblProgressPct As Label
    Friend WithEvents lblProgressRest As Label
    Friend WithEvents TestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NodetestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopTårnurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StartTårnurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SætDP2000UrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KontrollerForOpdatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripHjaelpSeparator1 As ToolStripSeparator
    Friend WithEvents KontrollerForForhandlerhjælpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgangstestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgtestIndspilningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgtestVisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DP2000TestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendTilDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentFraDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentLogFraDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TidligereVersionerAfKonfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentIndstillingerFraMappeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator1ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents SendIndstillingerEmailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoteSupportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierIndstillingerTilMappeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SletGamleDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator4ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents ResetDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator3ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents SystemindstillingerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FlereDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator2ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents AfslutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTipControl As ToolTip

    ''' <summary>
    ''' Both colours are set in frmControl_Load, online red and antenna green, and SaetStyrke uses
    ''' them to fill the strength bars.
    ''' </summary>
    Private AntenneFarve As Drawing.Color
    Private OnlineFarve As Drawing.Color
    Private Resultat As Windows.Forms.DialogResult
    ''' <summary>
    ''' Runs parallel to livUdgangStatus.Items: IndsaetUdgange clears and fills both together, so
    ''' element i describes list row i.
    ''' </summary>
    Private UdgangeVist() As StructUdgangeVist    ' Til facilitering af sletning af udgange der ikke længere skal vises
    Private CFWRITkommando As String            ' Gemmer Konfigurationskommandoen, der er startet eller sendt i timeren til senere brug
    Private OnlineSubStatusFoerTrans As bmOnlineSubstatus  ' Offline-tilstand kan være vigtig at vide når forbindelse til klokke genetableres
    Private KlokkespilStart As Boolean          ' Sættes mens klokkespil anden start. Bruges til at afgøre om blokerede fejl skal vises i log
    Private ProgressGlTid As Long               ' Tid i mS hvor ProgressBar viser 100%
    ''' <summary>
    ''' Set only by SystemEvents_TimeChanged: the last known UTC time before the change and the UTC
    ''' time just after it.
    ''' </summary>
    Private SenestTidFoerWindowsChange As Date
    Private SenestTidEfterWindowsChange As Date
    Private GETMODmedDato As Boolean
    Private TcpBuffer() As Byte                 ' Buffer til TCP-modtagelse
    Private TcpIndex As Integer
    Private TCPYesNo As Boolean

    Private ConfigState As String

    ''' <summary>
    ''' Starten: ini-fil, datamappe, seneste konfiguration, hjælp og datoformater; derefter
    ''' skærmen, logon og evt. forbindelse og statusvindue. Fejler starten, lukkes programmet.
    ''' </summary>
    Private Sub frmControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The ini file must come first because every path below is built from PubIni.Datafilsti;
        ' on failure PubForcerLukning is set before Close, and Exit Sub skips the rest of the
        ' start.
        If Not IndlaesInifil() Then
            PubForcerLukning = True
            Close()
            Exit Sub
        End If
        PubAktuelLogFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "Melnovik.log")
        PubAktuelBellCommFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "Bellcomm.log")
        PubAktuelBellEmuleringFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "Bellemul.log")
        PubAktuelDP2000Filnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "DP2000.dat")
        PubAktuelDP2000RFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "DP2000R.dat")
        PubiCalLogFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "iCallog.txt")
        ' The iCal feature is on only if iCal.txt exists in the data folder when the program
        ' starts.
        PubiCalUsed = My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "iCal.txt"))

        ' OrElse skips IndlaesMelnovikDat when no latest Melnovik.dat is found, and either failure
        ' closes the program as above.
        If Not FindSenesteMelnovikdat() OrElse Not IndlaesMelnovikDat() Then
            PubForcerLukning = True
            Close()
            Exit Sub
        End If
        PubSenesteDP2000Version = FindSenesteDP2000Version()
        HentNyForhandlerHjaelp()
        FindHjaelpFil()
        ' Runs after the configuration is loaded, since the format comes from PubData.
        SetPubDatoTidFormater(PubData.DatoTidFormat)

        ' The colours must be set before SaetOnlineStyrke(10), which paints all ten online fields
        ' with OnlineFarve.
        OnlineFarve = Color.Red
        AntenneFarve = Color.Green
        ' Alle udgangstyper og ringeprogrammerne vises fra start.
        For Each Punkt As ToolStripMenuItem In {UdgFasteToolStripMenuItem, UdgKlokkerToolStripMenuItem, UdgLugerToolStripMenuItem, UdgTårnurToolStripMenuItem, UdgHammerToolStripMenuItem, RingeprogrammerToolStripMenuItem}
            Punkt.Checked = True
        Next
        IndsaetTekster()
        SaetOnlineStyrke(10)
        SletStatus(False)
        SaetStatusPaaSkaerm()

        AddHandler SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
        AddHandler SystemEvents.TimeChanged, AddressOf SystemEvents_TimeChanged
        ' The timers are started before the modal logon dialog below, not after it.
        TimerTid.Start()
        TimerKommando.Start()

        ' Logon: Annuller giver intet logon.
        If frmLogon.ShowDialog() <> DialogResult.OK Then PubLogonNiveau = bmLogonNiveau.IngenLogon
        ' Menus and buttons depend on PubLogonNiveau, so they are set only after logon.
        SaetMenuerOgKnapper()

        ' The connection is started at once only when the configuration has StartComm set to 1.
        If PubData.HW.StartComm = 1 Then StartCOMVER("START")
    End Sub

    ''' <summary>Vinduets tekster og lister, som afhænger af konfigurationen.</summary>
    Public Sub IndsaetTekster()
        Text = My.Resources.controlTitelKontrolpanel & " - " & PubData.Bruger.Shortname
        ' The demo label is shown for any nonzero Simulation value.
        lblDemo.Visible = PubData.HW.Simulation <> 0
        If lblDemo.Visible Then lblDemo.Text = My.Resources.controlTitelDemo
        btnAfslut.Text = My.Resources.controlBtnAfslut
        btnBlokerAutomatik.Text = My.Resources.controlBtnAutomatik
        btnBlokerTimeslag.Text = My.Resources.controlBtnTimeslag
        btnProgramStart.Text = My.Resources.controlBtnProgramStart
        btnProgramStop.Text = My.Resources.controlBtnProgramStop
        btnUdgange.Text = My.Resources.controlBtnUdgang
        gbBloker.Text = My.Resources.controlGbBloker
        gbUdgangStatus.Text = My.Resources.controlGbUdgangStatus
        lblIgang.Text = My.Resources.controlLblIgang
        lblNaeste.Text = My.Resources.controlLblNaeste
        IndsaetUdgange()
        IndsaetProgrammer()
    End Sub

    ''' <summary>Udgangene, der vises, og hvis type er valgt i menuen Vis.</summary>
    Public Sub IndsaetUdgange()
        Dim Vis As Boolean
        ' The image list is made only once; images 0, 1 and 2 are empty, active and blocked, and
        ' new rows start at image 0.
        If livUdgangStatus.SmallImageList Is Nothing Then
            livUdgangStatus.SmallImageList = New ImageList
            livUdgangStatus.SmallImageList.Images.Add(My.Resources.ImgTom)
            livUdgangStatus.SmallImageList.Images.Add(My.Resources.ImgAktiv)
            livUdgangStatus.SmallImageList.Images.Add(My.Resources.ImgBlokeret)
        End If
        ' The list and UdgangeVist are emptied together so they stay aligned.
        livUdgangStatus.Items.Clear()
        ReDim UdgangeVist(-1)
        ' With no outputs configured, both the list and the array stay empty.
        If PubData.HW.Udgang Is Nothing Then Exit Sub
        For Each Udgang As StructUdgang In PubData.HW.Udgang
            ' Types 0, 1, 2 and 4 each have their own menu tick; any other type, such as 3,
            ' follows UdgFasteToolStripMenuItem.
            Select Case Udgang.UdgangType
                Case 0
                    Vis = UdgKlokkerToolStripMenuItem.Checked
                Case 1
                    Vis = UdgLugerToolStripMenuItem.Checked
                Case 2
                    Vis = UdgTårnurToolStripMenuItem.Checked
                Case 4
                    Vis = UdgHammerToolStripMenuItem.Checked
                Case Else
                    Vis = UdgFasteToolStripMenuItem.Checked
            End Select
            ' An output is listed only when its own VisesIControl flag and its type's menu tick
            ' are both set.
            If Udgang.VisesIControl And Vis Then
                ' The array grows one element at a time: the empty array has upper bound -1, so
                ' the first output lands at index 0.
                ReDim Preserve UdgangeVist(UdgangeVist.GetUpperBound(0) + 1)
                UdgangeVist(UdgangeVist.GetUpperBound(0)).Nr = Udgang.Nr
                UdgangeVist(UdgangeVist.GetUpperBound(0)).UdgangType = Udgang.UdgangType
                ' The number is padded to two digits, so output 7 named Nord shows as "07 Nord".
                livUdgangStatus.Items.Add(Format(Udgang.Nr, "00") & " " & Udgang.Navn, 0)
            End If
        Next
    End Sub

    ''' <summary>Ringeprogrammerne eller klokkespillene, som valgt i menuen Vis.</summary>
    Public Sub IndsaetProgrammer()
        ' The ringing programs are shown by default; ReDim below builds a new array, so
        ' PubProgramNavne is not changed when the chimes are chosen instead.
        Dim Navne() As StructProgram = PubProgramNavne
        Dim Overskrift As String = My.Resources.controlOverskriftPgmlisteRingepgm
        If KlokkespilToolStripMenuItem.Checked Then
            ' Only the code and the name of each chime are copied, which are the two fields the
            ' list shows.
            ReDim Navne(PubKlokkespilNavne.GetUpperBound(0))
            For i As Integer = 0 To Navne.GetUpperBound(0)
                Navne(i).Programkode = PubKlokkespilNavne(i).Programkode
                Navne(i).Programnavn = PubKlokkespilNavne(i).Programnavn
            Next
            Overskrift = My.Resources.controlOverskriftPgmlisteKlokke
        End If
        ' Clear removes the columns as well as the rows, so repeated calls add the two columns
        ' again without piling them up.
        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.FullRowSelect = True
        livProgrammer.MultiSelect = False
        livProgrammer.Columns.Add(My.Resources.controlColumnNr, 60)
        ' The name column fills the rest of the width: a client width of 400 gives 336.
        livProgrammer.Columns.Add(Overskrift, livProgrammer.ClientSize.Width - 64)
        For Each Pgm As StructProgram In Navne
            livProgrammer.Items.Add(Pgm.Programkode).SubItems.Add(Pgm.Programnavn)
        Next
    End Sub

    ''' <summary>Forbindelsens styrke: de første Styrke af ti felter i OnlineFarve.</summary>
    Public Sub SaetOnlineStyrke(Styrke As Integer)
        ' Each call repaints all ten fields, so a lower value also clears the fields above it.
        SaetStyrke({lblOnline01, lblOnline02, lblOnline03, lblOnline04, lblOnline05, lblOnline06, lblOnline07, lblOnline08, lblOnline09, lblOnline10}, Styrke, OnlineFarve)
    End Sub

    ''' <summary>Antennens styrke: de første Styrke af ti felter i AntenneFarve.</summary>
    Public Sub SaetAntenneStyrke(Styrke As Integer)
        SaetStyrke({lblAntenne01, lblAntenne02, lblAntenne03, lblAntenne04, lblAntenne05, lblAntenne06, lblAntenne07, lblAntenne08, lblAntenne09, lblAntenne10}, Styrke, AntenneFarve)
    End Sub

    Private Sub SaetStyrke(Felter() As Label, Styrke As Integer, Farve As Color)
        For i As Integer = 0 To Felter.GetUpperBound(0)
            ' Fields with index below Styrke get the colour: Styrke 3 colours fields 0 to 2 and
            ' blanks 3 to 9, 0 or less blanks all, and 10 or more colours all.
            Felter(i).BackColor = If(i < Styrke, Farve, SystemColors.Window)
        Next
    End Sub

    ''' <summary>Windows-uret er ændret: logges, og er det stillet tilbage, gemmes ikke mere.</summary>
    Private Sub SystemEvents_TimeChanged(sender As Object, e As EventArgs)
        SenestTidFoerWindowsChange = PubSenestKendteTidspunktUTC
        SenestTidEfterWindowsChange = HentNuUTC()
        ' The log flag is set on every change, but PubWindowsTimeChanged only when the clock went
        ' back: last known 12:00 and now 11:50 sets it.
        PubWindowsTimeChangedMakeLog = True
        If SenestTidEfterWindowsChange < PubSenestKendteTidspunktUTC Then PubWindowsTimeChanged = True
    End Sub

    ''' <summary>Dvale: forbindelsen lukkes og genoptages efter opvågning.</summary>
    Private Sub SystemEvents_PowerModeChanged(sender As Object, e As PowerModeChangedEventArgs)
        Select Case e.Mode
            ' The connection is closed only if it is online, and PubLukketAfDvale records that so
            ' resume knows to reopen it.
            Case PowerModes.Suspend
                PubStarterDvale = True
                If PubOnline Then
                    CloseConnection(CStr(CommunicationVaerdier.Selve))
                    PubOnline = False
                    PubLukketAfDvale = True
                End If
            Case PowerModes.Resume
                ' Forbindelsen åbnes igen; TimerKommando sender derefter COMVER.
                If PubLukketAfDvale Then
                    If PubCommunicationmode = 1 Then FrmCommunication.InsertComports()
                    If PubCommunicationmode = 2 Then InitializeTcpStream()
                End If
                PubStarterDvale = False
        End Select
    End Sub
End Class
