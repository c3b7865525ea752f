Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property controlMenuKoncertSpilMIDI() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertSpilMIDI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKoncertStart() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKoncertStartMedLuger() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertStartMedLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKoncertStartUdenLuger() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertStartUdenLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKoncertStop() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertStop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKonfiguration() As String
            Get
                Return ResourceManager.GetString("controlMenuKonfiguration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuKopierTilMappe() As String
            Get
                Return ResourceManager.GetString("controlMenuKopierTilMappe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuLogon() As String
            Get
                Return ResourceManager.GetString("controlMenuLogon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuLogonBruger() As String
            Get
                Return ResourceManager.GetString("controlMenuLogonBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuLogonForhandler() As String
            Get
                Return ResourceManager.GetString("controlMenuLogonForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuLogonLogoff() As String
            Get
                Return ResourceManager.GetString("controlMenuLogonLogoff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuSletGamleData() As String
            Get
                Return ResourceManager.GetString("controlMenuSletGamleData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuToolTip() As String
            Get
                Return ResourceManager.GetString("controlMenuToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVis() As String
            Get
                Return ResourceManager.GetString("controlMenuVis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisBellcommLog() As String
            Get
                Return ResourceManager.GetString("controlMenuVisBellcommLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisBellemulLog() As String
            Get
                Return ResourceManager.GetString("controlMenuVisBellemulLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisMelnovikDat() As String
            Get
                Return ResourceManager.GetString("controlMenuVisMelnovikDat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisMelnovikIni() As String
            Get
                Return ResourceManager.GetString("controlMenuVisMelnovikIni", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisMelnovikLog() As String
            Get
                Return ResourceManager.GetString("controlMenuVisMelnovikLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisDP2000Dat() As String
            Get
                Return ResourceManager.GetString("controlMenuVisDP2000Dat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisDp2000Log() As String
            Get
                Return ResourceManager.GetString("controlMenuVisDp2000Log", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisDP2000RDAT() As String
            Get
                Return ResourceManager.GetString("controlMenuVisDP2000RDAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisKommende() As String
            Get
                Return ResourceManager.GetString("controlMenuVisKommende", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisPgm() As String
            Get
                Return ResourceManager.GetString("controlMenuVisPgm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisPgmRingepgm() As String
            Get
                Return ResourceManager.GetString("controlMenuVisPgmRingepgm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisPgmSpil() As String
            Get
                Return ResourceManager.GetString("controlMenuVisPgmSpil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisStatus() As String
            Get
                Return ResourceManager.GetString("controlMenuVisStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgange() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgangeFaste() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgangeFaste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgangeHammer() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgangeHammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgangeKlokker() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgangeKlokker", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgangeLuger() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgangeLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlMenuVisUdgangeTaarnur() As String
            Get
                Return ResourceManager.GetString("controlMenuVisUdgangeTaarnur", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlOverskriftPgmlisteKlokke() As String
            Get
                Return ResourceManager.GetString("controlOverskriftPgmlisteKlokke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlOverskriftPgmlisteRingepgm() As String
            Get
                Return ResourceManager.GetString("controlOverskriftPgmlisteRingepgm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlProgressSek() As String
            Get
                Return ResourceManager.GetString("controlProgressSek", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlPrtDokNavnForm() As String
            Get
                Return ResourceManager.GetString("controlPrtDokNavnForm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlPrtHeader1Form() As String
            Get
                Return ResourceManager.GetString("controlPrtHeader1Form", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlPrtHeader1Rtx() As String
            Get
                Return ResourceManager.GetString("controlPrtHeader1Rtx", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlRetKonfigFraDP2000() As String
            Get
                Return ResourceManager.GetString("controlRetKonfigFraDP2000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlRetKonfigFraFil() As String
            Get
                Return ResourceManager.GetString("controlRetKonfigFraFil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlRetKonfigFraModel() As String
            Get
                Return ResourceManager.GetString("controlRetKonfigFraModel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusAlUdfAutoBlokeret() As String
            Get
                Return ResourceManager.GetString("controlStatusAlUdfAutoBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusAutoBlokeret() As String
            Get
                Return ResourceManager.GetString("controlStatusAutoBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlstatusBatteri() As String
            Get
                Return ResourceManager.GetString("controlstatusBatteri", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusBatteristyrke() As String
            Get
                Return ResourceManager.GetString("controlStatusBatteristyrke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusDemoKlokkespilUdenLyd() As String
            Get
                Return ResourceManager.GetString("controlStatusDemoKlokkespilUdenLyd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareFejl1() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareFejl1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareFejl2() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareFejl2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareGammel1() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareGammel1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareGammel2() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareGammel2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareGammel3() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareGammel3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusFirmwareUnderUpload() As String
            Get
                Return ResourceManager.GetString("controlStatusFirmwareUnderUpload", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusHaandterminal() As String
            Get
                Return ResourceManager.GetString("controlStatusHaandterminal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusIngenForbindelse() As String
            Get
                Return ResourceManager.GetString("controlStatusIngenForbindelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusIngenStatus() As String
            Get
                Return ResourceManager.GetString("controlStatusIngenStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusIngenSvar1() As String
            Get
                Return ResourceManager.GetString("controlStatusIngenSvar1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusIngenSvar2() As String
            Get
                Return ResourceManager.GetString("controlStatusIngenSvar2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKoncertIgang1() As String
            Get
                Return ResourceManager.GetString("controlStatusKoncertIgang1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKoncertIgang2() As String
            Get
                Return ResourceManager.GetString("controlStatusKoncertIgang2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigIkkeEns1() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigIkkeEns1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigIkkeEns2() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigIkkeEns2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigMangler1() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigMangler1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigMangler2() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigMangler2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigRettet1() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigRettet1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigRettet2() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigRettet2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigRettet3() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigRettet3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusKonfigUnderUpload() As String
            Get
                Return ResourceManager.GetString("controlStatusKonfigUnderUpload", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusLugerAabne() As String
            Get
                Return ResourceManager.GetString("controlStatusLugerAabne", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusLugerBevaegelse() As String
            Get
                Return ResourceManager.GetString("controlStatusLugerBevaegelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusLugerLukkede() As String
            Get
                Return ResourceManager.GetString("controlStatusLugerLukkede", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusReboot() As String
            Get
                Return ResourceManager.GetString("controlStatusReboot", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusSignalstyrke() As String
            Get
                Return ResourceManager.GetString("controlStatusSignalstyrke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTaarnur() As String
            Get
                Return ResourceManager.GetString("controlStatusTaarnur", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTaarnurStepper() As String
            Get
                Return ResourceManager.GetString("controlStatusTaarnurStepper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTaarnurStoppet() As String
            Get
                Return ResourceManager.GetString("controlStatusTaarnurStoppet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTaarnurVenter() As String
            Get
                Return ResourceManager.GetString("controlStatusTaarnurVenter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTidAfviger() As String
            Get
                Return ResourceManager.GetString("controlStatusTidAfviger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTidIkke24Timer() As String
            Get
                Return ResourceManager.GetString("controlStatusTidIkke24Timer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTidIndsat() As String
            Get
                Return ResourceManager.GetString("controlStatusTidIndsat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTidMangler() As String
            Get
                Return ResourceManager.GetString("controlStatusTidMangler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTidSoeger() As String
            Get
                Return ResourceManager.GetString("controlStatusTidSoeger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTimeslagBlokeret() As String
            Get
                Return ResourceManager.GetString("controlStatusTimeslagBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTitel() As String
            Get
                Return ResourceManager.GetString("controlStatusTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusToolTip1() As String
            Get
                Return ResourceManager.GetString("controlStatusToolTip1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTypeMangler1() As String
            Get
                Return ResourceManager.GetString("controlStatusTypeMangler1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusTypeMangler2() As String
            Get
                Return ResourceManager.GetString("controlStatusTypeMangler2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlStatusUdgangeBlokeret() As String
            Get
                Return ResourceManager.GetString("controlStatusUdgangeBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlTitelDemo() As String
            Get
                Return ResourceManager.GetString("controlTitelDemo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlTitelKontrolpanel() As String
            Get
                Return ResourceManager.GetString("controlTitelKontrolpanel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlWorkMedd1() As String
            Get
                Return ResourceManager.GetString("controlWorkMedd1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlWorkMedd2() As String
            Get
                Return ResourceManager.GetString("controlWorkMedd2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlWorkMedd3() As String
            Get
                Return ResourceManager.GetString("controlWorkMedd3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property controlWorkMedd4() As String
            Get
                Return ResourceManager.GetString("controlWorkMedd4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CRCfejl() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CRCfejl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property daekiBetjeningssted() As String
            Get
                Return ResourceManager.GetString("daekiBetjeningssted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dagspwBrugerPassword() As String
            Get
                Return ResourceManager.GetString("dagspwBrugerPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dagspwDato() As String
            Get
                Return ResourceManager.GetString("dagspwDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dagspwBrimenoPassword() As String
            Get
                Return ResourceManager.GetString("dagspwBrimenoPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dagspwForhandlerPassword() As String
            Get
                Return ResourceManager.GetString("dagspwForhandlerPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dagspwForhandlerPassword1() As String
            Get
                Return ResourceManager.GetString("dagspwForhandlerPassword1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteÅbenHandling0() As String
            Get
                Return ResourceManager.GetString("dataPorteÅbenHandling0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteÅbenhandling1() As String
            Get
                Return ResourceManager.GetString("dataPorteÅbenhandling1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteÅbenHandling2() As String
            Get
                Return ResourceManager.GetString("dataPorteÅbenHandling2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug0() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug1() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug2() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug3() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug4() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug5() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dataPorteTilBrug6() As String
            Get
                Return ResourceManager.GetString("dataPorteTilBrug6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuAabenLuger() As String
            Get
                Return ResourceManager.GetString("dmnuAabenLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuAabenLukkeType() As String
            Get
                Return ResourceManager.GetString("dmnuAabenLukkeType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuAntalNoder() As String
            Get
                Return ResourceManager.GetString("dmnuAntalNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuBruger() As String
            Get
                Return ResourceManager.GetString("dmnuBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuComport() As String
            Get
                Return ResourceManager.GetString("dmnuComport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuComport1() As String
            Get
                Return ResourceManager.GetString("dmnuComport1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuComportLinie1() As String
            Get
                Return ResourceManager.GetString("dmnuComportLinie1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuComportLinie2() As String
            Get
                Return ResourceManager.GetString("dmnuComportLinie2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuDatoVisning() As String
            Get
                Return ResourceManager.GetString("dmnuDatoVisning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuDokHeader() As String
            Get
                Return ResourceManager.GetString("dmnuDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuDokNavn() As String
            Get
                Return ResourceManager.GetString("dmnuDokNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuDP2000ekstra() As String
            Get
                Return ResourceManager.GetString("dmnuDP2000ekstra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuDP2000Info() As String
            Get
                Return ResourceManager.GetString("dmnuDP2000Info", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuEmail() As String
            Get
                Return ResourceManager.GetString("dmnuEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuEndnuIkkeSendt() As String
            Get
                Return ResourceManager.GetString("dmnuEndnuIkkeSendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFax() As String
            Get
                Return ResourceManager.GetString("dmnuFax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFlereUdgangeAfunktioner() As String
            Get
                Return ResourceManager.GetString("dmnuFlereUdgangeAfunktioner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuForbindelse() As String
            Get
                Return ResourceManager.GetString("dmnuForbindelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuForhandler() As String
            Get
                Return ResourceManager.GetString("dmnuForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuForsink() As String
            Get
                Return ResourceManager.GetString("dmnuForsink", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFrekvens() As String
            Get
                Return ResourceManager.GetString("dmnuFrekvens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFunktion() As String
            Get
                Return ResourceManager.GetString("dmnuFunktion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFunktionerNoder() As String
            Get
                Return ResourceManager.GetString("dmnuFunktionerNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFunktionerSimple() As String
            Get
                Return ResourceManager.GetString("dmnuFunktionerSimple", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuFunktionerStyrede() As String
            Get
                Return ResourceManager.GetString("dmnuFunktionerStyrede", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuGentag() As String
            Get
                Return ResourceManager.GetString("dmnuGentag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHand1() As String
            Get
                Return ResourceManager.GetString("dmnuHand1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHand2() As String
            Get
                Return ResourceManager.GetString("dmnuHand2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHåndterminal() As String
            Get
                Return ResourceManager.GetString("dmnuHåndterminal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHardware() As String
            Get
                Return ResourceManager.GetString("dmnuHardware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHomepage() As String
            Get
                Return ResourceManager.GetString("dmnuHomepage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuHovedur() As String
            Get
                Return ResourceManager.GetString("dmnuHovedur", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuInstallationskode() As String
            Get
                Return ResourceManager.GetString("dmnuInstallationskode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKanal() As String
            Get
                Return ResourceManager.GetString("dmnuKanal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnukl() As String
            Get
                Return ResourceManager.GetString("dmnukl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKlokkespilprogrammer() As String
            Get
                Return ResourceManager.GetString("dmnuKlokkespilprogrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKonfig() As String
            Get
                Return ResourceManager.GetString("dmnuKonfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKonfigMappe() As String
            Get
                Return ResourceManager.GetString("dmnuKonfigMappe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKortnavn() As String
            Get
                Return ResourceManager.GetString("dmnuKortnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarter0() As String
            Get
                Return ResourceManager.GetString("dmnuKvarter0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarter1() As String
            Get
                Return ResourceManager.GetString("dmnuKvarter1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarter2() As String
            Get
                Return ResourceManager.GetString("dmnuKvarter2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarter3() As String
            Get
                Return ResourceManager.GetString("dmnuKvarter3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarterslagAntal() As String
            Get
                Return ResourceManager.GetString("dmnuKvarterslagAntal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarterslagPause() As String
            Get
                Return ResourceManager.GetString("dmnuKvarterslagPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuKvarterslagPuls() As String
            Get
                Return ResourceManager.GetString("dmnuKvarterslagPuls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugeåbning() As String
            Get
                Return ResourceManager.GetString("dmnuLugeåbning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLuger() As String
            Get
                Return ResourceManager.GetString("dmnuLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugerAabenFoerSlag() As String
            Get
                Return ResourceManager.GetString("dmnuLugerAabenFoerSlag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugerAabneUndertimeslag() As String
            Get
                Return ResourceManager.GetString("dmnuLugerAabneUndertimeslag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugerFindesIkke() As String
            Get
                Return ResourceManager.GetString("dmnuLugerFindesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugerLukEfterSlag() As String
            Get
                Return ResourceManager.GetString("dmnuLugerLukEfterSlag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLugetype() As String
            Get
                Return ResourceManager.GetString("dmnuLugetype", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLukLuger() As String
            Get
                Return ResourceManager.GetString("dmnuLukLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuLydVedCRCfejl() As String
            Get
                Return ResourceManager.GetString("dmnuLydVedCRCfejl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMappetTilFunktion() As String
            Get
                Return ResourceManager.GetString("dmnuMappetTilFunktion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMaxBytesDelblok() As String
            Get
                Return ResourceManager.GetString("dmnuMaxBytesDelblok", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMaxBytesKonfiguration() As String
            Get
                Return ResourceManager.GetString("dmnuMaxBytesKonfiguration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMaxBytesSendBlok() As String
            Get
                Return ResourceManager.GetString("dmnuMaxBytesSendBlok", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMaxVentHvisForan() As String
            Get
                Return ResourceManager.GetString("dmnuMaxVentHvisForan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuMinPause() As String
            Get
                Return ResourceManager.GetString("dmnuMinPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNavn() As String
            Get
                Return ResourceManager.GetString("dmnuNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNavnadr() As String
            Get
                Return ResourceManager.GetString("dmnuNavnadr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNavneOgAdresser() As String
            Get
                Return ResourceManager.GetString("dmnuNavneOgAdresser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNode() As String
            Get
                Return ResourceManager.GetString("dmnuNode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNoderSomPLNOTE() As String
            Get
                Return ResourceManager.GetString("dmnuNoderSomPLNOTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuNr() As String
            Get
                Return ResourceManager.GetString("dmnuNr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuOnline() As String
            Get
                Return ResourceManager.GetString("dmnuOnline", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPause() As String
            Get
                Return ResourceManager.GetString("dmnuPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPauseEfterProgramAfbrydelse() As String
            Get
                Return ResourceManager.GetString("dmnuPauseEfterProgramAfbrydelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPauseMlKvarterTime() As String
            Get
                Return ResourceManager.GetString("dmnuPauseMlKvarterTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPauseMlSlagSpil() As String
            Get
                Return ResourceManager.GetString("dmnuPauseMlSlagSpil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPauseMlSpilSlag() As String
            Get
                Return ResourceManager.GetString("dmnuPauseMlSpilSlag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPeriodeFasteUgeProgrammer() As String
            Get
                Return ResourceManager.GetString("dmnuPeriodeFasteUgeProgrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuProgram() As String
            Get
                Return ResourceManager.GetString("dmnuProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPuls() As String
            Get
                Return ResourceManager.GetString("dmnuPuls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuPulsLaengde() As String
            Get
                Return ResourceManager.GetString("dmnuPulsLaengde", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuRettetIkkeGemt() As String
            Get
                Return ResourceManager.GetString("dmnuRettetIkkeGemt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuRingeprogrammer() As String
            Get
                Return ResourceManager.GetString("dmnuRingeprogrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuRkFølge() As String
            Get
                Return ResourceManager.GetString("dmnuRkFølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuSekunderMlStatus() As String
            Get
                Return ResourceManager.GetString("dmnuSekunderMlStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuSekundVisning() As String
            Get
                Return ResourceManager.GetString("dmnuSekundVisning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuSeneste() As String
            Get
                Return ResourceManager.GetString("dmnuSeneste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuSimulering() As String
            Get
                Return ResourceManager.GetString("dmnuSimulering", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuslagPause() As String
            Get
                Return ResourceManager.GetString("dmnuslagPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuslagPuls() As String
            Get
                Return ResourceManager.GetString("dmnuslagPuls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuStartForbindelse() As String
            Get
                Return ResourceManager.GetString("dmnuStartForbindelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuStarttid() As String
            Get
                Return ResourceManager.GetString("dmnuStarttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuStepPuls() As String
            Get
                Return ResourceManager.GetString("dmnuStepPuls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTaarnurFindesIkke() As String
            Get
                Return ResourceManager.GetString("dmnuTaarnurFindesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTaarnurFindesIkke1() As String
            Get
                Return ResourceManager.GetString("dmnuTaarnurFindesIkke1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTårnur() As String
            Get
                Return ResourceManager.GetString("dmnuTårnur", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTidszone() As String
            Get
                Return ResourceManager.GetString("dmnuTidszone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag0() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag01() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag1() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag2() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslag3() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag3", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
