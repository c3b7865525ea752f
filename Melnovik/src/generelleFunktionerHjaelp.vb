Module GenerelleFunktionerHjaelp

Public Enum Brugertype
    Forhandler = 0
    Bruger = 1
End Enum
Friend Enum bmHjaelp
    frmControl = 1000
    frmControl_Hent = 1001
    frmAbout = 1020
    frmAboutTekn = 1040
    frmAFunktioner = 1060
    frmBFunktioner = 1080
    frmBrugermenu = 1100
    frmComPort = 1120
    frmComPortnr = 1140
    frmTCPconfigmenu = 1150
    frmDaekTestIndspil = 1160
    frmDaektestVisFiler = 1180
    frmDaektestVisKort = 1200
    frmDagsPW_Bruger = 1220
    frmDagsPW_Forhandler = 1221
    frmDagsPW_Brimeno = 1222
    frmDP2000 = 1240
    frmDP2000Log = 1260
    frmFlereDP2000 = 1280
    frmForhandlermenu = 1300
    frmiCal = 1315
    frmHovedur = 1320
    frmIndstilTaarnur = 1340
    frmIndstilVis = 1360
    frmInstall1 = 1380
    frmKalenderDato = 1400
    frmKalenderFastUge = 1420
    frmKalenderForskydelig = 1440
    frmKalenderForskydeligDage = 1460
    frmKalenderInfo = 1480
    frmKalenderKonkret = 1500
    frmKalenderPaaske = 1520
    frmKalenderUge = 1540
    frmKommende = 1560
    frmKopierTilMappe = 1580
    frmLineTrace = 1600
    frmLogon_Bruger = 1620
    frmLogon_Forhandler = 1621
    frmLuger = 1640
    frmNavn_Bruger = 1660
    frmNavn_Forhandler = 1661
    frmPassword = 1680
    frmProgramRaekkefoelge = 1700
    frmRemoteDP433Tx = 1720
    frmRemoteDP2400Tx = 1740
    frmRingeProgram = 1760
    frmSendData = 1780
    frmSetSer = 1800
    frmStatus = 1820
    frmTidlMelnovik = 1840
    frmTimeslag = 1860
    frmTaarnur = 1880
    frmVisFil = 1900
    frmVisLog = 1920
    frmVaelgDatadir = 1940
    frmVaelgModel = 1960
    frmUdgange = 1980
    frmComPortnrTemp = 2000
    frmNodeFunktioner = 2020
    frmKlokkespilRaekkefoelge = 2040
    frmKlokkespil = 2060
    frmMIDISpor = 2080
    frmKoncertMIDI = 2100
    frmKoncertKeyboard = 2120
    frmVisMIDI = 2140
    frmSignalStyrke = 2160
    frmLukker = 2180
    frmAdapterKonfig = 2200
    frmEmulering = 2220
    frmSendMail = 2240
    frmVedligehold = 2260
    frmOpstartDP2000 = 2270
    frmVaelgComPort = 2280
    frmInifil = 2290
    frmSendFirmware = 2300
    frmNodetest = 2320
    frmKontrollerForOpdatering = 2340
    frmKontrollerForForhandlerHjælp = 2360
    frmSDKort = 2380
    frmUdgangstestIndspil = 2400
    frmUdgangstestVis = 2420
    TopicNotFound = 20000
End Enum

