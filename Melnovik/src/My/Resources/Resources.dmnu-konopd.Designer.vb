Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property dmnuTimeslag4() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslag4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslagFindesIkke() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslagFindesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslagMed4Kvarter() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslagMed4Kvarter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslagPause() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslagPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslagPuls() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslagPuls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTimeslagType() As String
            Get
                Return ResourceManager.GetString("dmnuTimeslagType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuTlf() As String
            Get
                Return ResourceManager.GetString("dmnuTlf", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuType() As String
            Get
                Return ResourceManager.GetString("dmnuType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuUdgang() As String
            Get
                Return ResourceManager.GetString("dmnuUdgang", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuUdgangeOgMapning() As String
            Get
                Return ResourceManager.GetString("dmnuUdgangeOgMapning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuUdgangKvarter() As String
            Get
                Return ResourceManager.GetString("dmnuUdgangKvarter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuUdgangTime() As String
            Get
                Return ResourceManager.GetString("dmnuUdgangTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuUgedagvisning() As String
            Get
                Return ResourceManager.GetString("dmnuUgedagvisning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVarighed() As String
            Get
                Return ResourceManager.GetString("dmnuVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVarighed1() As String
            Get
                Return ResourceManager.GetString("dmnuVarighed1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVarighedExclLuger() As String
            Get
                Return ResourceManager.GetString("dmnuVarighedExclLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVentetid() As String
            Get
                Return ResourceManager.GetString("dmnuVentetid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVentetidEfterSend() As String
            Get
                Return ResourceManager.GetString("dmnuVentetidEfterSend", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVentLukEfterProgAfbrydelse() As String
            Get
                Return ResourceManager.GetString("dmnuVentLukEfterProgAfbrydelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVentLukEfterUdfald() As String
            Get
                Return ResourceManager.GetString("dmnuVentLukEfterUdfald", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dmnuVises() As String
            Get
                Return ResourceManager.GetString("dmnuVises", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dplogDato() As String
            Get
                Return ResourceManager.GetString("dplogDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dplogFilnavn() As String
            Get
                Return ResourceManager.GetString("dplogFilnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dplogKl() As String
            Get
                Return ResourceManager.GetString("dplogKl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrudtUnderdelsvar() As String
            Get
                Return ResourceManager.GetString("emulAfbrudtUnderdelsvar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrudtUnderSvar() As String
            Get
                Return ResourceManager.GetString("emulAfbrudtUnderSvar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrudtVentenCTS() As String
            Get
                Return ResourceManager.GetString("emulAfbrudtVentenCTS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrydesForMangeNulBytes() As String
            Get
                Return ResourceManager.GetString("emulAfbrydesForMangeNulBytes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrydesForMangeRetrans() As String
            Get
                Return ResourceManager.GetString("emulAfbrydesForMangeRetrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulAfbrydeslangTidVentenCTS() As String
            Get
                Return ResourceManager.GetString("emulAfbrydeslangTidVentenCTS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulDokHeader() As String
            Get
                Return ResourceManager.GetString("emulDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulDokNavn() As String
            Get
                Return ResourceManager.GetString("emulDokNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulDvaleStandby() As String
            Get
                Return ResourceManager.GetString("emulDvaleStandby", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulFejl() As String
            Get
                Return ResourceManager.GetString("emulFejl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulForFåFelter() As String
            Get
                Return ResourceManager.GetString("emulForFåFelter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulObjectDisposed() As String
            Get
                Return ResourceManager.GetString("emulObjectDisposed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulTimeoutLæsning() As String
            Get
                Return ResourceManager.GetString("emulTimeoutLæsning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulTimeoutMlKarakterer() As String
            Get
                Return ResourceManager.GetString("emulTimeoutMlKarakterer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulTimeoutSkrivning() As String
            Get
                Return ResourceManager.GetString("emulTimeoutSkrivning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulUkendtFejl() As String
            Get
                Return ResourceManager.GetString("emulUkendtFejl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property emulUnauthorized() As String
            Get
                Return ResourceManager.GetString("emulUnauthorized", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F1() As String
            Get
                Return ResourceManager.GetString("F1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F1JA() As String
            Get
                Return ResourceManager.GetString("F1JA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property F1OK() As String
            Get
                Return ResourceManager.GetString("F1OK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fastdown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fastdown", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fastup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fastup", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flereGlNavn() As String
            Get
                Return ResourceManager.GetString("flereGlNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property flereNavn() As String
            Get
                Return ResourceManager.GetString("flereNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgress1() As String
            Get
                Return ResourceManager.GetString("frmProgress1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgressBar1() As String
            Get
                Return ResourceManager.GetString("frmProgressBar1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgressBar2() As String
            Get
                Return ResourceManager.GetString("frmProgressBar2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgressBar3() As String
            Get
                Return ResourceManager.GetString("frmProgressBar3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgressBar4() As String
            Get
                Return ResourceManager.GetString("frmProgressBar4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmProgressBar5() As String
            Get
                Return ResourceManager.GetString("frmProgressBar5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmRemote() As String
            Get
                Return ResourceManager.GetString("frmRemote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmRemoteNavn() As String
            Get
                Return ResourceManager.GetString("frmRemoteNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmStatuslblDP2000() As String
            Get
                Return ResourceManager.GetString("frmStatuslblDP2000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnH00() As String
            Get
                Return ResourceManager.GetString("funknavnH00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnH15() As String
            Get
                Return ResourceManager.GetString("funknavnH15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnH30() As String
            Get
                Return ResourceManager.GetString("funknavnH30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnH45() As String
            Get
                Return ResourceManager.GetString("funknavnH45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnHSB() As String
            Get
                Return ResourceManager.GetString("funknavnHSB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property funknavnHSF() As String
            Get
                Return ResourceManager.GetString("funknavnHSF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gem() As String
            Get
                Return ResourceManager.GetString("Gem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GemUpload() As String
            Get
                Return ResourceManager.GetString("GemUpload", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genAdd() As String
            Get
                Return ResourceManager.GetString("genAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genAfbryd() As String
            Get
                Return ResourceManager.GetString("genAfbryd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genAllDatoLande() As String
            Get
                Return ResourceManager.GetString("genAllDatoLande", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genAnnuller() As String
            Get
                Return ResourceManager.GetString("genAnnuller", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genMelnovik() As String
            Get
                Return ResourceManager.GetString("genMelnovik", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genDelete() As String
            Get
                Return ResourceManager.GetString("genDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genDemo() As String
            Get
                Return ResourceManager.GetString("genDemo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genFunkNavnNUL() As String
            Get
                Return ResourceManager.GetString("genFunkNavnNUL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genGem() As String
            Get
                Return ResourceManager.GetString("genGem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genJa() As String
            Get
                Return ResourceManager.GetString("genJa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalD() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalE() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalF() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalK() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalU() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeEntalUkendt() As String
            Get
                Return ResourceManager.GetString("genKalendertypeEntalUkendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genkalendertypeFlertalD() As String
            Get
                Return ResourceManager.GetString("genkalendertypeFlertalD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeFlertalE() As String
            Get
                Return ResourceManager.GetString("genKalendertypeFlertalE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeFlertalF() As String
            Get
                Return ResourceManager.GetString("genKalendertypeFlertalF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeFlertalK() As String
            Get
                Return ResourceManager.GetString("genKalendertypeFlertalK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeFlertalU() As String
            Get
                Return ResourceManager.GetString("genKalendertypeFlertalU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genKalendertypeFlertalUkendt() As String
            Get
                Return ResourceManager.GetString("genKalendertypeFlertalUkendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genLuk() As String
            Get
                Return ResourceManager.GetString("genLuk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genMeddelelsesnr() As String
            Get
                Return ResourceManager.GetString("genMeddelelsesnr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genModify() As String
            Get
                Return ResourceManager.GetString("genModify", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genNej() As String
            Get
                Return ResourceManager.GetString("genNej", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genNy() As String
            Get
                Return ResourceManager.GetString("genNy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genOK() As String
            Get
                Return ResourceManager.GetString("genOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genOpdater() As String
            Get
                Return ResourceManager.GetString("genOpdater", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genPgmnavnP900() As String
            Get
                Return ResourceManager.GetString("genPgmnavnP900", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genPgmnavnP901() As String
            Get
                Return ResourceManager.GetString("genPgmnavnP901", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genPgmnavnP9LU() As String
            Get
                Return ResourceManager.GetString("genPgmnavnP9LU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genPgmnavnP9PL() As String
            Get
                Return ResourceManager.GetString("genPgmnavnP9PL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genPgmnavnUkendt() As String
            Get
                Return ResourceManager.GetString("genPgmnavnUkendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype0() As String
            Get
                Return ResourceManager.GetString("genSlagtype0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype1() As String
            Get
                Return ResourceManager.GetString("genSlagtype1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype2() As String
            Get
                Return ResourceManager.GetString("genSlagtype2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype3() As String
            Get
                Return ResourceManager.GetString("genSlagtype3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype4() As String
            Get
                Return ResourceManager.GetString("genSlagtype4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSlagtype5() As String
            Get
                Return ResourceManager.GetString("genSlagtype5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSoeg() As String
            Get
                Return ResourceManager.GetString("genSoeg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genStart() As String
            Get
                Return ResourceManager.GetString("genStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genStop() As String
            Get
                Return ResourceManager.GetString("genStop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemFejlMedd1() As String
            Get
                Return ResourceManager.GetString("genSystemFejlMedd1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemFejlMedd2() As String
            Get
                Return ResourceManager.GetString("genSystemFejlMedd2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl1() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl2() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl3() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl4() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl5() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genSystemUkendtFejl6() As String
            Get
                Return ResourceManager.GetString("genSystemUkendtFejl6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gentekstUkendt() As String
            Get
                Return ResourceManager.GetString("gentekstUkendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genUkendt() As String
            Get
                Return ResourceManager.GetString("genUkendt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property genVis() As String
            Get
                Return ResourceManager.GetString("genVis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haAabenLukketype1() As String
            Get
                Return ResourceManager.GetString("haAabenLukketype1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haAabenLukketype2() As String
            Get
                Return ResourceManager.GetString("haAabenLukketype2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haAabenLukketype3() As String
            Get
                Return ResourceManager.GetString("haAabenLukketype3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haAabneLuger() As String
            Get
                Return ResourceManager.GetString("haAabneLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haLugerFindes() As String
            Get
                Return ResourceManager.GetString("haLugerFindes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haLugetype1() As String
            Get
                Return ResourceManager.GetString("haLugetype1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haLugetype2() As String
            Get
                Return ResourceManager.GetString("haLugetype2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property haLukLuger() As String
            Get
                Return ResourceManager.GetString("haLukLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property help() As String
            Get
                Return ResourceManager.GetString("help", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HelpPopup() As String
            Get
                Return ResourceManager.GetString("HelpPopup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwForbindelseFast() As String
            Get
                Return ResourceManager.GetString("hwForbindelseFast", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwForbindelseTrådløs() As String
            Get
                Return ResourceManager.GetString("hwForbindelseTrådløs", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwSimuleringKode0() As String
            Get
                Return ResourceManager.GetString("hwSimuleringKode0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwSimuleringKode1() As String
            Get
                Return ResourceManager.GetString("hwSimuleringKode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwSimuleringKode2() As String
            Get
                Return ResourceManager.GetString("hwSimuleringKode2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwStartKode0() As String
            Get
                Return ResourceManager.GetString("hwStartKode0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hwStartKode1() As String
            Get
                Return ResourceManager.GetString("hwStartKode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalCalenderExist() As String
            Get
                Return ResourceManager.GetString("iCalCalenderExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalchurchname() As String
            Get
                Return ResourceManager.GetString("iCalchurchname", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalGuide1() As String
            Get
                Return ResourceManager.GetString("iCalGuide1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalGuide2() As String
            Get
                Return ResourceManager.GetString("iCalGuide2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalGuide2a() As String
            Get
                Return ResourceManager.GetString("iCalGuide2a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalGuide3() As String
            Get
                Return ResourceManager.GetString("iCalGuide3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalGuide4() As String
            Get
                Return ResourceManager.GetString("iCalGuide4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalID() As String
            Get
                Return ResourceManager.GetString("iCalID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalPRGmissing() As String
            Get
                Return ResourceManager.GetString("iCalPRGmissing", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalPRGmissingMelnovik() As String
            Get
                Return ResourceManager.GetString("iCalPRGmissingMelnovik", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalRefmissingA() As String
            Get
                Return ResourceManager.GetString("iCalRefmissingA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalRefmissingB() As String
            Get
                Return ResourceManager.GetString("iCalRefmissingB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property iCalUsedbyAnotherProcess() As String
            Get
                Return ResourceManager.GetString("iCalUsedbyAnotherProcess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImgAktiv() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgAktiv", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ImgBlokeret() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgBlokeret", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ImgTom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImgTom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inifilPCStandard() As String
            Get
                Return ResourceManager.GetString("inifilPCStandard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1FolderDialogHeader() As String
            Get
                Return ResourceManager.GetString("inst1FolderDialogHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie1() As String
            Get
                Return ResourceManager.GetString("inst1Linie1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie2() As String
            Get
                Return ResourceManager.GetString("inst1Linie2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie3() As String
            Get
                Return ResourceManager.GetString("inst1Linie3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie4() As String
            Get
                Return ResourceManager.GetString("inst1Linie4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie5a() As String
            Get
                Return ResourceManager.GetString("inst1Linie5a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie5b() As String
            Get
                Return ResourceManager.GetString("inst1Linie5b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inst1Linie6() As String
            Get
                Return ResourceManager.GetString("inst1Linie6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgDag() As String
            Get
                Return ResourceManager.GetString("kalgDag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgDagMaaned() As String
            Get
                Return ResourceManager.GetString("kalgDagMaaned", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgDato() As String
            Get
                Return ResourceManager.GetString("kalgDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgDatofra() As String
            Get
                Return ResourceManager.GetString("kalgDatofra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgDatotil() As String
            Get
                Return ResourceManager.GetString("kalgDatotil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgForskyd() As String
            Get
                Return ResourceManager.GetString("kalgForskyd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgFra() As String
            Get
                Return ResourceManager.GetString("kalgFra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgMaaned() As String
            Get
                Return ResourceManager.GetString("kalgMaaned", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgMaanedDag() As String
            Get
                Return ResourceManager.GetString("kalgMaanedDag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgPgm() As String
            Get
                Return ResourceManager.GetString("kalgPgm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgPgmnavn() As String
            Get
                Return ResourceManager.GetString("kalgPgmnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgProgram() As String
            Get
                Return ResourceManager.GetString("kalgProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgRelativ() As String
            Get
                Return ResourceManager.GetString("kalgRelativ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgTidspunkt() As String
            Get
                Return ResourceManager.GetString("kalgTidspunkt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgTil() As String
            Get
                Return ResourceManager.GetString("kalgTil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgUgedag() As String
            Get
                Return ResourceManager.GetString("kalgUgedag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalgVarighed() As String
            Get
                Return ResourceManager.GetString("kalgVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalHusk() As String
            Get
                Return ResourceManager.GetString("kalHusk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kaliCalUpload() As String
            Get
                Return ResourceManager.GetString("kaliCalUpload", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalifAntalDage() As String
            Get
                Return ResourceManager.GetString("kalifAntalDage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalifNavn() As String
            Get
                Return ResourceManager.GetString("kalifNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalipDato() As String
            Get
                Return ResourceManager.GetString("kalipDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalkProgrammer() As String
            Get
                Return ResourceManager.GetString("kalkProgrammer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalToolTip1() As String
            Get
                Return ResourceManager.GetString("kalToolTip1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalToolTip2() As String
            Get
                Return ResourceManager.GetString("kalToolTip2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kalToolTip3() As String
            Get
                Return ResourceManager.GetString("kalToolTip3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Kimning() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Kimning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokAntalNoder() As String
            Get
                Return ResourceManager.GetString("klokAntalNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Klokkelyd() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Klokkelyd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokLugeÅbning() As String
            Get
                Return ResourceManager.GetString("klokLugeÅbning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokNavn() As String
            Get
                Return ResourceManager.GetString("klokNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokOpenDialogFilter() As String
            Get
                Return ResourceManager.GetString("klokOpenDialogFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokOpenDialogHeader() As String
            Get
                Return ResourceManager.GetString("klokOpenDialogHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokProgram() As String
            Get
                Return ResourceManager.GetString("klokProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokRkfølge() As String
            Get
                Return ResourceManager.GetString("klokRkfølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokStarttid() As String
            Get
                Return ResourceManager.GetString("klokStarttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokVarighed() As String
            Get
                Return ResourceManager.GetString("klokVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokVarighedExclLuger() As String
            Get
                Return ResourceManager.GetString("klokVarighedExclLuger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property klokVarMsek() As String
            Get
                Return ResourceManager.GetString("klokVarMsek", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komDag() As String
            Get
                Return ResourceManager.GetString("komDag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komDato() As String
            Get
                Return ResourceManager.GetString("komDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komDokHeader() As String
            Get
                Return ResourceManager.GetString("komDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komDokNavn() As String
            Get
                Return ResourceManager.GetString("komDokNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komKalender() As String
            Get
                Return ResourceManager.GetString("komKalender", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komKl() As String
            Get
                Return ResourceManager.GetString("komKl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property komProgramnavn() As String
            Get
                Return ResourceManager.GetString("komProgramnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpAfsluttet1() As String
            Get
                Return ResourceManager.GetString("konhjaelpAfsluttet1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpAfsluttet2() As String
            Get
                Return ResourceManager.GetString("konhjaelpAfsluttet2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpHentAlligevel() As String
            Get
                Return ResourceManager.GetString("konhjaelpHentAlligevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpHenter() As String
            Get
                Return ResourceManager.GetString("konhjaelpHenter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpHenterOpl() As String
            Get
                Return ResourceManager.GetString("konhjaelpHenterOpl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpHentet() As String
            Get
                Return ResourceManager.GetString("konhjaelpHentet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpIkkePåBrugerPC() As String
            Get
                Return ResourceManager.GetString("konhjaelpIkkePåBrugerPC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpIngenOpdat() As String
            Get
                Return ResourceManager.GetString("konhjaelpIngenOpdat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konhjaelpVilDuHenteSeneste() As String
            Get
                Return ResourceManager.GetString("konhjaelpVilDuHenteSeneste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konIngenLydIDemo() As String
            Get
                Return ResourceManager.GetString("konIngenLydIDemo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konKoncertIkkeStartet() As String
            Get
                Return ResourceManager.GetString("konKoncertIkkeStartet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konkPCTastatur() As String
            Get
                Return ResourceManager.GetString("konkPCTastatur", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konmOpenDialogFilter() As String
            Get
                Return ResourceManager.GetString("konmOpenDialogFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konmOpenDialogHeader() As String
            Get
                Return ResourceManager.GetString("konmOpenDialogHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konmVarighed() As String
            Get
                Return ResourceManager.GetString("konmVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konmVarighed1() As String
            Get
                Return ResourceManager.GetString("konmVarighed1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdFlereBrugere1() As String
            Get
                Return ResourceManager.GetString("konopdFlereBrugere1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdFlereBrugere2() As String
            Get
                Return ResourceManager.GetString("konopdFlereBrugere2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdHentAlligevel() As String
            Get
                Return ResourceManager.GetString("konopdHentAlligevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdHenterInstall() As String
            Get
                Return ResourceManager.GetString("konopdHenterInstall", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
