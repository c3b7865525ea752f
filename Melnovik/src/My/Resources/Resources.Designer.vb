Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Partial Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Melnovik.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property aboutteknAktuelKonfig() As String
            Get
                Return ResourceManager.GetString("aboutteknAktuelKonfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknAntalCRCFraDP2000() As String
            Get
                Return ResourceManager.GetString("aboutteknAntalCRCFraDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknAntalCRCTilDP2000() As String
            Get
                Return ResourceManager.GetString("aboutteknAntalCRCTilDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknAntalHeleTrans() As String
            Get
                Return ResourceManager.GetString("aboutteknAntalHeleTrans", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknAntalKommandoer() As String
            Get
                Return ResourceManager.GetString("aboutteknAntalKommandoer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknComport() As String
            Get
                Return ResourceManager.GetString("aboutteknComport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDataDir() As String
            Get
                Return ResourceManager.GetString("aboutteknDataDir", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDokHeader() As String
            Get
                Return ResourceManager.GetString("aboutteknDokHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDokNavn() As String
            Get
                Return ResourceManager.GetString("aboutteknDokNavn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDP2000() As String
            Get
                Return ResourceManager.GetString("aboutteknDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDP2000Demo() As String
            Get
                Return ResourceManager.GetString("aboutteknDP2000Demo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknDP2000Type() As String
            Get
                Return ResourceManager.GetString("aboutteknDP2000Type", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknEkstraInfo() As String
            Get
                Return ResourceManager.GetString("aboutteknEkstraInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknFirmware() As String
            Get
                Return ResourceManager.GetString("aboutteknFirmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknGPSFirmware() As String
            Get
                Return ResourceManager.GetString("aboutteknGPSFirmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknHelpFile() As String
            Get
                Return ResourceManager.GetString("aboutteknHelpFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknIngenForbindelse() As String
            Get
                Return ResourceManager.GetString("aboutteknIngenForbindelse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknNavnOS() As String
            Get
                Return ResourceManager.GetString("aboutteknNavnOS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknNavnOSFindesIkke() As String
            Get
                Return ResourceManager.GetString("aboutteknNavnOSFindesIkke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknOffline() As String
            Get
                Return ResourceManager.GetString("aboutteknOffline", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknProgramDir() As String
            Get
                Return ResourceManager.GetString("aboutteknProgramDir", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknSenestSend() As String
            Get
                Return ResourceManager.GetString("aboutteknSenestSend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknSerienr() As String
            Get
                Return ResourceManager.GetString("aboutteknSerienr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknStatistik() As String
            Get
                Return ResourceManager.GetString("aboutteknStatistik", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknSystemInfo() As String
            Get
                Return ResourceManager.GetString("aboutteknSystemInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknUTC() As String
            Get
                Return ResourceManager.GetString("aboutteknUTC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknVersion() As String
            Get
                Return ResourceManager.GetString("aboutteknVersion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknVersionOS() As String
            Get
                Return ResourceManager.GetString("aboutteknVersionOS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknVersionOSFindesIkke() As String
            Get
                Return ResourceManager.GetString("aboutteknVersionOSFindesIkke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aboutteknWiFiFirmware() As String
            Get
                Return ResourceManager.GetString("aboutteknWiFiFirmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterAfslutter() As String
            Get
                Return ResourceManager.GetString("adapterAfslutter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterAfsluttet() As String
            Get
                Return ResourceManager.GetString("adapterAfsluttet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterDokHeader() As String
            Get
                Return ResourceManager.GetString("adapterDokHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterDokNavn() As String
            Get
                Return ResourceManager.GetString("adapterDokNavn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterHenter() As String
            Get
                Return ResourceManager.GetString("adapterHenter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterParameter() As String
            Get
                Return ResourceManager.GetString("adapterParameter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterSkriver() As String
            Get
                Return ResourceManager.GetString("adapterSkriver", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterSvar() As String
            Get
                Return ResourceManager.GetString("adapterSvar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterTilslutter() As String
            Get
                Return ResourceManager.GetString("adapterTilslutter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterTilsluttet() As String
            Get
                Return ResourceManager.GetString("adapterTilsluttet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdapterUkendtStatus() As String
            Get
                Return ResourceManager.GetString("AdapterUkendtStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property adapterVærdi() As String
            Get
                Return ResourceManager.GetString("adapterVærdi", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property afunkFunktion() As String
            Get
                Return ResourceManager.GetString("afunkFunktion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property afunkNavn() As String
            Get
                Return ResourceManager.GetString("afunkNavn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property afunkUdgange() As String
            Get
                Return ResourceManager.GetString("afunkUdgange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkForsinkelse() As String
            Get
                Return ResourceManager.GetString("anfunkForsinkelse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkFunktion() As String
            Get
                Return ResourceManager.GetString("anfunkFunktion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkKlokkespilFindes() As String
            Get
                Return ResourceManager.GetString("anfunkKlokkespilFindes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkKlokkespilFindesEjRet() As String
            Get
                Return ResourceManager.GetString("anfunkKlokkespilFindesEjRet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkNavnCZZ0() As String
            Get
                Return ResourceManager.GetString("anfunkNavnCZZ0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkNavnCZZ1() As String
            Get
                Return ResourceManager.GetString("anfunkNavnCZZ1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkNavnCZZ5() As String
            Get
                Return ResourceManager.GetString("anfunkNavnCZZ5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkNavnCZZ6() As String
            Get
                Return ResourceManager.GetString("anfunkNavnCZZ6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkNode() As String
            Get
                Return ResourceManager.GetString("anfunkNode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkPause() As String
            Get
                Return ResourceManager.GetString("anfunkPause", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkPuls() As String
            Get
                Return ResourceManager.GetString("anfunkPuls", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property anfunkUdgang() As String
            Get
                Return ResourceManager.GetString("anfunkUdgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Melnovik_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Melnovik_background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Melnovik_helplogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Melnovik_helplogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Melnovik_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Melnovik_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Melnovik_splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Melnovik_splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bfunkFunktion() As String
            Get
                Return ResourceManager.GetString("bfunkFunktion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bfunkNavn() As String
            Get
                Return ResourceManager.GetString("bfunkNavn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bfunkUdgang() As String
            Get
                Return ResourceManager.GetString("bfunkUdgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bfunkUdgangNavn() As String
            Get
                Return ResourceManager.GetString("bfunkUdgangNavn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnDelete() As String
            Get
                Return ResourceManager.GetString("btnDelete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubt6870() As String
            Get
                Return ResourceManager.GetString("commenubt6870", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubtMelnovikIP() As String
            Get
                Return ResourceManager.GetString("commenubtMelnovikIP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubtnModuleIP() As String
            Get
                Return ResourceManager.GetString("commenubtnModuleIP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubtnPingIP() As String
            Get
                Return ResourceManager.GetString("commenubtnPingIP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubtnSave() As String
            Get
                Return ResourceManager.GetString("commenubtnSave", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenubtnUpdate() As String
            Get
                Return ResourceManager.GetString("commenubtnUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide1() As String
            Get
                Return ResourceManager.GetString("commenuGuide1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide10() As String
            Get
                Return ResourceManager.GetString("commenuGuide10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide11() As String
            Get
                Return ResourceManager.GetString("commenuGuide11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide12() As String
            Get
                Return ResourceManager.GetString("commenuGuide12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide13() As String
            Get
                Return ResourceManager.GetString("commenuGuide13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide14() As String
            Get
                Return ResourceManager.GetString("commenuGuide14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide15() As String
            Get
                Return ResourceManager.GetString("commenuGuide15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide16() As String
            Get
                Return ResourceManager.GetString("commenuGuide16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide17() As String
            Get
                Return ResourceManager.GetString("commenuGuide17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide18() As String
            Get
                Return ResourceManager.GetString("commenuGuide18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide19() As String
            Get
                Return ResourceManager.GetString("commenuGuide19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide2() As String
            Get
                Return ResourceManager.GetString("commenuGuide2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide20() As String
            Get
                Return ResourceManager.GetString("commenuGuide20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide3() As String
            Get
                Return ResourceManager.GetString("commenuGuide3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide4() As String
            Get
                Return ResourceManager.GetString("commenuGuide4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide5() As String
            Get
                Return ResourceManager.GetString("commenuGuide5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide6() As String
            Get
                Return ResourceManager.GetString("commenuGuide6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide7() As String
            Get
                Return ResourceManager.GetString("commenuGuide7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide8() As String
            Get
                Return ResourceManager.GetString("commenuGuide8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuGuide9() As String
            Get
                Return ResourceManager.GetString("commenuGuide9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulbl_IPadr() As String
            Get
                Return ResourceManager.GetString("commenulbl_IPadr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblComport() As String
            Get
                Return ResourceManager.GetString("commenulblComport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblGateway() As String
            Get
                Return ResourceManager.GetString("commenulblGateway", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblHelp() As String
            Get
                Return ResourceManager.GetString("commenulblHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblPassword() As String
            Get
                Return ResourceManager.GetString("commenulblPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblSSIDname() As String
            Get
                Return ResourceManager.GetString("commenulblSSIDname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblTCP1() As String
            Get
                Return ResourceManager.GetString("commenulblTCP1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblTCP2() As String
            Get
                Return ResourceManager.GetString("commenulblTCP2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenulblThisPC() As String
            Get
                Return ResourceManager.GetString("commenulblThisPC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing0() As String
            Get
                Return ResourceManager.GetString("commenumsgPing0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing1() As String
            Get
                Return ResourceManager.GetString("commenumsgPing1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing2() As String
            Get
                Return ResourceManager.GetString("commenumsgPing2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing3() As String
            Get
                Return ResourceManager.GetString("commenumsgPing3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing4() As String
            Get
                Return ResourceManager.GetString("commenumsgPing4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing5() As String
            Get
                Return ResourceManager.GetString("commenumsgPing5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing6() As String
            Get
                Return ResourceManager.GetString("commenumsgPing6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenumsgPing7() As String
            Get
                Return ResourceManager.GetString("commenumsgPing7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuNoWiFiport1() As String
            Get
                Return ResourceManager.GetString("commenuNoWiFiport1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuNoWiFiport2() As String
            Get
                Return ResourceManager.GetString("commenuNoWiFiport2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuNoWiFiport3() As String
            Get
                Return ResourceManager.GetString("commenuNoWiFiport3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuOneComport() As String
            Get
                Return ResourceManager.GetString("commenuOneComport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenurbComport() As String
            Get
                Return ResourceManager.GetString("commenurbComport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuToolTip1() As String
            Get
                Return ResourceManager.GetString("commenuToolTip1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuToolTip2() As String
            Get
                Return ResourceManager.GetString("commenuToolTip2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commenuToolTip3() As String
            Get
                Return ResourceManager.GetString("commenuToolTip3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commnubtGem() As String
            Get
                Return ResourceManager.GetString("commnubtGem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commnulblOpstart() As String
            Get
                Return ResourceManager.GetString("commnulblOpstart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnAfslut() As String
            Get
                Return ResourceManager.GetString("controlBtnAfslut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnAutomatik() As String
            Get
                Return ResourceManager.GetString("controlBtnAutomatik", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnProgramStart() As String
            Get
                Return ResourceManager.GetString("controlBtnProgramStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnProgramStop() As String
            Get
                Return ResourceManager.GetString("controlBtnProgramStop", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnStartIgen() As String
            Get
                Return ResourceManager.GetString("controlBtnStartIgen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnStopAlt() As String
            Get
                Return ResourceManager.GetString("controlBtnStopAlt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnTimeslag() As String
            Get
                Return ResourceManager.GetString("controlBtnTimeslag", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlBtnUdgang() As String
            Get
                Return ResourceManager.GetString("controlBtnUdgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlColumnNr() As String
            Get
                Return ResourceManager.GetString("controlColumnNr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlColumnUdgang() As String
            Get
                Return ResourceManager.GetString("controlColumnUdgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlColumnVaelgPgm() As String
            Get
                Return ResourceManager.GetString("controlColumnVaelgPgm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlDP2000test() As String
            Get
                Return ResourceManager.GetString("controlDP2000test", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlGbBloker() As String
            Get
                Return ResourceManager.GetString("controlGbBloker", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlGbUdgangStatus() As String
            Get
                Return ResourceManager.GetString("controlGbUdgangStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlGuide1() As String
            Get
                Return ResourceManager.GetString("controlGuide1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlGuide2() As String
            Get
                Return ResourceManager.GetString("controlGuide2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlGuide3() As String
            Get
                Return ResourceManager.GetString("controlGuide3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlHentDialogFiltitel() As String
            Get
                Return ResourceManager.GetString("controlHentDialogFiltitel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlHentDialogTitel() As String
            Get
                Return ResourceManager.GetString("controlHentDialogTitel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlIndtastDato() As String
            Get
                Return ResourceManager.GetString("controlIndtastDato", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlIndtastKlokkeslæt() As String
            Get
                Return ResourceManager.GetString("controlIndtastKlokkeslæt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlLblIgang() As String
            Get
                Return ResourceManager.GetString("controlLblIgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlLblNaeste() As String
            Get
                Return ResourceManager.GetString("controlLblNaeste", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuCommunication1() As String
            Get
                Return ResourceManager.GetString("controlMenuCommunication1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuCommunication2() As String
            Get
                Return ResourceManager.GetString("controlMenuCommunication2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuCommunication3() As String
            Get
                Return ResourceManager.GetString("controlMenuCommunication3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuCommunication4() As String
            Get
                Return ResourceManager.GetString("controlMenuCommunication4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuDrivers1() As String
            Get
                Return ResourceManager.GetString("controlMenuDrivers1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFiler() As String
            Get
                Return ResourceManager.GetString("controlMenuFiler", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerAfslut() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerAfslut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerChangeChurch() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerChangeChurch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerFlereDP2000() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerFlereDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerHent() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerHent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerHentDemo() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerHentDemo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerHentLog() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerHentLog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerHentMappe() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerHentMappe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerIPtool1() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerIPtool1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerIPtool2() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerIPtool2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerResetDP2000() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerResetDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSend() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlmenuFilerSendEmail() As String
            Get
                Return ResourceManager.GetString("controlmenuFilerSendEmail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSendFirmware() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSendFirmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSupport1() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSupport1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSupport1a() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSupport1a", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSupport2() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSupport2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSupport3() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSupport3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSupport4() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSupport4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerSystemindstillinger() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerSystemindstillinger", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFilerTidlKonfig() As String
            Get
                Return ResourceManager.GetString("controlMenuFilerTidlKonfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelse() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseAdapter() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseAdapter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseAfbryd() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseAfbryd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseCommlog() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseCommlog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseCommtrace() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseCommtrace", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseEmullog() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseEmullog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseMidlPort() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseMidlPort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseOpstartDP2000() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseOpstartDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseSignalstyrke() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseSignalstyrke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseStart() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuForbindelseStop() As String
            Get
                Return ResourceManager.GetString("controlMenuForbindelseStop", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlmenuFunktioner() As String
            Get
                Return ResourceManager.GetString("controlmenuFunktioner", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerDaekIndspil() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerDaekIndspil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerDaektest() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerDaektest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerDaekVis() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerDaekVis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerDanSDkort() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerDanSDkort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerSaetRTC() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerSaetRTC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerSerienr() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerSerienr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerStartSoeg() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerStartSoeg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerSynkTaarnur() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerSynkTaarnur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTest() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestDP2000() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestDP2000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestNodetest() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestNodetest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestSætDP2000ur() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestSætDP2000ur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestStartTårnur() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestStartTårnur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestStopTårnur() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestStopTårnur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestUdgang() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestUdgang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestUdgangIndspil() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestUdgangIndspil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuFunktionerTestUdgangVis() As String
            Get
                Return ResourceManager.GetString("controlMenuFunktionerTestUdgangVis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelp() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpGenerel() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpGenerel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpIndeks() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpIndeks", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpIndhold() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpIndhold", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpKontrollerHjælp() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpKontrollerHjælp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpKontrollerOpdat() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpKontrollerOpdat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuHjaelpOm() As String
            Get
                Return ResourceManager.GetString("controlMenuHjaelpOm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuIndstillinger() As String
            Get
                Return ResourceManager.GetString("controlMenuIndstillinger", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuKoncert() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property controlMenuKoncertSpilKeyboard() As String
            Get
                Return ResourceManager.GetString("controlMenuKoncertSpilKeyboard", resourceCulture)
            End Get
        End Property
        
    End Module
End Namespace