''' <summary>
''' Search order: Melnovik.&lt;culture&gt;.chm, then Melnovik.&lt;parent culture&gt;.chm, then
''' Melnovik.chm, then the same three names for MelnovikDealer. The dealer help is only used when
''' no user help file exists. If nothing is found, PubAktuelHelpFilnavn ends up "".
''' </summary>
Sub FindHjaelpFil()
' Find Hjalpfilen som minimum med UiCulture og uden de UiCulture og opsætter GenerelleData.PubAktuelHelpFilnavn
'*******************************************************************************
'*** Søg først brugerfil med oversættelse - find dernæst brugerfil uden *******
'*** Søg først forhandlerfil med oversættelse - find dernæst forhandlerfil ****
'*******************************************************************************
If Not My.Application.UICulture.Name = "" Then
    If HjaelpFilNavn(Brugertype.Bruger, My.Application.UICulture.Name) Then Exit Sub
    If HjaelpFilNavn(Brugertype.Bruger, My.Application.UICulture.Parent.Name) Then Exit Sub
End If
If HjaelpFilNavn(Brugertype.Bruger, "") Then Exit Sub
If Not My.Application.UICulture.Name = "" Then
    If HjaelpFilNavn(Brugertype.Forhandler, My.Application.UICulture.Name) Then Exit Sub
    If HjaelpFilNavn(Brugertype.Forhandler, My.Application.UICulture.Parent.Name) Then Exit Sub
End If
If HjaelpFilNavn(Brugertype.Forhandler, "") Then Exit Sub
End Sub

''' <summary>
''' Sets PubAktuelHelpFilnavn as a side effect and clears it on a miss. Any exception while building
''' or checking the path counts as not found.
''' </summary>
Function HjaelpFilNavn(Type As Brugertype, UIKultur As String) As Boolean
' **********************************************************
' Returnerer en boolean, der indikerer om fil er til stede
' **********************************************************
Dim FilNavn As String
' Find fil
If Type = Brugertype.Forhandler Then
    FilNavn = "MelnovikDealer"
Else
    FilNavn = "Melnovik"
End If
Try
If UIKultur = "" Then
    FilNavn = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, FilNavn & ".chm")
Else
    FilNavn = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, FilNavn & "." & UIKultur & ".chm")
End If
If My.Computer.FileSystem.FileExists(FilNavn) Then
    PubAktuelHelpFilnavn = FilNavn
    HjaelpFilNavn = True : Exit Function
Else
    PubAktuelHelpFilnavn = ""
    HjaelpFilNavn = False : Exit Function
End If
Catch ex As Exception
PubAktuelHelpFilnavn = ""
HjaelpFilNavn = False : Exit Function
End Try
End Function

''' <summary>
''' Reports message 32 when no help file was found.
''' </summary>
Function FindesHjælp() As Boolean
If PubAktuelHelpFilnavn = "" Then
    SkrivFejl(32, "I", My.Resources.medd0032, "", "", "")
    FindesHjælp = False : Exit Function
Else
    FindesHjælp = True
End If
End Function

Sub SkrivHjaelpMangler()
SkrivFejl(31, "N", My.Resources.medd0031, "", "", "")
End Sub

''' <summary>
''' The TopicNotFound page is opened first and then the requested topic id, both in the same help
''' file. Errors from the help viewer are only written to the debug output.
''' </summary>
Sub VisHjaelp(ByRef F As Control, Nr As Integer)
Dim HelpSid As String
HelpSid = Tal2Str(Nr)
If PubAktuelHelpFilnavn = "" Then
    SkrivFejl(32, "I", My.Resources.medd0032, "", "", "")
Else
    Try
        Help.ShowHelp(F, PubAktuelHelpFilnavn, HelpNavigator.TopicId, Tal2Str(CInt(bmHjaelp.TopicNotFound)))
        Help.ShowHelp(F, PubAktuelHelpFilnavn, HelpNavigator.TopicId, HelpSid)
    Catch ex As Exception
        Debug.Print("Fejl ved hjælp " & ex.Message)
    End Try
End If
End Sub

''' <summary>
''' Installs downloaded dealer help: each MelnovikDealer.*chm.NY file replaces the file of the same
''' name without ".NY". Errors are ignored and True is always returned. If the old file can't be
''' deleted, the rename also fails and the .NY file stays for the next call.
''' </summary>
Function HentNyForhandlerHjaelp() As Boolean
Dim StrOry As String
' **************************************************************************
' * Sletter evt. eksisterende forhandler hjælp og omdøber til MelnovikDealer.chm
' **************************************************************************
For Each filnavn As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, "MelnovikDealer.*chm.NY")
    ' Strips the trailing ".NY" (3 characters) to get the target file name.
    StrOry = filnavn.Substring(0, filnavn.Length - 3)
    Try
    My.Computer.FileSystem.DeleteFile(StrOry)
    Catch ex As Exception
    End Try
    Try
    ' RenameFile takes only the new file name, not a full path.
    My.Computer.FileSystem.RenameFile(filnavn, My.Computer.FileSystem.GetName(StrOry))
    Catch ex As Exception
    End Try
Next

HentNyForhandlerHjaelp = True : Exit Function
End Function

End Module
