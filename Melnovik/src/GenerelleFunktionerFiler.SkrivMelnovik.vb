' Saves the program's whole in-memory configuration as a comma-separated text file and reports
' success as a Boolean. One call runs in a fixed order: refuse if the Windows clock was changed,
' recompute program durations, write every section to a temporary file in the data folder, close
' it, then rename it to a name built from the moment the save started. Each section line begins
' with a record keyword, and child lines repeat their parent's key so that they can be linked back
' to it. Only after the rename does the function copy the current dates and change list into
' PubData and empty the pending change list. Each failure before the rename logs an error number
' and returns False without touching the pending changes.
Imports System.Diagnostics
Imports System.IO
Imports Melnovik.GenerelleData
Imports Melnovik.GenerelleFunktionerFelter
Imports Melnovik.GenerelleFunktionerGrant
Imports Melnovik.GenerelleFunktionerVisning

Partial Module GenerelleFunktionerFiler
    ''' <summary>
    ''' Writes the whole configuration to Melnovik.tmp in the data folder, then renames it to
    ''' Melnovik plus the start time plus .dat. Returns False if the save is refused or a step
    ''' fails, having logged the error number. Returns True after the file is renamed and the
    ''' pending changes are cleared.
    ''' </summary>
    Friend Function SkrivMelnovik() As Boolean
        ' Full path of the temporary file; it is reused as the source of the rename at the end.
        Dim datafilnavn As String
        Dim nykorrektfilnavn As String
        ' The time is taken once, before any writing, so the final file name reflects when the
        ' save began rather than how long writing took.
        Dim nu As Date = HentNu()
        ' Used only when the first rename fails and a second name is built.
        Dim nyeDatoer As Date
        ' One loop counter shared by all the array sections below; each loop resets it from the
        ' array's lower bound.
        Dim i4 As Integer

        ' Writes the current source line number to the debug output; Debug.WriteLine only runs in
        ' builds where DEBUG is defined.
        Debug.WriteLine($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()}  GenFunkFiler SkrivMelnovik.dat")

        ' The check comes before any file is opened, so a refused save leaves the data folder and
        ' the pending changes exactly as they were.
        If PubWindowsTimeChanged Then
            ' Logged as a warning ("W") under entry 1030, the same number the comments below list
            ' for configuration changes.
            SkrivFejl(1030, "W", "Konfiguration kan ikke skrives, da uret i Windows er rettet", "", "", "")
            Return False

        End If

        'Find sluttimer
        'Entry 1030: Ændringer i konfiguration
        'Entry 1033: Aktivitet på Taarnur
        'Entry 1034: Aktivitet på Dataslag
        'Entry 1035: Aktivitet på Klokkespil
        'Entry 1036: Aktivitet på Urprogram
        'Entry 1037: Aktivitet på Årsprogram
        BeregnVarighederIProgram()

        ' find datafilnavn
        Try
            ' CombinePath throws on an invalid folder path, which ends the save with error 1038
            ' before any file exists.
            datafilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "Melnovik.tmp")
        Catch ex As Exception
            ' Err.Number and Err.Description still carry the caught exception's details inside
            ' this Catch block.
            SkrivFejl(1038, "E", My.Resources.medd1038 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, "")
            Return False
        End Try

        ' write to datafile
        Dim datafil As StreamWriter
        ' Every WriteLine from here to the Klokkespil section shares this one Try, so any
        ' exception in any section abandons the whole save.
        Try
            ' Append is False, so a Melnovik.tmp left from an earlier attempt is overwritten.
            datafil = My.Computer.FileSystem.OpenTextFileWriter(datafilnavn, False, PubFileEncoding)

            ' Fixed comment header, written the same on every save; each line starts with an
            ' apostrophe, unlike the data records that follow.
            datafil.WriteLine("'*******************************************************")
            datafil.WriteLine("' This file contains data for Melnovik PC-program")
            datafil.WriteLine("' such a adresses, menuparameters etc.")
            datafil.WriteLine("'")
            datafil.WriteLine("' The file may only be changed via the Melnovik program")
            datafil.WriteLine("' Do not change directly")
            datafil.WriteLine("'")
            datafil.WriteLine("' This version is DP2001 only. DP2000 not supported")
            datafil.WriteLine("'")
            datafil.WriteLine("' Brimeno Automatics")
            datafil.WriteLine("' Brimeno copyright 2008-23")
            datafil.WriteLine("'*******************************************************")
            ' From here on each line is a record keyword followed by comma-separated fields in a
            ' fixed order.
            datafil.WriteLine("Dataversion," & Str2Delstr(PubData.DataVersion))
            ' The doubled commas leave empty fields, so the later dates keep their column
            ' positions in the line.
            datafil.WriteLine("Dates," & Date2FilStr(PubAktuelleDatoer.SidsteUpload) & "," & Date2FilStr(PubAktuelleDatoer.SidsteRettelseForhandlerDp2000) & ",," & Date2FilStr(PubAktuelleDatoer.SidsteRettelseBrugerDp2000) & ",," & Date2FilStr(PubAktuelleDatoer.SidsteKalDatoUpload))

            ' The pending change list is joined with commas first, so the whole list is passed
            ' through Str2ValidStr and Str2Delstr as one value.
            datafil.WriteLine("Changes," & Str2Delstr(Str2ValidStr(Join(PubAktuelleRettelser, ","))))
            datafil.WriteLine("DateTimeFormat," & Tal2Str(PubData.DatoTidFormat))
            datafil.WriteLine("Show," & Boolean2Str(PubData.Visning.StartStatus))

            ' Adresser
            If PubData.Bruger.Adresse IsNot Nothing Then
                ' One Customer line per address entry; a Nothing array writes no Customer lines,
                ' but CustomerInfo below is still written.
                For i4 = PubData.Bruger.Adresse.GetLowerBound(0) To PubData.Bruger.Adresse.GetUpperBound(0)
                    datafil.WriteLine("Customer," & Str2Delstr(PubData.Bruger.Adresse(i4)))
                Next
            End If
            ' Unlike DealerInfo, CustomerInfo also carries Shortname as a fifth field.
            datafil.WriteLine("CustomerInfo," & Str2Delstr(PubData.Bruger.Tlf) & "," & Str2Delstr(PubData.Bruger.Fax) & "," & Str2Delstr(PubData.Bruger.Email) & "," & Str2Delstr(PubData.Bruger.HomePage) & "," & Str2Delstr(PubData.Bruger.Shortname))
            If PubData.Forhandler.Adresse IsNot Nothing Then
                For i4 = PubData.Forhandler.Adresse.GetLowerBound(0) To PubData.Forhandler.Adresse.GetUpperBound(0)
                    datafil.WriteLine("Dealer," & Str2Delstr(PubData.Forhandler.Adresse(i4)))
                Next
            End If
            datafil.WriteLine("DealerInfo," & Str2Delstr(PubData.Forhandler.Tlf) & "," & Str2Delstr(PubData.Forhandler.Fax) & "," & Str2Delstr(PubData.Forhandler.Email) & "," & Str2Delstr(PubData.Forhandler.HomePage))

            ' Hardware
            datafil.WriteLine("HW," & Str2Delstr(PubData.HW.HWid) & "," & Str2Delstr(PubData.HW.FirmwareVersion) & "," & Str2Delstr(PubData.HW.SerialNumber) & "," & Str2Delstr(PubData.HW.CommType) & "," & Tal2Str(PubData.HW.Simulation) & "," & Tal2Str(PubData.HW.SimulationDelay) & "," & Tal2Str(PubData.HW.StartComm) & "," & Tal2Str(PubData.HW.SekunderMellemStatus) & "," & Str2Delstr(PubData.HW.Installationskode) & "," & Tal2Str(PubData.HW.MaxPortWrite) & "," & Tal2Str(PubData.HW.PortSleep) & "," & Tal2Str(PubData.HW.MaxBytesKonfig) & "," & Tal2Str(PubData.HW.PauseEfterCFWRIT) & "," & Tal2Str(PubData.HW.PauseEfterProgAfbrydelse) & "," & Tal2Str(PubData.HW.MedsendNullerIPGM) & "," & Tal2Str(PubData.HW.CommVersion) & "," & Boolean2Str(PubData.HW.CRCErrorSound) & "," & Tal2Str(PubData.HW.MaxBlockWrite) & "," & Tal2Str(PubData.HW.MaxBlockWriteSleep) & "," & Tal2Str(PubData.HW.Forbindelse) & "," & Boolean2Str(PubData.HW.PLNOTE))
            ' Serial port settings come from PubComport, not PubData, and the line ends with
            ' PubCommunicationmode.
            datafil.WriteLine("Comport," & Str2Delstr(PubComport.PortName) & "," & Tal2Str(PubComport.BaudRate) & "," & Str2Delstr(PubComport.Parity) & "," & Tal2Str(PubComport.DataBits) & "," & Str2Delstr(PubComport.StopBits) & "," & Str2Delstr(PubComport.Handshake) & "," & Tal2Str(PubComport.ReadTimeout) & "," & Tal2Str(PubComport.WriteTimeout) & "," & Tal2Str(PubCommunicationmode))
            ' Autostart is concatenated as it stands, without Tal2Str, Str2Delstr or Boolean2Str.
            datafil.WriteLine("Autostart," & PubData.Autostart)

            ' Reused below as the buffer for each line that is built in steps.
            Dim str As String = ""

            ' Address and port are wrapped in literal double quotes (Chr(34)) here instead of
            ' going through Str2Delstr.
            str = "BellIPaddress," & Chr(34) & PubData.BellIP.BellIPaddress.ToString & Chr(34) & "," & Chr(34) & PubData.BellIP.BellIPport & Chr(34)
            datafil.WriteLine(str)


            str = ""
            ' In Visual Basic, comparing a String with Nothing also matches an empty string, so an
            ' empty SSDI triggers the defaults too.
            If PubData.WiFi.SSDI = Nothing Then
                ' The defaults are assigned into PubData itself, so they stay in memory after the
                ' save as well as being written.
                PubData.WiFi.SSDI = "Melnovik"
                PubData.WiFi.WiFiPW = "Not set"
                PubData.WiFi.WiFiAddress = "Not set"
                PubData.WiFi.WiFiPort = "Not set"
                PubData.WiFi.WiFiCode = "Not set"

                ' Both branches build the same quoted five-field WIFI line; they differ only in
                ' whether the defaults were just filled in.
                str = "WIFI," & Chr(34) & PubData.WiFi.SSDI.ToString & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiPW.ToString & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiAddress & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiPort & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiCode.ToString & Chr(34)
            Else
                str = "WIFI," & Chr(34) & PubData.WiFi.SSDI.ToString & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiPW.ToString & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiAddress & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiPort & Chr(34) & "," & Chr(34) & PubData.WiFi.WiFiCode.ToString & Chr(34)
            End If

            datafil.WriteLine(str)


            str = ""
            Dim str0 As String = ""
            ' PubBtnNames needs indices 0 to 12; a shorter array throws IndexOutOfRangeException,
            ' which is caught below and ends the save with error 1039.
            str0 = PubBtnNames(0)
            ' Entry 0 is written without quotes, and entries 1 to 11 are each quoted and followed
            ' by a comma.
            For i4 = 1 To 11
                str0 = str0 & Chr(34) & PubBtnNames(i4) & Chr(34) & ","
            Next
            ' Entry 12 is quoted with no trailing comma, so the line ends cleanly.
            str0 = str0 & Chr(34) & PubBtnNames(12) & Chr(34)
            str = "BtnName," & str0

            datafil.WriteLine(str)


            ' DataContent
            With PubData.DataIndhold
                ' Four Boolean flags in one line, each converted by Boolean2Str.
                datafil.WriteLine("DataContent," & Boolean2Str(.FastUgeMedPeriode) & "," & Boolean2Str(.TimeslagType) & "," & Boolean2Str(.FlereUdgangeAfunktioner) & "," & Boolean2Str(.ResetSendFirmware))

            End With

            'HWExit
            With PubData.HW
                ' One HWExits line per output, with number, name, type and the VisesIControl flag.
                If .Udgang IsNot Nothing Then
                    For i4 = .Udgang.GetLowerBound(0) To .Udgang.GetUpperBound(0)
                        datafil.WriteLine("HWExits," & Tal2Str(.Udgang(i4).Nr) & "," & Str2Delstr(.Udgang(i4).Navn) & "," & Tal2Str(.Udgang(i4).UdgangType) & "," & Boolean2Str(.Udgang(i4).VisesIControl))
                    Next
                End If
            End With

            'RTC
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                ' Written only when ErFunkTilladt allows the Ur feature; otherwise the file has no
                ' RTC line.
                With PubData.Hovedur
                    datafil.WriteLine("RTC," & Tal2Str(.Indstilling) & "," & Tal2Str(.Tidszone) & "," & Tal2Str(.Sommertid))

                End With
            End If

            'Hatch
            With PubData.Luger
                ' Hatch is written unconditionally, unlike the RTC, clock and calendar sections.
                datafil.WriteLine("Hatch," & Boolean2Str(.LugerFindes) & "," & Tal2Str(.Lugetype) & "," & Tal2Str(.AabneLukkeType) & "," & Tal2Str(.AabenPuls1) & "," & Tal2Str(.AabenPuls2) & "," & Tal2Str(.VentMellemAaben) & "," & Tal2Str(.LukPuls1) & "," & Tal2Str(.LukPuls2) & "," & Tal2Str(.VentMellemLuk) & "," & Tal2Str(.VentMedLukEfterStroemudfald) & "," & Tal2Str(.VentMedLukEfterProgAfbrydelse))
            End With

            'Remote
            With PubData
                ' Each Remote line is followed by its own RemoteChannel and RemoteStatus lines,
                ' which repeat the Remotetype so they can be tied to that remote.
                If .Remote IsNot Nothing Then
                    For i4 = .Remote.GetLowerBound(0) To .Remote.GetUpperBound(0)
                        datafil.WriteLine("Remote," & Str2Delstr(.Remote(i4).Remotetype) & "," & Str2Delstr(.Remote(i4).Navn) & "," & Tal2Str(.Remote(i4).KanalAntal))

                        ' Channels and statuses are checked for Nothing separately, so a remote
                        ' may have either, both or neither.
                        If .Remote(i4).Kanal IsNot Nothing Then
                            For t = .Remote(i4).Kanal.GetLowerBound(0) To .Remote(i4).Kanal.GetUpperBound(0)
                                datafil.WriteLine("RemoteChannel," & Str2Delstr(.Remote(i4).Remotetype) & "," & Tal2Str(.Remote(i4).Kanal(t).Nr) & "," & Str2Delstr(.Remote(i4).Kanal(t).Programkode))
                            Next
                        End If
                        If .Remote(i4).Status IsNot Nothing Then
                            For t = .Remote(i4).Status.GetLowerBound(0) To .Remote(i4).Status.GetUpperBound(0)
                                datafil.WriteLine("RemoteStatus," & Str2Delstr(.Remote(i4).Remotetype) & "," & Tal2Str(.Remote(i4).Status(t).Nr) & "," & Tal2Str(.Remote(i4).Status(t).Status))
                            Next
                        End If

                    Next
                End If

            End With


            'TaarnUr
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                ' The Ur check also covers the HourStroke lines below, so Clock and HourStroke
                ' records are written or omitted together.
                With PubData.Taarnur
                    datafil.WriteLine("Clock," & Boolean2Str(.TaarnurFindes) & "," & Tal2Str(.StepPulslaengde) & "," & Tal2Str(.MinPauseMellemStep) & "," & Tal2Str(.Frekvens) & "," & Tal2Str(.MaxVentHvisUrForanRTC) & "," & Boolean2Str(.UrHarDatoVisning) & "," & Boolean2Str(.UrHarSekundVisning) & "," & Boolean2Str(.UrHarUgedagVisning))
                End With

                'Dataslag
                With PubData.Slag
                    ' General strike settings; the per-hour and per-quarter detail lines follow.
                    datafil.WriteLine("HourStroke1," & Boolean2Str(.TimeslagFindes) & "," & Tal2Str(.KvarterSlagType) & "," & Boolean2Str(.LugerAabneUnderTimeslag) & "," & Tal2Str(.LugerAabenFoerSlag) & "," & Tal2Str(.LugerLukEfterSlag) & "," & Tal2Str(.PauseMlSlagSpil) & "," & Tal2Str(.PauseMlSpilSlag))
                    ' Slagene must be at least 24 by 4; each of the 24 lines holds 4 groups of
                    ' three fields, 12 values after the keyword constant.
                    For i4 = 0 To 23
                        str = conDatatypeHourStrokeDef1
                        For u = 0 To 3
                            str = str & "," & Tal2Str(.Slagene(i4, u).Slagtype) & "," & Str2Delstr(.Slagene(i4, u).ProgramkodeFoer) & "," & Str2Delstr(.Slagene(i4, u).ProgramkodeEfter)
                        Next
                        datafil.WriteLine(str)
                    Next
                    ' KvarterSlag must have indices 0 to 3; each line carries seven quarter and
                    ' hour settings.
                    For i4 = 0 To 3
                        str = conDatatypeQuarterStrokeDef1
                        str = str & "," & Tal2Str(.KvarterSlag(i4).KvarterAntal) & "," & Str2Delstr(.KvarterSlag(i4).KvarterPuls) & "," & Str2Delstr(.KvarterSlag(i4).KvarterPause) & "," & Str2Delstr(.KvarterSlag(i4).PauseMlKvarterTime) & "," & Str2Delstr(.KvarterSlag(i4).TimeType) & "," & Str2Delstr(.KvarterSlag(i4).TimePuls) & "," & Str2Delstr(.KvarterSlag(i4).TimePause)
                        datafil.WriteLine(str)
                    Next
                End With
            End If

            'Ringeprogram
            With PubData
                If .Ringeprogram IsNot Nothing Then
                    For i4 = .Ringeprogram.GetLowerBound(0) To .Ringeprogram.GetUpperBound(0)
                        ' After each Program line come its ProgFunction lines, which repeat the
                        ' Programkode as a link to their program.
                        datafil.WriteLine("Program," & Str2Delstr(.Ringeprogram(i4).Programkode) & "," & Str2Delstr(.Ringeprogram(i4).Programnavn) & "," & Tal2Str(.Ringeprogram(i4).Sortnr) & "," & Tal2Str(.Ringeprogram(i4).Varighed))
                        If .Ringeprogram(i4).ProgramFunktion IsNot Nothing Then
                            For f = .Ringeprogram(i4).ProgramFunktion.GetLowerBound(0) To .Ringeprogram(i4).ProgramFunktion.GetUpperBound(0)
                                ' VarighedBeregnet is written next to Varighed, after
                                ' BeregnVarighederIProgram has run at the start of the save.
                                datafil.WriteLine("ProgFunction," & Str2Delstr(.Ringeprogram(i4).Programkode) & "," & Str2Delstr(.Ringeprogram(i4).ProgramFunktion(f).Funktion) & "," & Tal2Str(.Ringeprogram(i4).ProgramFunktion(f).RelativStarttid) & "," & Tal2Str(.Ringeprogram(i4).ProgramFunktion(f).Varighed) & "," & Tal2Str(.Ringeprogram(i4).ProgramFunktion(f).VarighedBeregnet))
                            Next f
                        End If
                    Next i4
                End If
            End With

            'Funktionsnavne
            With PubData
                If .Funktionsnavn IsNot Nothing Then
                    For i4 = .Funktionsnavn.GetLowerBound(0) To .Funktionsnavn.GetUpperBound(0)
                        ' Five fixed fields come first, followed by one extra field per entry in
                        ' Udgang.
                        str = "Function," & Str2Delstr(.Funktionsnavn(i4).Funktion) & "," & Str2Delstr(.Funktionsnavn(i4).Navn) & "," & Str2Tal(.Funktionsnavn(i4).Varighed) & "," & Boolean2Str(.Funktionsnavn(i4).VarighedKraevetIProgram) & "," & Boolean2Str(.Funktionsnavn(i4).IndgaaIProgram)
                        ' Udgang is used without a Nothing check; if it is Nothing the exception
                        ' ends the save with error 1039.
                        For u = .Funktionsnavn(i4).Udgang.GetLowerBound(0) To .Funktionsnavn(i4).Udgang.GetUpperBound(0)
                            ' The field count of a Function line therefore depends on the length
                            ' of that entry's Udgang array.
                            str = str & "," & Tal2Str(.Funktionsnavn(i4).Udgang(u))
                        Next
                        datafil.WriteLine(str)


                    Next
                End If
            End With

            'AFunktion
            With PubData
                If .AFunktion IsNot Nothing Then
                    For i4 = .AFunktion.GetLowerBound(0) To .AFunktion.GetUpperBound(0)
                        ' The repetition count is followed by three fields (delay, pulse, pause)
                        ' for each entry in Slag.
                        str = "AFunction," & Str2Delstr(.AFunktion(i4).Funktion) & "," & Tal2Str(.AFunktion(i4).Gentagelsesantal)
                        For u = .AFunktion(i4).Slag.GetLowerBound(0) To .AFunktion(i4).Slag.GetUpperBound(0)
                            str = str & "," & Tal2Str(.AFunktion(i4).Slag(u).Forsinkelse) & "," & Tal2Str(.AFunktion(i4).Slag(u).Puls) & "," & Tal2Str(.AFunktion(i4).Slag(u).Pause)
                        Next
                        datafil.WriteLine(str)
                    Next
                End If
            End With

            ' Kalender
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True) Then
                ' The whole calendar block, from Easter dates to CalNumberMonth, is written only
                ' when the Kalender feature is allowed.
                With PubData
                    If .Paaskedag IsNot Nothing Then
                        For i4 = .Paaskedag.GetLowerBound(0) To .Paaskedag.GetUpperBound(0)
                            ' One Easter line per stored date.
                            datafil.WriteLine("Easter," & Date2FilStr(.Paaskedag(i4)))
                        Next
                    End If

                    If .ForskydeligDag IsNot Nothing Then
                        For i4 = .ForskydeligDag.GetLowerBound(0) To .ForskydeligDag.GetUpperBound(0)
                            datafil.WriteLine("DisplacedDate," & Tal2Str(.ForskydeligDag(i4).AntalDage) & "," & Str2Delstr(.ForskydeligDag(i4).Navn))
                        Next
                    End If

                    If .FasteUgeProgrammer IsNot Nothing Then
                        For i4 = .FasteUgeProgrammer.GetLowerBound(0) To .FasteUgeProgrammer.GetUpperBound(0)
                            ' Each CalEternalWeekDays line has a weekday, time, reference, program
                            ' code and a MaanedDagFra/MaanedDagTil range.
                            str = "CalEternalWeekDays," & Tal2Str(.FasteUgeProgrammer(i4).Ugedag) & "," & Date2FilStr(.FasteUgeProgrammer(i4).Tid) & "," & Tal2Str(.FasteUgeProgrammer(i4).RelativTil) & "," & Str2Delstr(.FasteUgeProgrammer(i4).Programkode) & "," & Tal2Str(.FasteUgeProgrammer(i4).MaanedDagFra) & "," & Tal2Str(.FasteUgeProgrammer(i4).MaanedDagTil)
                            datafil.WriteLine(str)
                        Next
                    End If

                    If .UgeProgrammer IsNot Nothing Then
                        For i4 = .UgeProgrammer.GetLowerBound(0) To .UgeProgrammer.GetUpperBound(0)
                            datafil.WriteLine("CalFixedWeekDays," & Date2FilStr(.UgeProgrammer(i4).DatoFra) & "," & Date2FilStr(.UgeProgrammer(i4).DatoTil) & "," & Tal2Str(.UgeProgrammer(i4).Ugedag) & "," & Date2FilStr(.UgeProgrammer(i4).Tid) & "," & Tal2Str(.UgeProgrammer(i4).RelativTil) & "," & Str2Delstr(.UgeProgrammer(i4).Programkode))
                        Next
                    End If

                    If .FasteDatoProgrammer IsNot Nothing Then
                        For i4 = .FasteDatoProgrammer.GetLowerBound(0) To .FasteDatoProgrammer.GetUpperBound(0)
                            ' MaanedDag is split into its last two digits and the rest: 1224
                            ' writes 24 and then 12 (Fix(12.24) gives 12), in that order.
                            datafil.WriteLine("CalFixedDays," & Date2FilStr(.FasteDatoProgrammer(i4).DatoFra) & "," & Date2FilStr(.FasteDatoProgrammer(i4).DatoTil) & "," & Tal2Str(.FasteDatoProgrammer(i4).MaanedDag Mod 100) & "," & Tal2Str(Fix(.FasteDatoProgrammer(i4).MaanedDag / 100)) & "," & Date2FilStr(.FasteDatoProgrammer(i4).Tid) & "," & Tal2Str(.FasteDatoProgrammer(i4).RelativTil) & "," & Str2Delstr(.FasteDatoProgrammer(i4).Programkode))
                        Next
                    End If

                    If .FasteForskydeligeProgrammer IsNot Nothing Then
                        For i4 = .FasteForskydeligeProgrammer.GetLowerBound(0) To .FasteForskydeligeProgrammer.GetUpperBound(0)
                            ' Like CalFixedDays, but with a day count (AntalDage) in place of the
                            ' split MaanedDag.
                            datafil.WriteLine("CalDisplacedDays," & Date2FilStr(.FasteForskydeligeProgrammer(i4).DatoFra) & "," & Date2FilStr(.FasteForskydeligeProgrammer(i4).DatoTil) & "," & Tal2Str(.FasteForskydeligeProgrammer(i4).AntalDage) & "," & Date2FilStr(.FasteForskydeligeProgrammer(i4).Tid) & "," & Tal2Str(.FasteForskydeligeProgrammer(i4).RelativTil) & "," & Str2Delstr(.FasteForskydeligeProgrammer(i4).Programkode))
                        Next
                    End If

                    If .KonkretDatoprogram IsNot Nothing Then
                        For i4 = .KonkretDatoprogram.GetLowerBound(0) To .KonkretDatoprogram.GetUpperBound(0)
                            ' One line per concrete date, with its time, reference and program
                            ' code.
                            datafil.WriteLine("CalRealDates," & Date2FilStr(.KonkretDatoprogram(i4).Dato) & "," & Date2FilStr(.KonkretDatoprogram(i4).Tid) & "," & Tal2Str(.KonkretDatoprogram(i4).RelativTil) & "," & Str2Delstr(.KonkretDatoprogram(i4).Programkode))
                        Next
                    End If

                    ' CalNumberMonth is written once and only inside the calendar block.
                    datafil.WriteLine("CalNumberMonth," & Tal2Str(.AntalMdr.TilDP2000) & "," & Tal2Str(.AntalMdr.Advarsel) & "," & Boolean2Str(.AntalMdr.AdvarselHvisOverlapTimeslagProgram))
                End With
            End If


            'Passwords
            With PubData
                ' Both values go through Str2Delstr like any other text field.
                datafil.WriteLine("PW," & Str2Delstr(.PW.Forhandler) & "," & Str2Delstr(.PW.Bruger))
            End With

            ' Klokkespil
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
                ' Carillon lines are written only when the Klokkespil feature is allowed.
                With PubData
                    If .Klokkespil IsNot Nothing Then
                        For i4 = .Klokkespil.GetLowerBound(0) To .Klokkespil.GetUpperBound(0)
                            ' Header line of one carillon; its function entries follow as one or
                            ' more N lines.
                            datafil.WriteLine("Carillon," & Str2Delstr(.Klokkespil(i4).Programkode) & "," & Str2Delstr(.Klokkespil(i4).Programnavn) & "," & Tal2Str(.Klokkespil(i4).Sortnr) & "," & Tal2Str(.Klokkespil(i4).VarighedExclLuger) & "," & Boolean2Str(.Klokkespil(i4).LugeAabning) & "," & Tal2Str(.Klokkespil(i4).Funktionstype) & "," & Tal2Str(.Klokkespil(i4).ImportKode) & "," & Str2Delstr(.Klokkespil(i4).ImportFra) & "," & Str2Delstr(.Klokkespil(i4).MidiTekst) & "," & Str2Delstr(.Klokkespil(i4).MidiCopyright))
                            If .Klokkespil(i4).KlokkespilFunktion IsNot Nothing Then
                                ' j counts entries in the N line being built; it is not reset
                                ' between carillons, but is set to 0 again before each one's loop.
                                Dim j As Integer = 0
                                str = ""
                                For f4 = .Klokkespil(i4).KlokkespilFunktion.GetLowerBound(0) To .Klokkespil(i4).KlokkespilFunktion.GetUpperBound(0)
                                    ' Once a line holds 100 entries it is written and a new one is
                                    ' started: 250 entries give lines of 100, 100 and 50.
                                    If j = 100 Then
                                        datafil.WriteLine(str)
                                        j = 0
                                    End If

                                    If j = 0 Then
                                        ' Each N line starts with the carillon's Programkode and
                                        ' Funktionstype, so split lines can all be tied back to
                                        ' the same carillon.
                                        str = "N," & Str2Delstr(.Klokkespil(i4).Programkode) & "," & Str2Tal(.Klokkespil(i4).Funktionstype)
                                    End If

                                    j = j + 1
                                    ' Characters 3 and 4 of Funktion are appended straight after
                                    ' the start time, with no comma between them.
                                    str = str & "," & Tal2Str(.Klokkespil(i4).KlokkespilFunktion(f4).RelativStarttid) & Mid(.Klokkespil(i4).KlokkespilFunktion(f4).Funktion, 3, 2)

                                Next f4
                                ' Writes the last, partly filled line; for an empty function array
                                ' str is still "", so a blank line is written.
                                datafil.WriteLine(str)
                            End If
                        Next i4
                    End If
                End With
            End If


        Catch ex As Exception
            ' Melnovik.tmp is left holding whatever was written so far; no rename happens and the
            ' pending changes are kept.
            SkrivFejl(1039, "E", My.Resources.medd1039 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, "")
            Try
                ' The null-conditional guards the case where OpenTextFileWriter itself failed and
                ' datafil was never assigned.
                datafil?.Dispose()
            Catch
            End Try
            Return False
        End Try

        Try
            ' Close flushes buffered text to disk, so a write failure can first appear here and is
            ' logged separately as 1040.
            datafil.Close()

        Catch ex As Exception
            SkrivFejl(1040, "E", My.Resources.medd1040 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, "")
            Return False
        End Try

        ' The name is built from the start time, not the current time.
        nykorrektfilnavn = "Melnovik" & Date2FilStr(nu) & ".dat"
        Debug.WriteLine($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()}  GenFunkFiler KortFilnavn = {nykorrektfilnavn}")

        Try
            ' RenameFile takes only a new file name, so the file stays in the data folder.
            My.Computer.FileSystem.RenameFile(datafilnavn, nykorrektfilnavn)
            Debug.WriteLine($" Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} GenFunkFiler renamed: " & datafilnavn & " to " & nykorrektfilnavn)

        Catch ex As IOException
            ' On an IOException, such as a file with that name already existing, a name built from
            ' the start time plus one millisecond is tried once.
            nyeDatoer = nu.AddMilliseconds(1)
            nykorrektfilnavn = "Melnovik" & Date2FilStr(nyeDatoer) & ".dat"
            ' This second attempt is outside any Try, so its exception goes to the caller rather
            ' than returning False.
            My.Computer.FileSystem.RenameFile(datafilnavn, nykorrektfilnavn)

        End Try


        ' Records the full path of the file just saved.
        PubAktuelMelnovikFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, nykorrektfilnavn)
        ' The saved dates and change list are copied into PubData only after a successful rename,
        ' so a failed save leaves them unchanged.
        PubData.Datoer = PubAktuelleDatoer
        ' The change list is joined before the array is emptied on the next line; swapping these
        ' two lines would store an empty string.
        PubData.Rettelser = Join(PubAktuelleRettelser, ",")
        Debug.WriteLine($" Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} Skift datoer")
        ' ReDim to -1 leaves a zero-length array rather than Nothing, so a later Join gives an
        ' empty string.
        ReDim PubAktuelleRettelser(-1)

        ' Logs success as information entry 1000 together with the new file path.
        Skrivlog(1000, "I", My.Resources.medd1000, PubAktuelMelnovikFilnavn, "", "", "")

        Return True

    End Function


End Module
