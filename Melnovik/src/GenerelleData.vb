Imports System.IO.Ports
Imports System.Net.Sockets

''' <summary>
''' Programmets fælles data: konfigurationen (PubData), ini-filen, forbindelsen til DP2000,
''' den seneste status fra DP2000 og de aktuelle filnavne.
''' </summary>
Module GenerelleData

#Region "Enum"
    ''' <summary>Hvad forbindelsen til DP2000 tillader lige nu.</summary>
    Friend Enum bmOnlineSubstatus
        ''' <summary>
        ''' AlleTransTilladt, 0, is PubOnlineSubStatus's starting value. RegistrerRettelse sets
        ''' KonfigRettet when a change is registered while online.
        ''' </summary>
        AlleTransTilladt = 0
        HW_Firmware_Serial_Mangler = 1
        HW_Firmware_Serial_EjOK = 2
        DP2000FirmwareForGammel = 3
        UploadDato_EjOK = 4
        KonfigRettet = 5
        KonfigUnderUpload = 6
        RebootStartet = 7
        FirmwareUnderUpload = 8
        FirmwareSenderIkke = 9
        KonfigMangler = 10
        KlokkeKoncert = 11
    End Enum

    ''' <summary>Hvilken forbindelse CloseConnection lukker.</summary>
    Friend Enum CommunicationVaerdier
        Selve = 0
        WiFi = 1
    End Enum

    Friend Enum BrugHvilkenComportType
        BrugFundne = 0
        BrugAngiven = 1
    End Enum
#End Region

#Region "Strukturer"
    ''' <summary>Status fra DP2000 (GSTAT1).</summary>
    Friend Structure StructAktuelStatus
        ''' <summary>
        ''' A Date or Integer field always holds a value (Date.MinValue or 0 by default), so the
        ''' Boolean ...Modtaget fields are what record whether the value next to them was received.
        ''' </summary>
        Friend ErStatusModtaget As Boolean
        Friend FejlIData As Boolean
        Friend DP2000RTC As Date
        Friend DP2000RTCModtaget As Boolean
        Friend DP2000RTCStatus As Integer
        Friend DP2000Tower As Date
        Friend DP2000TowerModtaget As Boolean
        Friend DP2000TowerStatus As Integer
        Friend DP2000TowerWeekday As Integer
        Friend AktuelProgramkode As String
        Friend AktuelProgramStart As Date
        Friend AktuelProgramStartTidModtaget As Boolean
        Friend AktuelProgramSlut As Date
        Friend AktuelProgramSlutTidModtaget As Boolean
        ''' <summary>
        ''' NyStatus sets these arrays to empty. A plain New StructAktuelStatus would leave them
        ''' Nothing.
        ''' </summary>
        Friend AktuelFunktion() As String
        Friend NaesteProgramkode As String
        Friend NaesteProgramStart As Date
        Friend PorteAktive() As Integer
        Friend PorteBlokeret() As Integer
        Friend AltBlokeret As Boolean
        Friend AutomatikBlokeret As Boolean
        Friend TimeslagBlokeret As Boolean
        Friend LugerStatus As Integer
        Friend Remote() As StructAktuelRemote
        Friend Signalstyrke As Integer
        Friend BatteriSpaending As Integer
        Friend BatteriSpaendingModtaget As Boolean
    End Structure

    Friend Structure StructAktuelRemote
        Friend RemoteNavn As String
        Friend Remotetype As String
        Friend Signalstyrke As Integer
        Friend BatteriStyrke As Integer
    End Structure

    ''' <summary>Den tilsluttede DP2000 (GETMOD).</summary>
    Friend Structure StructAktuelDP2000
        Friend HWid As String
        Friend FirmwareVersion As String
        Friend SerialNumber As String
        Friend DateLastUpload As String
        Friend EkstraInfo As String
    End Structure
#End Region

