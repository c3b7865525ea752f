Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property medd5009b() As String
            Get
                Return ResourceManager.GetString("medd5009b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5009c() As String
            Get
                Return ResourceManager.GetString("medd5009c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5009d() As String
            Get
                Return ResourceManager.GetString("medd5009d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5010a() As String
            Get
                Return ResourceManager.GetString("medd5010a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5010b() As String
            Get
                Return ResourceManager.GetString("medd5010b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5010c() As String
            Get
                Return ResourceManager.GetString("medd5010c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5011a() As String
            Get
                Return ResourceManager.GetString("medd5011a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5011b() As String
            Get
                Return ResourceManager.GetString("medd5011b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5011c() As String
            Get
                Return ResourceManager.GetString("medd5011c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5012a() As String
            Get
                Return ResourceManager.GetString("medd5012a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5012b() As String
            Get
                Return ResourceManager.GetString("medd5012b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5012c() As String
            Get
                Return ResourceManager.GetString("medd5012c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5013a() As String
            Get
                Return ResourceManager.GetString("medd5013a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5013b() As String
            Get
                Return ResourceManager.GetString("medd5013b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5013c() As String
            Get
                Return ResourceManager.GetString("medd5013c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5014() As String
            Get
                Return ResourceManager.GetString("medd5014", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5015a() As String
            Get
                Return ResourceManager.GetString("medd5015a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5015b() As String
            Get
                Return ResourceManager.GetString("medd5015b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5015c() As String
            Get
                Return ResourceManager.GetString("medd5015c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5015d() As String
            Get
                Return ResourceManager.GetString("medd5015d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5015e() As String
            Get
                Return ResourceManager.GetString("medd5015e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5016a() As String
            Get
                Return ResourceManager.GetString("medd5016a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5016b() As String
            Get
                Return ResourceManager.GetString("medd5016b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5016c() As String
            Get
                Return ResourceManager.GetString("medd5016c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5016d() As String
            Get
                Return ResourceManager.GetString("medd5016d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5016e() As String
            Get
                Return ResourceManager.GetString("medd5016e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5017a() As String
            Get
                Return ResourceManager.GetString("medd5017a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5017b() As String
            Get
                Return ResourceManager.GetString("medd5017b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5017c() As String
            Get
                Return ResourceManager.GetString("medd5017c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5018a() As String
            Get
                Return ResourceManager.GetString("medd5018a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5018b() As String
            Get
                Return ResourceManager.GetString("medd5018b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5018c() As String
            Get
                Return ResourceManager.GetString("medd5018c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5019() As String
            Get
                Return ResourceManager.GetString("medd5019", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd50191() As String
            Get
                Return ResourceManager.GetString("medd50191", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5019b() As String
            Get
                Return ResourceManager.GetString("medd5019b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5019c() As String
            Get
                Return ResourceManager.GetString("medd5019c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5020a() As String
            Get
                Return ResourceManager.GetString("medd5020a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5020b() As String
            Get
                Return ResourceManager.GetString("medd5020b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5020c() As String
            Get
                Return ResourceManager.GetString("medd5020c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5020d() As String
            Get
                Return ResourceManager.GetString("medd5020d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5020e() As String
            Get
                Return ResourceManager.GetString("medd5020e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5021a() As String
            Get
                Return ResourceManager.GetString("medd5021a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5021b() As String
            Get
                Return ResourceManager.GetString("medd5021b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5022() As String
            Get
                Return ResourceManager.GetString("medd5022", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5022a() As String
            Get
                Return ResourceManager.GetString("medd5022a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5023() As String
            Get
                Return ResourceManager.GetString("medd5023", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5023a() As String
            Get
                Return ResourceManager.GetString("medd5023a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5023b() As String
            Get
                Return ResourceManager.GetString("medd5023b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5023c() As String
            Get
                Return ResourceManager.GetString("medd5023c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5030() As String
            Get
                Return ResourceManager.GetString("medd5030", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5031() As String
            Get
                Return ResourceManager.GetString("medd5031", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5032() As String
            Get
                Return ResourceManager.GetString("medd5032", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5040() As String
            Get
                Return ResourceManager.GetString("medd5040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5040a() As String
            Get
                Return ResourceManager.GetString("medd5040a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5041() As String
            Get
                Return ResourceManager.GetString("medd5041", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5041a() As String
            Get
                Return ResourceManager.GetString("medd5041a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5042() As String
            Get
                Return ResourceManager.GetString("medd5042", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5043() As String
            Get
                Return ResourceManager.GetString("medd5043", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5050() As String
            Get
                Return ResourceManager.GetString("medd5050", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5051() As String
            Get
                Return ResourceManager.GetString("medd5051", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5060() As String
            Get
                Return ResourceManager.GetString("medd5060", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5061() As String
            Get
                Return ResourceManager.GetString("medd5061", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5061a() As String
            Get
                Return ResourceManager.GetString("medd5061a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5061b() As String
            Get
                Return ResourceManager.GetString("medd5061b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5061c() As String
            Get
                Return ResourceManager.GetString("medd5061c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5061d() As String
            Get
                Return ResourceManager.GetString("medd5061d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9996() As String
            Get
                Return ResourceManager.GetString("medd9996", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9997() As String
            Get
                Return ResourceManager.GetString("medd9997", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9998() As String
            Get
                Return ResourceManager.GetString("medd9998", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9999a() As String
            Get
                Return ResourceManager.GetString("medd9999a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9999b() As String
            Get
                Return ResourceManager.GetString("medd9999b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd9999c() As String
            Get
                Return ResourceManager.GetString("medd9999c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MenuLogonSuperuser() As String
            Get
                Return ResourceManager.GetString("MenuLogonSuperuser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MenuLogonUser() As String
            Get
                Return ResourceManager.GetString("MenuLogonUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiAntalNoderIalt() As String
            Get
                Return ResourceManager.GetString("midiAntalNoderIalt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiAntalNoderIaltDobbelt() As String
            Get
                Return ResourceManager.GetString("midiAntalNoderIaltDobbelt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiChannelprefix() As String
            Get
                Return ResourceManager.GetString("midiChannelprefix", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiCopyright() As String
            Get
                Return ResourceManager.GetString("midiCopyright", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiCuePoint() As String
            Get
                Return ResourceManager.GetString("midiCuePoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiEndOfTrack() As String
            Get
                Return ResourceManager.GetString("midiEndOfTrack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiFilformat() As String
            Get
                Return ResourceManager.GetString("midiFilformat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiFillængde() As String
            Get
                Return ResourceManager.GetString("midiFillængde", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiFilnavn() As String
            Get
                Return ResourceManager.GetString("midiFilnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiInstrumentName() As String
            Get
                Return ResourceManager.GetString("midiInstrumentName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiKeySignature() As String
            Get
                Return ResourceManager.GetString("midiKeySignature", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiKeySignature1() As String
            Get
                Return ResourceManager.GetString("midiKeySignature1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiLyric() As String
            Get
                Return ResourceManager.GetString("midiLyric", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiMarker() As String
            Get
                Return ResourceManager.GetString("midiMarker", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiNode() As String
            Get
                Return ResourceManager.GetString("midiNode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiNode1() As String
            Get
                Return ResourceManager.GetString("midiNode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiNodenFindesIkke() As String
            Get
                Return ResourceManager.GetString("midiNodenFindesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiNodeStarttid() As String
            Get
                Return ResourceManager.GetString("midiNodeStarttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSequenceNo() As String
            Get
                Return ResourceManager.GetString("midiSequenceNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSequencerSpecific() As String
            Get
                Return ResourceManager.GetString("midiSequencerSpecific", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSetTempo() As String
            Get
                Return ResourceManager.GetString("midiSetTempo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSMPTEoffset() As String
            Get
                Return ResourceManager.GetString("midiSMPTEoffset", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midispAntalNoder() As String
            Get
                Return ResourceManager.GetString("midispAntalNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midispNavn() As String
            Get
                Return ResourceManager.GetString("midispNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSpor() As String
            Get
                Return ResourceManager.GetString("midiSpor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSporAntalNoder() As String
            Get
                Return ResourceManager.GetString("midiSporAntalNoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSporLængde() As String
            Get
                Return ResourceManager.GetString("midiSporLængde", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSystemExclusiveEvent() As String
            Get
                Return ResourceManager.GetString("midiSystemExclusiveEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiSystemExclusiveEvent1() As String
            Get
                Return ResourceManager.GetString("midiSystemExclusiveEvent1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiText() As String
            Get
                Return ResourceManager.GetString("midiText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiTimeSignature() As String
            Get
                Return ResourceManager.GetString("midiTimeSignature", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiTrackName() As String
            Get
                Return ResourceManager.GetString("midiTrackName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiUnknownMetaa() As String
            Get
                Return ResourceManager.GetString("midiUnknownMetaa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property midiUnknownMetab() As String
            Get
                Return ResourceManager.GetString("midiUnknownMetab", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgAbort() As String
            Get
                Return ResourceManager.GetString("msgAbort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCancel() As String
            Get
                Return ResourceManager.GetString("msgCancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgGentagerMinSekund() As String
            Get
                Return ResourceManager.GetString("msgGentagerMinSekund", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgGentagerSekund() As String
            Get
                Return ResourceManager.GetString("msgGentagerSekund", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgIgnore() As String
            Get
                Return ResourceManager.GetString("msgIgnore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgIngenYderligere() As String
            Get
                Return ResourceManager.GetString("msgIngenYderligere", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNo() As String
            Get
                Return ResourceManager.GetString("msgNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgOK() As String
            Get
                Return ResourceManager.GetString("msgOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgRetry() As String
            Get
                Return ResourceManager.GetString("msgRetry", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgYes() As String
            Get
                Return ResourceManager.GetString("msgYes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NavnVindueTitelBruger() As String
            Get
                Return ResourceManager.GetString("NavnVindueTitelBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property navnVindueTitelForhandler() As String
            Get
                Return ResourceManager.GetString("navnVindueTitelForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Opdatermsg1() As String
            Get
                Return ResourceManager.GetString("Opdatermsg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Opdatermsg2() As String
            Get
                Return ResourceManager.GetString("Opdatermsg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Opdatermsg3() As String
            Get
                Return ResourceManager.GetString("Opdatermsg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartAfslutter() As String
            Get
                Return ResourceManager.GetString("opstartAfslutter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartAfsluttet() As String
            Get
                Return ResourceManager.GetString("opstartAfsluttet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartDatoTid() As String
            Get
                Return ResourceManager.GetString("opstartDatoTid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartDokHeader() As String
            Get
                Return ResourceManager.GetString("opstartDokHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartDoknavn() As String
            Get
                Return ResourceManager.GetString("opstartDoknavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartHenter() As String
            Get
                Return ResourceManager.GetString("opstartHenter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartTekst() As String
            Get
                Return ResourceManager.GetString("opstartTekst", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartTilslutter() As String
            Get
                Return ResourceManager.GetString("opstartTilslutter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartTilsluttet() As String
            Get
                Return ResourceManager.GetString("opstartTilsluttet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property opstartUkendtStatus() As String
            Get
                Return ResourceManager.GetString("opstartUkendtStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmBeregnetSlut() As String
            Get
                Return ResourceManager.GetString("pgmBeregnetSlut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmBeregnetVarighed() As String
            Get
                Return ResourceManager.GetString("pgmBeregnetVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmBeregnetVarighedMsek() As String
            Get
                Return ResourceManager.GetString("pgmBeregnetVarighedMsek", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmFunktion() As String
            Get
                Return ResourceManager.GetString("pgmFunktion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmFunktionsnavn() As String
            Get
                Return ResourceManager.GetString("pgmFunktionsnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmNavn() As String
            Get
                Return ResourceManager.GetString("pgmNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmProgram() As String
            Get
                Return ResourceManager.GetString("pgmProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmRkfølge() As String
            Get
                Return ResourceManager.GetString("pgmRkfølge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmStarttid() As String
            Get
                Return ResourceManager.GetString("pgmStarttid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pgmVarighed() As String
            Get
                Return ResourceManager.GetString("pgmVarighed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property printFooter1() As String
            Get
                Return ResourceManager.GetString("printFooter1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property printFooter3() As String
            Get
                Return ResourceManager.GetString("printFooter3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property printHeader3() As String
            Get
                Return ResourceManager.GetString("printHeader3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property remAnvendesIkke() As String
            Get
                Return ResourceManager.GetString("remAnvendesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property remNavnDP433Tx() As String
            Get
                Return ResourceManager.GetString("remNavnDP433Tx", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ResetDP2000() As String
            Get
                Return ResourceManager.GetString("ResetDP2000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Resources_de() As String
            Get
                Return ResourceManager.GetString("Resources_de", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Resources_sv() As String
            Get
                Return ResourceManager.GetString("Resources_sv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcGMT() As String
            Get
                Return ResourceManager.GetString("rtcGMT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcGMT1() As String
            Get
                Return ResourceManager.GetString("rtcGMT1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcSommertid0() As String
            Get
                Return ResourceManager.GetString("rtcSommertid0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcSommertid1() As String
            Get
                Return ResourceManager.GetString("rtcSommertid1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcSommertid2() As String
            Get
                Return ResourceManager.GetString("rtcSommertid2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcTidszone0() As String
            Get
                Return ResourceManager.GetString("rtcTidszone0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtctool1() As String
            Get
                Return ResourceManager.GetString("rtctool1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtctool2() As String
            Get
                Return ResourceManager.GetString("rtctool2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtctool3() As String
            Get
                Return ResourceManager.GetString("rtctool3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcUrIndstilling0() As String
            Get
                Return ResourceManager.GetString("rtcUrIndstilling0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcUrIndstilling1() As String
            Get
                Return ResourceManager.GetString("rtcUrIndstilling1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rtcUrIndstilling2() As String
            Get
                Return ResourceManager.GetString("rtcUrIndstilling2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sdCommVersion0() As String
            Get
                Return ResourceManager.GetString("sdCommVersion0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sdCommVersion1() As String
            Get
                Return ResourceManager.GetString("sdCommVersion1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sdkortSkriver() As String
            Get
                Return ResourceManager.GetString("sdkortSkriver", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendfirmOpenDialogFilter() As String
            Get
                Return ResourceManager.GetString("sendfirmOpenDialogFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendfirmOpenDialogHeader() As String
            Get
                Return ResourceManager.GetString("sendfirmOpenDialogHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendfirmStatusUndersøger() As String
            Get
                Return ResourceManager.GetString("sendfirmStatusUndersøger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailForhandler() As String
            Get
                Return ResourceManager.GetString("sendmailForhandler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailForhandlerMailMangler() As String
            Get
                Return ResourceManager.GetString("sendmailForhandlerMailMangler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailMvh() As String
            Get
                Return ResourceManager.GetString("sendmailMvh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailTekst1() As String
            Get
                Return ResourceManager.GetString("sendmailTekst1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailTekst2() As String
            Get
                Return ResourceManager.GetString("sendmailTekst2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailVedhæft1() As String
            Get
                Return ResourceManager.GetString("sendmailVedhæft1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailVedhæft2() As String
            Get
                Return ResourceManager.GetString("sendmailVedhæft2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sendmailVedhæft3() As String
            Get
                Return ResourceManager.GetString("sendmailVedhæft3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signBtnStartLyd() As String
            Get
                Return ResourceManager.GetString("signBtnStartLyd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signBtnStopLyd() As String
            Get
                Return ResourceManager.GetString("signBtnStopLyd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signForMangeAdaptera() As String
            Get
                Return ResourceManager.GetString("signForMangeAdaptera", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signForMangeAdapterb() As String
            Get
                Return ResourceManager.GetString("signForMangeAdapterb", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signIngenAdapter() As String
            Get
                Return ResourceManager.GetString("signIngenAdapter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signProgress_1() As String
            Get
                Return ResourceManager.GetString("signProgress_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signProgress_2() As String
            Get
                Return ResourceManager.GetString("signProgress_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signProgress_3() As String
            Get
                Return ResourceManager.GetString("signProgress_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signProgress0a() As String
            Get
                Return ResourceManager.GetString("signProgress0a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property signProgress0b() As String
            Get
                Return ResourceManager.GetString("signProgress0b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property simuDp2000log() As String
            Get
                Return ResourceManager.GetString("simuDp2000log", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property slagAnvendesIkke() As String
            Get
                Return ResourceManager.GetString("slagAnvendesIkke", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property slagTimeslagType1() As String
            Get
                Return ResourceManager.GetString("slagTimeslagType1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property slagTimeslagType2() As String
            Get
                Return ResourceManager.GetString("slagTimeslagType2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property splashVersion() As String
            Get
                Return ResourceManager.GetString("splashVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property startIngenBruger() As String
            Get
                Return ResourceManager.GetString("startIngenBruger", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusAltStoppet() As String
            Get
                Return ResourceManager.GetString("statusAltStoppet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusAutomatikBlokeret() As String
            Get
                Return ResourceManager.GetString("statusAutomatikBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StatusbtnKontrolPopup() As String
            Get
                Return ResourceManager.GetString("StatusbtnKontrolPopup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StatusbtnSingledays() As String
            Get
                Return ResourceManager.GetString("StatusbtnSingledays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusBtnSupport() As String
            Get
                Return ResourceManager.GetString("statusBtnSupport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusDemo() As String
            Get
                Return ResourceManager.GetString("statusDemo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusDP2xxx() As String
            Get
                Return ResourceManager.GetString("statusDP2xxx", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusiCalID() As String
            Get
                Return ResourceManager.GetString("statusiCalID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusIGangNu() As String
            Get
                Return ResourceManager.GetString("statusIGangNu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusIngenprogrammerIGang() As String
            Get
                Return ResourceManager.GetString("statusIngenprogrammerIGang", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusKalenderknap() As String
            Get
                Return ResourceManager.GetString("statusKalenderknap", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusLugerAabne() As String
            Get
                Return ResourceManager.GetString("statusLugerAabne", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusLugerBevaegelse() As String
            Get
                Return ResourceManager.GetString("statusLugerBevaegelse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusNaesteProgram() As String
            Get
                Return ResourceManager.GetString("statusNaesteProgram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusNewFile() As String
            Get
                Return ResourceManager.GetString("statusNewFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusNoFile() As String
            Get
                Return ResourceManager.GetString("statusNoFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusOffline() As String
            Get
                Return ResourceManager.GetString("statusOffline", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusOffline2() As String
            Get
                Return ResourceManager.GetString("statusOffline2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusOffline3() As String
            Get
                Return ResourceManager.GetString("statusOffline3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusOffline4() As String
            Get
                Return ResourceManager.GetString("statusOffline4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusPgmSluttera() As String
            Get
                Return ResourceManager.GetString("statusPgmSluttera", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusPgmSlutterb() As String
            Get
                Return ResourceManager.GetString("statusPgmSlutterb", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusSeKontrolpanel() As String
            Get
                Return ResourceManager.GetString("statusSeKontrolpanel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusStatus() As String
            Get
                Return ResourceManager.GetString("statusStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusTCPA() As String
            Get
                Return ResourceManager.GetString("statusTCPA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusTCPB() As String
            Get
                Return ResourceManager.GetString("statusTCPB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusTCPC() As String
            Get
                Return ResourceManager.GetString("statusTCPC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusTimeslagBlokeret() As String
            Get
                Return ResourceManager.GetString("statusTimeslagBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusTitelDemo() As String
            Get
                Return ResourceManager.GetString("statusTitelDemo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property statusUdgangeBlokeret() As String
            Get
                Return ResourceManager.GetString("statusUdgangeBlokeret", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Str() As String
            Get
                Return ResourceManager.GetString("Str", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property svSerialDefault() As String
            Get
                Return ResourceManager.GetString("svSerialDefault", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property svSerialDefault1() As String
            Get
                Return ResourceManager.GetString("svSerialDefault1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurFrekvens0() As String
            Get
                Return ResourceManager.GetString("taarnurFrekvens0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurFrekvens1() As String
            Get
                Return ResourceManager.GetString("taarnurFrekvens1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurFrekvens2() As String
            Get
                Return ResourceManager.GetString("taarnurFrekvens2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurFrekvens3() As String
            Get
                Return ResourceManager.GetString("taarnurFrekvens3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurUrPulsA() As String
            Get
                Return ResourceManager.GetString("taarnurUrPulsA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property taarnurUrPulsB() As String
            Get
                Return ResourceManager.GetString("taarnurUrPulsB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TCPmenu1() As String
            Get
                Return ResourceManager.GetString("TCPmenu1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TCPmenu2() As String
            Get
                Return ResourceManager.GetString("TCPmenu2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlAendring() As String
            Get
                Return ResourceManager.GetString("tidlAendring", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlDato() As String
            Get
                Return ResourceManager.GetString("tidlDato", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlDEMO() As String
            Get
                Return ResourceManager.GetString("tidlDEMO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlFilnavn() As String
            Get
                Return ResourceManager.GetString("tidlFilnavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlKl() As String
            Get
                Return ResourceManager.GetString("tidlKl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tidlKonfigIndlaest() As String
            Get
                Return ResourceManager.GetString("tidlKonfigIndlaest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property txtShowPassword() As String
            Get
                Return ResourceManager.GetString("txtShowPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgNavn() As String
            Get
                Return ResourceManager.GetString("udgNavn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgNr() As String
            Get
                Return ResourceManager.GetString("udgNr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgType() As String
            Get
                Return ResourceManager.GetString("udgType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property udgUdgangType0() As String
            Get
                Return ResourceManager.GetString("udgUdgangType0", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
