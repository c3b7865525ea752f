Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property konopdHenterOpl() As String
            Get
                Return ResourceManager.GetString("konopdHenterOpl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdHentet() As String
            Get
                Return ResourceManager.GetString("konopdHentet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdIngenOpdat() As String
            Get
                Return ResourceManager.GetString("konopdIngenOpdat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdProgressSek() As String
            Get
                Return ResourceManager.GetString("konopdProgressSek", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdResttid() As String
            Get
                Return ResourceManager.GetString("konopdResttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdVilDuHenteSeneste() As String
            Get
                Return ResourceManager.GetString("konopdVilDuHenteSeneste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property konopdVilDuInstallere() As String
            Get
                Return ResourceManager.GetString("konopdVilDuInstallere", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property kopitilmappeFolderDialogHeader() As String
            Get
                Return ResourceManager.GetString("kopitilmappeFolderDialogHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lbiCalHelp() As String
            Get
                Return ResourceManager.GetString("lbiCalHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lbiCalID() As String
            Get
                Return ResourceManager.GetString("lbiCalID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lbiCalNavn() As String
            Get
                Return ResourceManager.GetString("lbiCalNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblHelpTCP() As String
            Get
                Return ResourceManager.GetString("lblHelpTCP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonBruger() As String
            Get
                Return ResourceManager.GetString("logonBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonDiaprint() As String
            Get
                Return ResourceManager.GetString("logonDiaprint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonForhandler() As String
            Get
                Return ResourceManager.GetString("logonForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonPW() As String
            Get
                Return ResourceManager.GetString("logonPW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonVersion() As String
            Get
                Return ResourceManager.GetString("logonVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonVindueTitelBruger() As String
            Get
                Return ResourceManager.GetString("logonVindueTitelBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property logonVindueTitelForhandler() As String
            Get
                Return ResourceManager.GetString("logonVindueTitelForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus0() As String
            Get
                Return ResourceManager.GetString("lukkerStatus0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus001() As String
            Get
                Return ResourceManager.GetString("lukkerStatus001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus002() As String
            Get
                Return ResourceManager.GetString("lukkerStatus002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus003() As String
            Get
                Return ResourceManager.GetString("lukkerStatus003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus004() As String
            Get
                Return ResourceManager.GetString("lukkerStatus004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus005() As String
            Get
                Return ResourceManager.GetString("lukkerStatus005", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus006() As String
            Get
                Return ResourceManager.GetString("lukkerStatus006", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus007() As String
            Get
                Return ResourceManager.GetString("lukkerStatus007", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus008() As String
            Get
                Return ResourceManager.GetString("lukkerStatus008", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus01() As String
            Get
                Return ResourceManager.GetString("lukkerStatus01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus099() As String
            Get
                Return ResourceManager.GetString("lukkerStatus099", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatus100() As String
            Get
                Return ResourceManager.GetString("lukkerStatus100", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lukkerStatusStart() As String
            Get
                Return ResourceManager.GetString("lukkerStatusStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0000() As String
            Get
                Return ResourceManager.GetString("medd0000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0001() As String
            Get
                Return ResourceManager.GetString("medd0001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0002() As String
            Get
                Return ResourceManager.GetString("medd0002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0003() As String
            Get
                Return ResourceManager.GetString("medd0003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0004() As String
            Get
                Return ResourceManager.GetString("medd0004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0005() As String
            Get
                Return ResourceManager.GetString("medd0005", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0006() As String
            Get
                Return ResourceManager.GetString("medd0006", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0007() As String
            Get
                Return ResourceManager.GetString("medd0007", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0008() As String
            Get
                Return ResourceManager.GetString("medd0008", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0009() As String
            Get
                Return ResourceManager.GetString("medd0009", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0010() As String
            Get
                Return ResourceManager.GetString("medd0010", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0030() As String
            Get
                Return ResourceManager.GetString("medd0030", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0031() As String
            Get
                Return ResourceManager.GetString("medd0031", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0032() As String
            Get
                Return ResourceManager.GetString("medd0032", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0040() As String
            Get
                Return ResourceManager.GetString("medd0040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0041() As String
            Get
                Return ResourceManager.GetString("medd0041", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0042() As String
            Get
                Return ResourceManager.GetString("medd0042", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0042a() As String
            Get
                Return ResourceManager.GetString("medd0042a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0043() As String
            Get
                Return ResourceManager.GetString("medd0043", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0050() As String
            Get
                Return ResourceManager.GetString("medd0050", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0051() As String
            Get
                Return ResourceManager.GetString("medd0051", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0052() As String
            Get
                Return ResourceManager.GetString("medd0052", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0053() As String
            Get
                Return ResourceManager.GetString("medd0053", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0054a() As String
            Get
                Return ResourceManager.GetString("medd0054a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0054b() As String
            Get
                Return ResourceManager.GetString("medd0054b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0055() As String
            Get
                Return ResourceManager.GetString("medd0055", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0058() As String
            Get
                Return ResourceManager.GetString("medd0058", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0059() As String
            Get
                Return ResourceManager.GetString("medd0059", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0060() As String
            Get
                Return ResourceManager.GetString("medd0060", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0061() As String
            Get
                Return ResourceManager.GetString("medd0061", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0062() As String
            Get
                Return ResourceManager.GetString("medd0062", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0063() As String
            Get
                Return ResourceManager.GetString("medd0063", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0064a() As String
            Get
                Return ResourceManager.GetString("medd0064a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0064b() As String
            Get
                Return ResourceManager.GetString("medd0064b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0065() As String
            Get
                Return ResourceManager.GetString("medd0065", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0066() As String
            Get
                Return ResourceManager.GetString("medd0066", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0067() As String
            Get
                Return ResourceManager.GetString("medd0067", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0068() As String
            Get
                Return ResourceManager.GetString("medd0068", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0069a() As String
            Get
                Return ResourceManager.GetString("medd0069a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0069b() As String
            Get
                Return ResourceManager.GetString("medd0069b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0090a() As String
            Get
                Return ResourceManager.GetString("medd0090a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0090b() As String
            Get
                Return ResourceManager.GetString("medd0090b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0092() As String
            Get
                Return ResourceManager.GetString("medd0092", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0094() As String
            Get
                Return ResourceManager.GetString("medd0094", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0100a() As String
            Get
                Return ResourceManager.GetString("medd0100a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0100b() As String
            Get
                Return ResourceManager.GetString("medd0100b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0100c() As String
            Get
                Return ResourceManager.GetString("medd0100c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0100d() As String
            Get
                Return ResourceManager.GetString("medd0100d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0100e() As String
            Get
                Return ResourceManager.GetString("medd0100e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0101a() As String
            Get
                Return ResourceManager.GetString("medd0101a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0101b() As String
            Get
                Return ResourceManager.GetString("medd0101b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0101c() As String
            Get
                Return ResourceManager.GetString("medd0101c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0101d() As String
            Get
                Return ResourceManager.GetString("medd0101d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0102() As String
            Get
                Return ResourceManager.GetString("medd0102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0103a() As String
            Get
                Return ResourceManager.GetString("medd0103a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0103b() As String
            Get
                Return ResourceManager.GetString("medd0103b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0103c() As String
            Get
                Return ResourceManager.GetString("medd0103c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0104() As String
            Get
                Return ResourceManager.GetString("medd0104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0104a() As String
            Get
                Return ResourceManager.GetString("medd0104a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0104b() As String
            Get
                Return ResourceManager.GetString("medd0104b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0106a() As String
            Get
                Return ResourceManager.GetString("medd0106a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0106b() As String
            Get
                Return ResourceManager.GetString("medd0106b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0110() As String
            Get
                Return ResourceManager.GetString("medd0110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0111() As String
            Get
                Return ResourceManager.GetString("medd0111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0112() As String
            Get
                Return ResourceManager.GetString("medd0112", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0113() As String
            Get
                Return ResourceManager.GetString("medd0113", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0115() As String
            Get
                Return ResourceManager.GetString("medd0115", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0115a() As String
            Get
                Return ResourceManager.GetString("medd0115a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0116() As String
            Get
                Return ResourceManager.GetString("medd0116", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0116a() As String
            Get
                Return ResourceManager.GetString("medd0116a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0116b() As String
            Get
                Return ResourceManager.GetString("medd0116b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0117() As String
            Get
                Return ResourceManager.GetString("medd0117", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0117a() As String
            Get
                Return ResourceManager.GetString("medd0117a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0117b() As String
            Get
                Return ResourceManager.GetString("medd0117b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0119() As String
            Get
                Return ResourceManager.GetString("medd0119", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0200a() As String
            Get
                Return ResourceManager.GetString("medd0200a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0200b() As String
            Get
                Return ResourceManager.GetString("medd0200b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0200c() As String
            Get
                Return ResourceManager.GetString("medd0200c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0200d() As String
            Get
                Return ResourceManager.GetString("medd0200d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0201a() As String
            Get
                Return ResourceManager.GetString("medd0201a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0201b() As String
            Get
                Return ResourceManager.GetString("medd0201b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0201c() As String
            Get
                Return ResourceManager.GetString("medd0201c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0202a() As String
            Get
                Return ResourceManager.GetString("medd0202a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0202b() As String
            Get
                Return ResourceManager.GetString("medd0202b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0203() As String
            Get
                Return ResourceManager.GetString("medd0203", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0204() As String
            Get
                Return ResourceManager.GetString("medd0204", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0205a() As String
            Get
                Return ResourceManager.GetString("medd0205a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0205b() As String
            Get
                Return ResourceManager.GetString("medd0205b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0206a() As String
            Get
                Return ResourceManager.GetString("medd0206a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0206b() As String
            Get
                Return ResourceManager.GetString("medd0206b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0206c() As String
            Get
                Return ResourceManager.GetString("medd0206c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0207() As String
            Get
                Return ResourceManager.GetString("medd0207", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0208() As String
            Get
                Return ResourceManager.GetString("medd0208", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0209() As String
            Get
                Return ResourceManager.GetString("medd0209", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0210() As String
            Get
                Return ResourceManager.GetString("medd0210", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0211() As String
            Get
                Return ResourceManager.GetString("medd0211", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0212() As String
            Get
                Return ResourceManager.GetString("medd0212", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0213a() As String
            Get
                Return ResourceManager.GetString("medd0213a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0213b() As String
            Get
                Return ResourceManager.GetString("medd0213b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0213c() As String
            Get
                Return ResourceManager.GetString("medd0213c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0214a() As String
            Get
                Return ResourceManager.GetString("medd0214a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0214b() As String
            Get
                Return ResourceManager.GetString("medd0214b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0215() As String
            Get
                Return ResourceManager.GetString("medd0215", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0300a() As String
            Get
                Return ResourceManager.GetString("medd0300a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0300b() As String
            Get
                Return ResourceManager.GetString("medd0300b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0301() As String
            Get
                Return ResourceManager.GetString("medd0301", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0301a() As String
            Get
                Return ResourceManager.GetString("medd0301a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0302a() As String
            Get
                Return ResourceManager.GetString("medd0302a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0302b() As String
            Get
                Return ResourceManager.GetString("medd0302b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0302c() As String
            Get
                Return ResourceManager.GetString("medd0302c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0303a() As String
            Get
                Return ResourceManager.GetString("medd0303a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0303b() As String
            Get
                Return ResourceManager.GetString("medd0303b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0303c() As String
            Get
                Return ResourceManager.GetString("medd0303c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0304a() As String
            Get
                Return ResourceManager.GetString("medd0304a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0304b() As String
            Get
                Return ResourceManager.GetString("medd0304b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0304c() As String
            Get
                Return ResourceManager.GetString("medd0304c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0305a() As String
            Get
                Return ResourceManager.GetString("medd0305a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0305b() As String
            Get
                Return ResourceManager.GetString("medd0305b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0305c() As String
            Get
                Return ResourceManager.GetString("medd0305c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0306a() As String
            Get
                Return ResourceManager.GetString("medd0306a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0306b() As String
            Get
                Return ResourceManager.GetString("medd0306b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0306c() As String
            Get
                Return ResourceManager.GetString("medd0306c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0307() As String
            Get
                Return ResourceManager.GetString("medd0307", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0308() As String
            Get
                Return ResourceManager.GetString("medd0308", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0309() As String
            Get
                Return ResourceManager.GetString("medd0309", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0310() As String
            Get
                Return ResourceManager.GetString("medd0310", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0311() As String
            Get
                Return ResourceManager.GetString("medd0311", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0312() As String
            Get
                Return ResourceManager.GetString("medd0312", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0313() As String
            Get
                Return ResourceManager.GetString("medd0313", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0314() As String
            Get
                Return ResourceManager.GetString("medd0314", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0315() As String
            Get
                Return ResourceManager.GetString("medd0315", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0316() As String
            Get
                Return ResourceManager.GetString("medd0316", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0317() As String
            Get
                Return ResourceManager.GetString("medd0317", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0318() As String
            Get
                Return ResourceManager.GetString("medd0318", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0319() As String
            Get
                Return ResourceManager.GetString("medd0319", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0320() As String
            Get
                Return ResourceManager.GetString("medd0320", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd03201() As String
            Get
                Return ResourceManager.GetString("medd03201", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0321() As String
            Get
                Return ResourceManager.GetString("medd0321", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0322() As String
            Get
                Return ResourceManager.GetString("medd0322", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0323() As String
            Get
                Return ResourceManager.GetString("medd0323", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0324() As String
            Get
                Return ResourceManager.GetString("medd0324", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0325a() As String
            Get
                Return ResourceManager.GetString("medd0325a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0325b() As String
            Get
                Return ResourceManager.GetString("medd0325b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0326a() As String
            Get
                Return ResourceManager.GetString("medd0326a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0326b() As String
            Get
                Return ResourceManager.GetString("medd0326b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0326c() As String
            Get
                Return ResourceManager.GetString("medd0326c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0327a() As String
            Get
                Return ResourceManager.GetString("medd0327a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0327a1() As String
            Get
                Return ResourceManager.GetString("medd0327a1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0327b() As String
            Get
                Return ResourceManager.GetString("medd0327b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0327c() As String
            Get
                Return ResourceManager.GetString("medd0327c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0328() As String
            Get
                Return ResourceManager.GetString("medd0328", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0329() As String
            Get
                Return ResourceManager.GetString("medd0329", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0330() As String
            Get
                Return ResourceManager.GetString("medd0330", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0331a() As String
            Get
                Return ResourceManager.GetString("medd0331a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0331b() As String
            Get
                Return ResourceManager.GetString("medd0331b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0331c() As String
            Get
                Return ResourceManager.GetString("medd0331c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0332() As String
            Get
                Return ResourceManager.GetString("medd0332", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0333() As String
            Get
                Return ResourceManager.GetString("medd0333", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0334() As String
            Get
                Return ResourceManager.GetString("medd0334", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0335() As String
            Get
                Return ResourceManager.GetString("medd0335", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0336() As String
            Get
                Return ResourceManager.GetString("medd0336", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0337() As String
            Get
                Return ResourceManager.GetString("medd0337", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0338a() As String
            Get
                Return ResourceManager.GetString("medd0338a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0338b() As String
            Get
                Return ResourceManager.GetString("medd0338b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0339() As String
            Get
                Return ResourceManager.GetString("medd0339", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0340() As String
            Get
                Return ResourceManager.GetString("medd0340", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0341() As String
            Get
                Return ResourceManager.GetString("medd0341", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0342a() As String
            Get
                Return ResourceManager.GetString("medd0342a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0342b() As String
            Get
                Return ResourceManager.GetString("medd0342b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0343a() As String
            Get
                Return ResourceManager.GetString("medd0343a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0343b() As String
            Get
                Return ResourceManager.GetString("medd0343b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0344() As String
            Get
                Return ResourceManager.GetString("medd0344", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0345() As String
            Get
                Return ResourceManager.GetString("medd0345", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0346() As String
            Get
                Return ResourceManager.GetString("medd0346", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0347() As String
            Get
                Return ResourceManager.GetString("medd0347", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0348() As String
            Get
                Return ResourceManager.GetString("medd0348", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0349() As String
            Get
                Return ResourceManager.GetString("medd0349", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0350() As String
            Get
                Return ResourceManager.GetString("medd0350", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0351() As String
            Get
                Return ResourceManager.GetString("medd0351", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0352a() As String
            Get
                Return ResourceManager.GetString("medd0352a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0352b() As String
            Get
                Return ResourceManager.GetString("medd0352b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0352c() As String
            Get
                Return ResourceManager.GetString("medd0352c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0353a() As String
            Get
                Return ResourceManager.GetString("medd0353a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0353b() As String
            Get
                Return ResourceManager.GetString("medd0353b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0354a() As String
            Get
                Return ResourceManager.GetString("medd0354a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0354b() As String
            Get
                Return ResourceManager.GetString("medd0354b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0355() As String
            Get
                Return ResourceManager.GetString("medd0355", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0356() As String
            Get
                Return ResourceManager.GetString("medd0356", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0357a() As String
            Get
                Return ResourceManager.GetString("medd0357a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0357b() As String
            Get
                Return ResourceManager.GetString("medd0357b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0359a() As String
            Get
                Return ResourceManager.GetString("medd0359a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0359b() As String
            Get
                Return ResourceManager.GetString("medd0359b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0360() As String
            Get
                Return ResourceManager.GetString("medd0360", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0361() As String
            Get
                Return ResourceManager.GetString("medd0361", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0400() As String
            Get
                Return ResourceManager.GetString("medd0400", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0401a() As String
            Get
                Return ResourceManager.GetString("medd0401a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0401b() As String
            Get
                Return ResourceManager.GetString("medd0401b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0402a() As String
            Get
                Return ResourceManager.GetString("medd0402a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0402b() As String
            Get
                Return ResourceManager.GetString("medd0402b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0403a() As String
            Get
                Return ResourceManager.GetString("medd0403a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0403b() As String
            Get
                Return ResourceManager.GetString("medd0403b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0404a() As String
            Get
                Return ResourceManager.GetString("medd0404a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0404b() As String
            Get
                Return ResourceManager.GetString("medd0404b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0404c() As String
            Get
                Return ResourceManager.GetString("medd0404c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0410a() As String
            Get
                Return ResourceManager.GetString("medd0410a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0411() As String
            Get
                Return ResourceManager.GetString("medd0411", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0412() As String
            Get
                Return ResourceManager.GetString("medd0412", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0500() As String
            Get
                Return ResourceManager.GetString("medd0500", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0501() As String
            Get
                Return ResourceManager.GetString("medd0501", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0502() As String
            Get
                Return ResourceManager.GetString("medd0502", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0503() As String
            Get
                Return ResourceManager.GetString("medd0503", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0504() As String
            Get
                Return ResourceManager.GetString("medd0504", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0505() As String
            Get
                Return ResourceManager.GetString("medd0505", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0506() As String
            Get
                Return ResourceManager.GetString("medd0506", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0507() As String
            Get
                Return ResourceManager.GetString("medd0507", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0508() As String
            Get
                Return ResourceManager.GetString("medd0508", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0509() As String
            Get
                Return ResourceManager.GetString("medd0509", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0510() As String
            Get
                Return ResourceManager.GetString("medd0510", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0511() As String
            Get
                Return ResourceManager.GetString("medd0511", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0512() As String
            Get
                Return ResourceManager.GetString("medd0512", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0513() As String
            Get
                Return ResourceManager.GetString("medd0513", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0514() As String
            Get
                Return ResourceManager.GetString("medd0514", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0515() As String
            Get
                Return ResourceManager.GetString("medd0515", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0516() As String
            Get
                Return ResourceManager.GetString("medd0516", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0517() As String
            Get
                Return ResourceManager.GetString("medd0517", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0518() As String
            Get
                Return ResourceManager.GetString("medd0518", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0519() As String
            Get
                Return ResourceManager.GetString("medd0519", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0520() As String
            Get
                Return ResourceManager.GetString("medd0520", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0521() As String
            Get
                Return ResourceManager.GetString("medd0521", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0522() As String
            Get
                Return ResourceManager.GetString("medd0522", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0522a() As String
            Get
                Return ResourceManager.GetString("medd0522a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0523a() As String
            Get
                Return ResourceManager.GetString("medd0523a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0523b() As String
            Get
                Return ResourceManager.GetString("medd0523b", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