#Region "Konfiguration og ini"
    ''' <summary>
    ''' One configuration object shared by the whole program; FrmRemote writes Remote into it on OK.
    ''' </summary>
    Friend PubData As New ClassMelnovikfil
    Friend PubIni As New classInifil
    Friend PubFileEncoding As System.Text.Encoding = System.Text.Encoding.UTF8
    Friend PubAktuelleDatoer As StructDatoer
    ''' <summary>
    ''' Starts empty, so GetUpperBound(0) is -1. RegistrerRettelse's first ReDim Preserve to -1 + 1
    ''' then gives exactly one element.
    ''' </summary>
    Friend PubAktuelleRettelser() As String = {}
    Friend PubKonfigModel As String = ""
    Friend PubProgramNavne() As StructProgram = {}
    Friend PubProgramSortnr() As Integer = {}
    Friend PubKlokkespilNavne() As StructKlokkespil = {}
    Friend PubKlokkespilSortnr() As Integer = {}
    Friend PubKalenderTabelDato() As Date = {}
    Friend PubKalenderTabelPgmnr() As StructKalenderProgram = {}
    ''' <summary>
    ''' Bound 12 gives elements 0 to 12; the button names use 1 to 12.
    ''' </summary>
    Friend PubBtnNames(12) As String
    Friend PubSenesteDP2000Version As String = ""
    Friend PubSenesteDatDato As Date
    Friend PubSenesteDatFileSize As Long
    Friend PubSenesteHentGemSti As String = ""
    Friend PubInstallationsprogram As String = ""
    ''' <summary>
    ''' Read once, when the module is first used.
    ''' </summary>
    Friend PubAktuelBrugernavn As String = Environment.UserName
    Friend PubGStartDateFrom As String = ""
    Friend PubiCalUsed As Boolean = False
    Friend PubComportFile As String = ""
#End Region

#Region "Filnavne"
    Friend PubAktuelMelnovikFilnavn As String = ""
    Friend PubAktuelMelnovikKortFilnavn As String = ""
    Friend PubAktuelDP2000Filnavn As String = ""
    Friend PubAktuelDP2000RFilnavn As String = ""
    Friend PubAktuelLogFilnavn As String = ""
    Friend PubAktuelBellCommFilnavn As String = ""
    Friend PubAktuelBellEmuleringFilnavn As String = ""
    Friend PubiCalLogFilnavn As String = ""
    Friend PubAktuelHelpFilnavn As String = ""
    Friend PubVisFilnavn As String = ""
    Friend PubVisFilnavne() As String = {}
#End Region

#Region "Logon"
    Friend PubLogonNiveau As bmLogonNiveau = bmLogonNiveau.IngenLogon
    Friend PubLoginFunktion As String = ""
    ' Programmets egne passwords findes ikke her: de er tomme, og intet input giver dem.
    Friend ReadOnly PubPWBrugerPgmdefineret As String = Nothing
    Friend ReadOnly PubPWForhandlerPgmdefineret As String = Nothing
    Friend ReadOnly PubPWBrimenoPgmdefineret As String = Nothing
#End Region

#Region "Forbindelse"
    ''' <summary>
    ''' A single shared port and client. FrmOpstartDP2000 closes PubTcpClient and puts a new
    ''' TcpClient here before each connect, because a closed one cannot connect again.
    ''' </summary>
    Friend PubComport As New SerialPort
    Friend PubTcpClient As New TcpClient
    ''' <summary>
    ''' FrmOpstartDP2000 treats 1 as the serial port, 2 as LAN and 3 as WiFi. With 0, its Tilslut
    ''' takes no branch and returns False.
    ''' </summary>
    Friend PubCommunicationmode As Integer = 0
    Friend PubBrugHvilkenComport As BrugHvilkenComportType = BrugHvilkenComportType.BrugFundne
    ''' <summary>
    ''' When True, FrmOpstartDP2000 reads on the open link and leaves it open when it closes.
    ''' </summary>
    Friend PubPortErAaben As Boolean = False
    Friend PubOnline As Boolean = False
    Friend PubOnlineSubStatus As bmOnlineSubstatus = bmOnlineSubstatus.AlleTransTilladt
    Friend PubKommando As String = ""
    Friend PubKommandoInitieret As Boolean = False
    ''' <summary>
    ''' FrmOpstartDP2000 ends its reading and closes itself only when this is True; otherwise it
    ''' reads until Luk.
    ''' </summary>
    Friend PubAutostartEfterReset As Boolean = False
    Friend PubKeepTrying As Boolean = False
    ''' <summary>
    ''' Built by NyStatus at module start, so the status arrays are empty rather than Nothing.
    ''' </summary>
    Friend PubAktuelStatus As StructAktuelStatus = NyStatus()
    Friend PubAktuelDP2000 As StructAktuelDP2000
    Friend PubDateLastUpload As Date
    Friend PubAntalTrans As Long = 0
    Friend PubAntalCRCFejlSend As Long = 0
    Friend PubAntalCRCFejlModtag As Long = 0
    Friend PubAntalHeleTransFejlSend As Long = 0
    Friend PubCommlogAktiveret As Boolean = False
    Friend PubCommTraceAktiveret As Boolean = False
    Friend PubLogTraceAktiveret As Boolean = False
    Friend TraceData As New List(Of StructTraceData)
    Friend PubDP2000tidTilUdgangstest As String = ""
    Friend PubTowerClock As Date
    Friend PubSetSerDP2000Type As String = ""
    Friend PubSetSerSerialNumber As String = ""
    Friend PubSetSerEkstraInfo As String = ""
    Friend PubKSpil As Boolean = False
#End Region

#Region "Program"
    ''' <summary>
    ''' Starts counting when the module is initialized, so elapsed time runs from the module's first
    ''' use.
    ''' </summary>
    Friend PubStopUr As Stopwatch = Stopwatch.StartNew()
    Friend PubForcerLukning As Boolean = False
    Friend PubfrmControlShown As Boolean = False
    Friend PubWindowsTimeChanged As Boolean = False
    Friend PubWindowsTimeChangedMakeLog As Boolean = False
    Friend PubStarterDvale As Boolean = False
    Friend PubLukketAfDvale As Boolean = False
    Friend PubSenestKendteTidspunktUTC As Date = Date.UtcNow
    Friend PubErrorTraceMark As String = ""
    ''' <summary>
    ''' The resource texts are joined once at initialization; a later change of UI culture does not
    ''' alter this string.
    ''' </summary>
    Friend PubSystemfejlMedd As String = My.Resources.genSystemFejlMedd1 & " " & My.Resources.genSystemFejlMedd2
    Friend PubToolTipDelay As Integer = 500
    Friend jpPrtForm As New JPPrintFormClass.JPPrintForm
    Friend jpPrtRtx As New JPPrintRtxClass.JPPrintRtx
#End Region

#Region "Dato og tid"
    ''' <summary>
    ''' IsValidDato accepts dates in this range. DatoVaerdi returns the day before PubMinDate for
    ''' unreadable text, so such text always fails that check.
    ''' </summary>
    Friend PubMinDate As Date = #1/1/2000#
    Friend PubMaxDate As Date = #12/31/2099 11:59:59 PM#
    Friend PubAllDatoTidFormat As String = "dd-MM-yyyy HH:mm:ss,yyyy-MM-dd HH:mm:ss,dd.MM.yyyy HH:mm:ss,dd/MM/yyyy HH:mm:ss,dd.MM.yyyy HH:mm:ss"
    Friend PubDateSeparator As String = "-"
    Friend PubTimeSeparator As String = ":"
    ''' <summary>
    ''' Applied with the invariant culture. FormatInputDato reads the day-month-year order from
    ''' whether this starts with "y".
    ''' </summary>
    Friend PubShortDatePattern As String = "dd-MM-yyyy"
    Friend PubShortMonthPattern As String = "MM-yyyy"
    Friend PubShortTimePattern As String = "HH:mm"
    Friend PubLongTimePattern As String = "HH:mm:ss"
    ''' <summary>
    ''' Taken from CurrentCulture at start. IsValidTal looks for it to count decimals, and
    ''' MSek2HmssssEdit puts it before the milliseconds.
    ''' </summary>
    Friend PubNumberDecimalSeparator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    ' Ugedage med søndag som 0, som DayOfWeek og DP2000.
    Friend PubDagnavne() As String = Globalization.CultureInfo.CurrentUICulture.DateTimeFormat.DayNames
    ''' <summary>
    ''' Ugedag2Nr looks a name up in this current-culture list first and falls back to PubDagnavne.
    ''' </summary>
    Friend PubDagnavneCurrentCulture() As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DayNames
#End Region

    ''' <summary>
    ''' The function name serves as the result and starts as a default structure. Only the strings
    ''' and arrays are set; the Booleans stay False, numbers 0 and dates Date.MinValue.
    ''' </summary>
    Private Function NyStatus() As StructAktuelStatus
        NyStatus.AktuelProgramkode = ""
        NyStatus.NaesteProgramkode = ""
        NyStatus.AktuelFunktion = {}
        NyStatus.PorteAktive = {}
        NyStatus.PorteBlokeret = {}
        NyStatus.Remote = {}
    End Function

End Module
