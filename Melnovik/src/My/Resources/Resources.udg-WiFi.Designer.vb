Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property udgUdgangType1() As String
            Get
                Return ResourceManager.GetString("udgUdgangType1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgUdgangType2() As String
            Get
                Return ResourceManager.GetString("udgUdgangType2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgUdgangType3() As String
            Get
                Return ResourceManager.GetString("udgUdgangType3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgUdgangType4() As String
            Get
                Return ResourceManager.GetString("udgUdgangType4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgVises() As String
            Get
                Return ResourceManager.GetString("udgVises", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuAdvarselOverlapTimeslagprogram() As String
            Get
                Return ResourceManager.GetString("umnuAdvarselOverlapTimeslagprogram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuAntalMdrAdvarsel() As String
            Get
                Return ResourceManager.GetString("umnuAntalMdrAdvarsel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuAntalMdrOverførsel() As String
            Get
                Return ResourceManager.GetString("umnuAntalMdrOverførsel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuAntalNoder() As String
            Get
                Return ResourceManager.GetString("umnuAntalNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuComport() As String
            Get
                Return ResourceManager.GetString("umnuComport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDag() As String
            Get
                Return ResourceManager.GetString("umnuDag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDagMåned() As String
            Get
                Return ResourceManager.GetString("umnuDagMåned", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDato() As String
            Get
                Return ResourceManager.GetString("umnuDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDatofra() As String
            Get
                Return ResourceManager.GetString("umnuDatofra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDatoTidFormat() As String
            Get
                Return ResourceManager.GetString("umnuDatoTidFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDatotil() As String
            Get
                Return ResourceManager.GetString("umnuDatotil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDokHeaderIndstillinger() As String
            Get
                Return ResourceManager.GetString("umnuDokHeaderIndstillinger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDokHeaderKalender() As String
            Get
                Return ResourceManager.GetString("umnuDokHeaderKalender", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDokNavnIndstillinger() As String
            Get
                Return ResourceManager.GetString("umnuDokNavnIndstillinger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuDokNavnKalender() As String
            Get
                Return ResourceManager.GetString("umnuDokNavnKalender", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuFasteDatoerHvertÅr() As String
            Get
                Return ResourceManager.GetString("umnuFasteDatoerHvertÅr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuFasteUgeprogrammer() As String
            Get
                Return ResourceManager.GetString("umnuFasteUgeprogrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuForskydeligeDageAdvent() As String
            Get
                Return ResourceManager.GetString("umnuForskydeligeDageAdvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuForskydeligeDagePåske() As String
            Get
                Return ResourceManager.GetString("umnuForskydeligeDagePåske", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuForskydeligeDatoer() As String
            Get
                Return ResourceManager.GetString("umnuForskydeligeDatoer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuFra() As String
            Get
                Return ResourceManager.GetString("umnuFra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuFunktion() As String
            Get
                Return ResourceManager.GetString("umnuFunktion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKalender() As String
            Get
                Return ResourceManager.GetString("umnuKalender", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKalenderFasteOpl() As String
            Get
                Return ResourceManager.GetString("umnuKalenderFasteOpl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKl() As String
            Get
                Return ResourceManager.GetString("umnuKl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKlokkespilProgrammer() As String
            Get
                Return ResourceManager.GetString("umnuKlokkespilProgrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKlokkespilRækkefølge() As String
            Get
                Return ResourceManager.GetString("umnuKlokkespilRækkefølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKonfigMappe() As String
            Get
                Return ResourceManager.GetString("umnuKonfigMappe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuKonkreteDatoer() As String
            Get
                Return ResourceManager.GetString("umnuKonkreteDatoer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuLugeåbning() As String
            Get
                Return ResourceManager.GetString("umnuLugeåbning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuMånedDag() As String
            Get
                Return ResourceManager.GetString("umnuMånedDag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuNavn() As String
            Get
                Return ResourceManager.GetString("umnuNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuOverførsel() As String
            Get
                Return ResourceManager.GetString("umnuOverførsel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuPåskeDatoer() As String
            Get
                Return ResourceManager.GetString("umnuPåskeDatoer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuPort() As String
            Get
                Return ResourceManager.GetString("umnuPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuProgram() As String
            Get
                Return ResourceManager.GetString("umnuProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuProgramnavn() As String
            Get
                Return ResourceManager.GetString("umnuProgramnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuProgramRækkefølge() As String
            Get
                Return ResourceManager.GetString("umnuProgramRækkefølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuRingeprogrammer() As String
            Get
                Return ResourceManager.GetString("umnuRingeprogrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuRkfølge() As String
            Get
                Return ResourceManager.GetString("umnuRkfølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuSeneste() As String
            Get
                Return ResourceManager.GetString("umnuSeneste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuStartStatus() As String
            Get
                Return ResourceManager.GetString("umnuStartStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuStarttid() As String
            Get
                Return ResourceManager.GetString("umnuStarttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuTil() As String
            Get
                Return ResourceManager.GetString("umnuTil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuUgedag() As String
            Get
                Return ResourceManager.GetString("umnuUgedag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuUgeprogrammer() As String
            Get
                Return ResourceManager.GetString("umnuUgeprogrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuVarighed() As String
            Get
                Return ResourceManager.GetString("umnuVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuVarighedExclLuger() As String
            Get
                Return ResourceManager.GetString("umnuVarighedExclLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property umnuVisning() As String
            Get
                Return ResourceManager.GetString("umnuVisning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UsermenuiCal() As String
            Get
                Return ResourceManager.GetString("UsermenuiCal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property visfilDoknavn() As String
            Get
                Return ResourceManager.GetString("visfilDoknavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property visfilFilnavn() As String
            Get
                Return ResourceManager.GetString("visfilFilnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property visfilVindueTitel() As String
            Get
                Return ResourceManager.GetString("visfilVindueTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogDato() As String
            Get
                Return ResourceManager.GetString("vislogDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogDokHeader() As String
            Get
                Return ResourceManager.GetString("vislogDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogDoknavn() As String
            Get
                Return ResourceManager.GetString("vislogDoknavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogKl() As String
            Get
                Return ResourceManager.GetString("vislogKl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogMeddelelse() As String
            Get
                Return ResourceManager.GetString("vislogMeddelelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogMeddnr() As String
            Get
                Return ResourceManager.GetString("vislogMeddnr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vislogMeddtype() As String
            Get
                Return ResourceManager.GetString("vislogMeddtype", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vismidiDokHeader() As String
            Get
                Return ResourceManager.GetString("vismidiDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vismidiDoknavn() As String
            Get
                Return ResourceManager.GetString("vismidiDoknavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi1() As String
            Get
                Return ResourceManager.GetString("WiFi1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi2() As String
            Get
                Return ResourceManager.GetString("WiFi2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi3() As String
            Get
                Return ResourceManager.GetString("WiFi3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi4() As String
            Get
                Return ResourceManager.GetString("WiFi4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi5() As String
            Get
                Return ResourceManager.GetString("WiFi5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi6() As String
            Get
                Return ResourceManager.GetString("WiFi6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi7() As String
            Get
                Return ResourceManager.GetString("WiFi7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi8() As String
            Get
                Return ResourceManager.GetString("WiFi8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WiFi9() As String
            Get
                Return ResourceManager.GetString("WiFi9", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Melnovik.My.MySettings
            Get
                Return Global.Melnovik.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
