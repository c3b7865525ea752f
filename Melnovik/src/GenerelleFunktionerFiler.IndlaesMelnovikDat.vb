' Loads a comma-separated configuration file into a new ClassMelnovikfil and makes it the shared
' PubData only when the whole read succeeds. The file is read twice with TextFieldParser. The
' first pass finds the data-version record and rejects any file whose version is not "01.00". The
' second pass dispatches each record on its upper-cased first field and fills customer, dealer,
' hardware, strike, program, carillon, function and calendar data, while a few record types write
' program-wide Pub variables directly. After the pass it applies fixed DataIndhold values,
' registers the NUL function, widens function outputs to match A-function strike counts, computes
' carillon durations, publishes and sorts the data, and pulls future upload and correction times
' back to the present.
Imports Microsoft.VisualBasic.FileIO

Partial Module GenerelleFunktionerFiler
    ''' <summary>
    ''' Filen læses ind i PubData
    ''' </summary>
    ''' <param name="MelnovikFil">Fil til indlæsning</param>
    ''' <returns>Fil ok</returns>
    Friend Function IndlaesMelnovikDat(Optional MelnovikFil As String = "") As Boolean
        ' The result is True only after both passes finish. Every Exit Function below returns the
        ' Boolean default, False, and leaves PubData holding the configuration it had before the call.
        Dim FilNavn As String
        ' FilOK is still False when the version check returns it, and it becomes True only after
        ' every step after the second pass has run.
        Dim FilOK As Boolean
        Dim nowTime As DateTime
        Dim ID As String
        ' Both indexes start at -1 because each definition record pre-increments them. The first
        ' HourStrokeDef record therefore fills row 0 of Slagene, and the first QuarterStrokeDef1
        ' record fills KvarterSlag(0).
        Dim Programindex As Integer = -1
        Dim KvarterSlagIndex As Integer = -1
        ' FunkIndex is shared by the find-or-append record types as the position of the matched or
        ' newly appended element, and it is reused as the loop counter over AFunktion after the
        ' read.
        Dim FunkIndex As Integer
        Dim IntIndex As Integer
        Dim I As Integer
        Dim J As Integer
        Dim FunktionsNavnOK As Boolean

        ' Felter holds the fields of the first pass only; the second pass uses CurrentField.
        Dim Felter() As String
        ' FunkNavne is used only after the second pass, to split the comma list returned by
        ' GetFunktionsmap.
        Dim FunkNavne() As String
        ' FunkUdgange is rebuilt for every function record and holds the output numbers passed to
        ' OpdaterFunktion.
        Dim FunkUdgange() As Integer
        ' FunkMaske is field 2 of a tune record and selects how that record's note fields are laid
        ' out.
        Dim FunkMaske As Integer
        Dim Funkprogramkode As String
        Dim ClockNew As ClassMelnovikfil

        ClockNew = New ClassMelnovikfil
        ' The file is read into the new object. PubData is only replaced once the whole file has
        ' been read without an error.

        FilOK = False
        ' An empty argument loads the current file name held in PubAktuelMelnovikFilnavn.
        If MelnovikFil = "" Then
            FilNavn = PubAktuelMelnovikFilnavn
        Else
            FilNavn = MelnovikFil
        End If

        ' The first pass only looks for the version. Records before the first version record are
        ' read and ignored, and lines starting with an apostrophe are skipped as comments by the
        ' parser.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FilNavn, PubFileEncoding)
            MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            ' Both passes use the same delimiter and comment settings, so they see the same
            ' sequence of records.
            MyReader.CommentTokens = {"'"}
            '----- Tjek Dataversion inden indlæsning
            While Not MyReader.EndOfData
                ' A malformed line in this pass ends the whole load with error 1018 before any
                ' record has been interpreted.
                Try
                    Felter = MyReader.ReadFields
                    ID = Felter(0)
                    ' Both sides are upper-cased, so the record id matches the constant whatever
                    ' its case in the file. The second pass compares ids the same way.
                    Select Case UCase(ID)
                        Case UCase(conDatatypeDataversion)
                            ClockNew.DataVersion = CStr(Felter(1))
                            ' Only the first version record counts. Any later version record falls
                            ' through the second pass's Select without effect.
                            Exit While
                    End Select
                Catch e As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' Inside the Catch, Err.Number and Err.Description describe the caught parser
                    ' exception, and they are passed to SkrivFejl together with the file name.
                    SkrivFejl(1018, "E", My.Resources.medd1018 & vbNewLine &
                              PubSystemfejlMedd, CStr(Err.Number), Err.Description, FilNavn)
                    Exit Function
                End Try
            End While
        End Using

        ' Only the exact version text "01.00" lets the load continue. For example, "01.01" reports
        ' error 1019 and returns FilOK, which is still False here. A file without a version record
        ' leaves DataVersion at whatever the new object starts with.
        If ClockNew.DataVersion <> "01.00" Then
            SkrivFejl(1019, "E", My.Resources.medd1019, FilNavn, "", "")
            Return FilOK
        End If

        ' The second pass reopens the file from the start, so the version record is read again and
        ' matches no case below.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FilNavn, PubFileEncoding)
            MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            MyReader.CommentTokens = {"'"}

            Dim CurrentField As String()
            ' LineNumber counts records returned by ReadFields, not physical lines: comment and
            ' blank lines skipped by the parser are not counted. If ReadFields throws, the
            ' increment does not happen, so the error message shows the count of the last record
            ' read successfully.
            Dim LineNumber As Integer = 0
            While Not MyReader.EndOfData
                Try
                    ' Every case below reads fixed field positions. A record with fewer fields
                    ' than its case reads raises an index exception, which the general Catch
                    ' reports as error 1021 and ends the load.
                    CurrentField = MyReader.ReadFields
                    LineNumber += 1
                    ID = CurrentField(0)
                    ' Members written with a leading dot go to the new object and are only
                    ' published at the end. Pub variables assigned inside the cases change at
                    ' once, even if a later record makes the load fail.
                    With ClockNew
                        Select Case UCase(ID)   'IndlæsX
                            Case UCase(conDatatypeCustomer)  'conIndlæsCustomer
                                ' Each Customer record appends one address line, so three Customer
                                ' records give Adresse(0) to Adresse(2) in file order.
                                If .Bruger.Adresse Is Nothing Then
                                    ReDim .Bruger.Adresse(0)
                                Else
                                    ReDim Preserve .Bruger.Adresse(.Bruger.Adresse.GetUpperBound(0) + 1)
                                End If
                                .Bruger.Adresse(.Bruger.Adresse.GetUpperBound(0)) = CurrentField(1)
                            Case UCase(conDatatypeCustomerInfo)
                                ' The CustomerInfo record needs at least six fields. A second
                                ' CustomerInfo record overwrites the first one.
                                .Bruger.Tlf = Str2ValidStr(CurrentField(1))
                                .Bruger.Fax = Str2ValidStr(CurrentField(2))
                                .Bruger.Email = Str2ValidStr(CurrentField(3))
                                .Bruger.HomePage = Str2ValidStr(CurrentField(4))
                                .Bruger.Shortname = Str2ValidStr(CurrentField(5))

                            Case UCase(conDatatypeDealer)  'conIndlæsDealer
                                ' Dealer addresses grow one line per record in the same way as
                                ' customer addresses.
                                If .Forhandler.Adresse Is Nothing Then
                                    ReDim .Forhandler.Adresse(0)
                                Else
                                    ReDim Preserve .Forhandler.Adresse(.Forhandler.Adresse.GetUpperBound(0) + 1)
                                End If
                                .Forhandler.Adresse(.Forhandler.Adresse.GetUpperBound(0)) = CurrentField(1)
                            Case UCase(conDatatypeDealerInfo)  'conIndlæsDEALER
                                ' The DealerInfo record needs five fields, one fewer than the
                                ' customer's, because no short name is read.
                                .Forhandler.Tlf = Str2ValidStr(CurrentField(1))
                                .Forhandler.Fax = Str2ValidStr(CurrentField(2))
                                .Forhandler.Email = Str2ValidStr(CurrentField(3))
                                .Forhandler.HomePage = Str2ValidStr(CurrentField(4))

                            Case UCase(conDatatypeHW)  'conindlæsHW
                                '----- Klokke styres af firmwareversionen
                                .HW.HWid = Str2ValidStr(CurrentField(1))
                                ' PubKSpil is program-wide, not a field of ClockNew. It becomes
                                ' True as soon as one of the four listed hardware ids is read and
                                ' is not set back to False anywhere in this function, so a value
                                ' left by an earlier load stays.
                                If .HW.HWid = "DP2040" Or .HW.HWid = "DP2050" Then PubKSpil = True
                                If .HW.HWid = "DP2041" Or .HW.HWid = "DP2051" Then PubKSpil = True

                                ' Fields 1 to 11 of the hardware record are required. Without them
                                ' the record fails with error 1021.
                                .HW.FirmwareVersion = Str2ValidStr(CurrentField(2))
                                .HW.SerialNumber = Str2ValidStr(CurrentField(3))
                                .HW.CommType = Str2ValidStr(CurrentField(4))
                                .HW.Simulation = Str2Tal(CurrentField(5))
                                .HW.SimulationDelay = Str2Tal(CurrentField(6))
                                .HW.StartComm = Str2Tal(CurrentField(7))
                                .HW.SekunderMellemStatus = Str2Tal(CurrentField(8))
                                .HW.Installationskode = Str2ValidStr(CurrentField(9))
                                .HW.MaxPortWrite = Str2Tal(CurrentField(10))
                                .HW.PortSleep = Str2Tal(CurrentField(11))
                                ' Fields from 12 on are optional. Shorter records get the defaults
                                ' below.
                                If CurrentField.GetUpperBound(0) >= 12 Then
                                    .HW.MaxBytesKonfig = Str2Tal(CurrentField(12))
                                Else
                                    .HW.MaxBytesKonfig = 9999999
                                End If
                                If CurrentField.GetUpperBound(0) >= 13 Then
                                    .HW.PauseEfterCFWRIT = Str2Tal(CurrentField(13))
                                Else
                                    .HW.PauseEfterCFWRIT = 5000
                                End If
                                If CurrentField.GetUpperBound(0) >= 14 Then
                                    .HW.PauseEfterProgAfbrydelse = Str2Tal(CurrentField(14))
                                Else
                                    .HW.PauseEfterProgAfbrydelse = 0
                                End If
                                ' Fields 15 to 17 are read only as a group, once the record
                                ' reaches field 17. A record ending at field 15 or 16 ignores them
                                ' and assigns no default, so those three members keep the new
                                ' object's initial values.
                                If CurrentField.GetUpperBound(0) >= 17 Then
                                    .HW.MedsendNullerIPGM = Str2Tal(CurrentField(15))
                                    .HW.CommVersion = Str2Tal(CurrentField(16))
                                    .HW.CRCErrorSound = Str2Boolean(CurrentField(17))
                                End If
                                If CurrentField.GetUpperBound(0) >= 18 Then
                                    .HW.MaxBlockWrite = Str2Tal(CurrentField(18))
                                Else
                                    ' The default depends on MaxPortWrite, which was read from
                                    ' field 10 earlier in this same record. A port write of 64
                                    ' gives a block write of 69, so this line must stay after that
                                    ' assignment.
                                    .HW.MaxBlockWrite = .HW.MaxPortWrite + 5
                                End If
                                If CurrentField.GetUpperBound(0) >= 19 Then
                                    .HW.MaxBlockWriteSleep = Str2Tal(CurrentField(19))
                                Else
                                    .HW.MaxBlockWriteSleep = 10
                                End If
                                If CurrentField.GetUpperBound(0) >= 20 Then
                                    .HW.Forbindelse = Str2Tal(CurrentField(20))
                                Else
                                    .HW.Forbindelse = 0
                                End If
                                If CurrentField.GetUpperBound(0) >= 21 Then
                                    .HW.PLNOTE = Str2Boolean(CurrentField(21))
                                Else
                                    .HW.PLNOTE = True
                                End If

                            Case UCase(conDatatypeComport)  'conindlæsComport
                                ' The Comport record writes program-wide variables, not ClockNew,
                                ' and needs at least ten fields because the mode is read from
                                ' field 9.
                                PubComportFile = Str2ValidStr(CurrentField(1))
                                PubCommunicationmode = CInt(Str2Tal(CurrentField(9)))
                                ' Mode 0 asks the user a yes/no question. Yes switches the mode to
                                ' 1 and reading continues. Any other answer returns False
                                ' mid-file, with PubComportFile and the mode already changed.
                                If PubCommunicationmode = 0 Then
                                    '----- Spørg brugeren om TCP i stedet for at springe alle linier over.
                                    If SkrivSpg(1050, "N", My.Resources.medd1050 & vbNewLine & vbNewLine,
                                                MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1, "", "", "", 0) <> DialogResult.Yes Then
                                        Exit Function
                                    Else
                                        PubCommunicationmode = 1
                                    End If
                                End If

                            Case UCase(conAutostart)  'conIndlæsAutostart
                                .Autostart = Str2ValidStr(CurrentField(1))

                            Case UCase(conDatatypeBellIPaddress)  'conindlæsBellIPaddress
                                .BellIP.BellIPaddress=Str2ValidStr(CurrentField(1))
                                ' The port is converted to a number and back to text, so it is
                                ' stored in the number form produced by Str2Tal.
                                .BellIP.BellIPport=CStr(Str2Tal(CurrentField(2)))

                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeWiFi)  'conindlæsWiFi
                                ' The WiFi record needs five text fields after the id.
                                .WiFi.SSDI=Str2ValidStr(CurrentField(1))
                                .WiFi.WiFiPW=Str2ValidStr(CurrentField(2))
                                .WiFi.WiFiAddress=Str2ValidStr(CurrentField(3))
                                .WiFi.WiFiPort=Str2ValidStr(CurrentField(4))
                                .WiFi.WiFiCode=Str2ValidStr(CurrentField(5))

                            Case UCase(ConMobileBtn)  'conindlæsMobileknapfunktion
                                ' Fields 1 to 12 go to PubBtnNames(1) to PubBtnNames(12) in the
                                ' program-wide array, so this record needs at least thirteen
                                ' fields.
                                For I = 1 To 12
                                    PubBtnNames(I) = Str2ValidStr(CurrentField(I))
                                Next

                            Case UCase(conDatatypeHWExits)  'conIndlæsHardwareExit
                                ' Each hardware-exit record appends one output with its number,
                                ' name, type and a visibility flag.
                                If .HW.Udgang Is Nothing Then
                                    ReDim .HW.Udgang(0)
                                Else
                                    ReDim Preserve .HW.Udgang(.HW.Udgang.GetUpperBound(0) + 1)
                                End If
                                .HW.Udgang(.HW.Udgang.GetUpperBound(0)).Nr = Str2Tal(CurrentField(1))
                                .HW.Udgang(.HW.Udgang.GetUpperBound(0)).Navn = Str2ValidStr(CurrentField(2))
                                .HW.Udgang(.HW.Udgang.GetUpperBound(0)).UdgangType = Str2Tal(CurrentField(3))
                                .HW.Udgang(.HW.Udgang.GetUpperBound(0)).VisesIControl = Str2Boolean(CurrentField(4))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeRTC)  'conIndlæsRTC
                                ' The RTC record takes three numeric fields; a second RTC record
                                ' overwrites the first.
                                .Hovedur.Indstilling=Str2Tal(CurrentField(1))
                                .Hovedur.Tidszone=Str2Tal(CurrentField(2))
                                .Hovedur.Sommertid=Str2Tal(CurrentField(3))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeHatch)  'conIndlæsHatch
                                ' Fields 1 to 10 of the hatch record are required. Only field 11
                                ' has a default.
                                .Luger.LugerFindes=Str2Boolean(CurrentField(1))
                                .Luger.Lugetype=CInt(Str2Tal(CurrentField(2)))
                                .Luger.AabneLukkeType=Str2Tal(CurrentField(3))
                                .Luger.AabenPuls1=CInt(Str2Tal(CurrentField(4)))
                                .Luger.AabenPuls2=CInt(Str2Tal(CurrentField(5)))

                                .Luger.VentMellemAaben=Str2Tal(CurrentField(6))
                                .Luger.LukPuls1=Str2Tal(CurrentField(7))
                                .Luger.LukPuls2=CInt(Str2Tal(CurrentField(8)))
                                .Luger.VentMellemLuk=Str2Tal(CurrentField(9))
                                .Luger.VentMedLukEfterStroemudfald=Str2Tal(CurrentField(10))
                                ' A ten-field hatch record (upper bound 10) gets 0 for the wait
                                ' after a program interruption.
                                If CurrentField.GetUpperBound(0) >= 11 Then
                                    .Luger.VentMedLukEfterProgAfbrydelse = Str2Tal(CurrentField(11))
                                Else
                                    .Luger.VentMedLukEfterProgAfbrydelse = 0
                                End If
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeRemote)  'conIndlæsRemote
                                ' The result of FindRemote is used directly as an index into
                                ' .Remote. This case and the two remote cases below depend on it
                                ' giving an existing element for the type in field 1.
                                FunkIndex = FindRemote(CurrentField(1), .Remote)
                                .Remote(FunkIndex).Remotetype = Str2ValidStr(CurrentField(1))
                                .Remote(FunkIndex).Navn = Str2ValidStr(CurrentField(2))
                                .Remote(FunkIndex).KanalAntal=Str2Tal(CurrentField(3))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeRemoteChannel)  'conIndlæsRemoteChannel
                                FunkIndex = FindRemote(CurrentField(1), .Remote)
                                ' Channel records append to the remote found for field 1. If no
                                ' remote record has set a name yet, the placeholder "Ukendt navn"
                                ' is used, so channel records may come before the remote record or
                                ' without it.
                                If .Remote(FunkIndex).Kanal Is Nothing Then
                                    ReDim .Remote(FunkIndex).Kanal(0)
                                Else
                                    ReDim Preserve .Remote(FunkIndex).Kanal(.Remote(FunkIndex).Kanal.GetUpperBound(0) + 1)
                                End If
                                .Remote(FunkIndex).Remotetype = CurrentField(1)
                                If .Remote(FunkIndex).Navn = "" Then .Remote(FunkIndex).Navn = "Ukendt navn"
                                .Remote(FunkIndex).Kanal(.Remote(FunkIndex).Kanal.GetUpperBound(0)).Nr=Str2Tal(CurrentField(2))
                                .Remote(FunkIndex).Kanal(.Remote(FunkIndex).Kanal.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(3))

                            Case UCase(conDatatypeRemoteStatus)  'conIndlæsRemoteStatus
                                FunkIndex = FindRemote(CurrentField(1), .Remote)
                                ' Status entries accumulate per remote in the same way as
                                ' channels, with the same placeholder name when none was set.
                                If .Remote(FunkIndex).Status Is Nothing Then
                                    ReDim .Remote(FunkIndex).Status(0)
                                Else
                                    ReDim Preserve .Remote(FunkIndex).Status(.Remote(FunkIndex).Status.GetUpperBound(0) + 1)
                                End If
                                .Remote(FunkIndex).Remotetype = CurrentField(1)
                                If .Remote(FunkIndex).Navn = "" Then .Remote(FunkIndex).Navn = "Ukendt navn"
                                .Remote(FunkIndex).Status(.Remote(FunkIndex).Status.GetUpperBound(0)).Nr=Str2Tal(CurrentField(2))
                                .Remote(FunkIndex).Status(.Remote(FunkIndex).Status.GetUpperBound(0)).Status=Str2Tal(CurrentField(3))

                            Case UCase(conDatatypeClock)  'conIndlæsTaarnur
                                ' The tower-clock record needs eight fields: one flag, four
                                ' numbers and three display flags.
                                .Taarnur.TaarnurFindes=Str2Boolean(CurrentField(1))
                                .Taarnur.StepPulslaengde=Str2Tal(CurrentField(2))
                                .Taarnur.MinPauseMellemStep=Str2Tal(CurrentField(3))
                                .Taarnur.Frekvens=Str2Tal(CurrentField(4))
                                .Taarnur.MaxVentHvisUrForanRTC=Str2Tal(CurrentField(5))
                                .Taarnur.UrHarDatoVisning=Str2Boolean(CurrentField(6))
                                .Taarnur.UrHarSekundVisning=Str2Boolean(CurrentField(7))
                                .Taarnur.UrHarUgedagVisning=Str2Boolean(CurrentField(8))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeHourStroke)  'conIndlæsTimeslag
                                ' In this record format, entries 1 and 3 of KvarterSlag share
                                ' fields 4 and 7, entry 2 takes fields 3 and 6, and only entry 0
                                ' receives the hour pulse, hour pause and hour type.
                                .Slag.KvarterSlag(0).TimeType = 1   'Valgt altid 1-30-45-88
                                .Slag.TimeslagFindes=Str2Boolean(CurrentField(1))
                                .Slag.KvarterSlag(0).TimePuls=Str2Tal(CurrentField(2))
                                .Slag.KvarterSlag(2).KvarterPuls=Str2Tal(CurrentField(3))
                                .Slag.KvarterSlag(1).KvarterPuls=Str2Tal(CurrentField(4))
                                .Slag.KvarterSlag(3).KvarterPuls=Str2Tal(CurrentField(4))
                                .Slag.KvarterSlag(0).TimePause=Str2Tal(CurrentField(5))
                                .Slag.KvarterSlag(2).KvarterPause=Str2Tal(CurrentField(6))
                                .Slag.KvarterSlag(1).KvarterPause=Str2Tal(CurrentField(7))
                                .Slag.KvarterSlag(3).KvarterPause=Str2Tal(CurrentField(7))
                                ' Field 8 chooses the strike counts for the quarters. With 0,
                                ' entries 1, 2 and 3 each strike once. Any other value gives 1, 2
                                ' and 3 strikes.
                                If Str2Tal(CurrentField(8)) = 0 Then
                                    .Slag.KvarterSlag(1).KvarterAntal = 1
                                    .Slag.KvarterSlag(2).KvarterAntal = 1
                                    .Slag.KvarterSlag(3).KvarterAntal = 1
                                Else 'Så kvarterslagstype = 1
                                    .Slag.KvarterSlag(1).KvarterAntal = 1
                                    .Slag.KvarterSlag(2).KvarterAntal = 2
                                    .Slag.KvarterSlag(3).KvarterAntal = 3
                                End If
                                ' Fields 9 to 13 set the hatch timing and the pauses between
                                ' strikes and tunes, so this record needs fourteen fields.
                                .Slag.LugerAabneUnderTimeslag = Str2Boolean(CurrentField(9))
                                .Slag.LugerAabenFoerSlag = Str2Tal(CurrentField(10))
                                .Slag.LugerLukEfterSlag = Str2Tal(CurrentField(11))
                                .Slag.PauseMlSlagSpil=Str2Tal(CurrentField(12))
                                .Slag.PauseMlSpilSlag=Str2Tal(CurrentField(13))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeHourStrokeDef)  'conIndlæsTimeslagDef
                                ' Each HourStrokeDef record fills the next row of Slagene with
                                ' four columns of a type and a code. For type 3 the code goes to
                                ' ProgramkodeEfter and ProgramkodeFoer is cleared. For any other
                                ' type it goes to ProgramkodeFoer. For example, fields "3,P1" give
                                ' an empty before-code and "P1" as the after-code.
                                Programindex += 1
                                .Slag.Slagene(Programindex, 0).Slagtype = Str2Tal(CurrentField(1))
                                If .Slag.Slagene(Programindex, 0).Slagtype = 3 Then
                                    .Slag.Slagene(Programindex, 0).ProgramkodeFoer = ""
                                    .Slag.Slagene(Programindex, 0).ProgramkodeEfter = Str2ValidStr(CurrentField(2))
                                Else
                                    .Slag.Slagene(Programindex, 0).ProgramkodeFoer = Str2ValidStr(CurrentField(2))
                                    .Slag.Slagene(Programindex, 0).ProgramkodeEfter = ""
                                End If

                                .Slag.Slagene(Programindex, 1).Slagtype = Str2Tal(CurrentField(3))
                                If .Slag.Slagene(Programindex, 1).Slagtype = 3 Then
                                    .Slag.Slagene(Programindex, 1).ProgramkodeFoer = ""
                                    .Slag.Slagene(Programindex, 1).ProgramkodeEfter = Str2ValidStr(CurrentField(4))
                                Else
                                    .Slag.Slagene(Programindex, 1).ProgramkodeFoer = Str2ValidStr(CurrentField(4))
                                    .Slag.Slagene(Programindex, 1).ProgramkodeEfter = ""
                                End If

                                .Slag.Slagene(Programindex, 2).Slagtype = Str2Tal(CurrentField(5))
                                If .Slag.Slagene(Programindex, 2).Slagtype = 3 Then
                                    .Slag.Slagene(Programindex, 2).ProgramkodeFoer = ""
                                    .Slag.Slagene(Programindex, 2).ProgramkodeEfter = Str2ValidStr(CurrentField(6))
                                Else
                                    .Slag.Slagene(Programindex, 2).ProgramkodeFoer = Str2ValidStr(CurrentField(6))
                                    .Slag.Slagene(Programindex, 2).ProgramkodeEfter = ""
                                End If

                                .Slag.Slagene(Programindex, 3).Slagtype = Str2Tal(CurrentField(7))
                                If .Slag.Slagene(Programindex, 3).Slagtype = 3 Then
                                    .Slag.Slagene(Programindex, 3).ProgramkodeFoer = ""
                                    .Slag.Slagene(Programindex, 3).ProgramkodeEfter = Str2ValidStr(CurrentField(8))
                                Else
                                    .Slag.Slagene(Programindex, 3).ProgramkodeFoer = Str2ValidStr(CurrentField(8))
                                    .Slag.Slagene(Programindex, 3).ProgramkodeEfter = ""
                                End If
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeHourStroke1)  'conIndlæsTimeslag
                                ' This newer strike record stores KvarterSlagType directly. Its
                                ' quarter entries come from separate QuarterStrokeDef1 records
                                ' instead of being derived from the strike fields.
                                .Slag.TimeslagFindes=Str2Boolean(CurrentField(1))
                                .Slag.KvarterSlagType=Str2Tal(CurrentField(2))
                                .Slag.LugerAabneUnderTimeslag = Str2Boolean(CurrentField(3))
                                .Slag.LugerAabenFoerSlag = Str2Tal(CurrentField(4))
                                .Slag.LugerLukEfterSlag = Str2Tal(CurrentField(5))
                                .Slag.PauseMlSlagSpil=Str2Tal(CurrentField(6))
                                .Slag.PauseMlSpilSlag=Str2Tal(CurrentField(7))

                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeHourStrokeDef1)  'conIndlæsTimeslagDef
                                ' The newer definition record gives type, before-code and
                                ' after-code for each of the four columns, thirteen fields in all.
                                ' It shares Programindex with the older form, so mixed records
                                ' continue the same row numbering.
                                Programindex += 1
                                .Slag.Slagene(Programindex, 0).Slagtype=Str2Tal(CurrentField(1))
                                .Slag.Slagene(Programindex, 0).ProgramkodeFoer=Str2ValidStr(CurrentField(2))
                                .Slag.Slagene(Programindex, 0).ProgramkodeEfter=Str2ValidStr(CurrentField(3))

                                .Slag.Slagene(Programindex, 1).Slagtype=Str2Tal(CurrentField(4))
                                .Slag.Slagene(Programindex, 1).ProgramkodeFoer=Str2ValidStr(CurrentField(5))
                                .Slag.Slagene(Programindex, 1).ProgramkodeEfter=Str2ValidStr(CurrentField(6))

                                .Slag.Slagene(Programindex, 2).Slagtype=Str2Tal(CurrentField(7))
                                .Slag.Slagene(Programindex, 2).ProgramkodeFoer=Str2ValidStr(CurrentField(8))
                                .Slag.Slagene(Programindex, 2).ProgramkodeEfter=Str2ValidStr(CurrentField(9))

                                .Slag.Slagene(Programindex, 3).Slagtype=Str2Tal(CurrentField(10))
                                .Slag.Slagene(Programindex, 3).ProgramkodeFoer=Str2ValidStr(CurrentField(11))
                                .Slag.Slagene(Programindex, 3).ProgramkodeEfter=Str2ValidStr(CurrentField(12))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeQuarterStrokeDef1)  'conIndlæsKvarterslagDef
                                ' Each QuarterStrokeDef1 record fills the next KvarterSlag entry
                                ' from 0 upward, with seven values per record.
                                KvarterSlagIndex += 1
                                .Slag.KvarterSlag(KvarterSlagIndex).KvarterAntal=Str2Tal(CurrentField(1))
                                .Slag.KvarterSlag(KvarterSlagIndex).KvarterPuls=Str2Tal(CurrentField(2))
                                .Slag.KvarterSlag(KvarterSlagIndex).KvarterPause=Str2Tal(CurrentField(3))
                                .Slag.KvarterSlag(KvarterSlagIndex).PauseMlKvarterTime=Str2Tal(CurrentField(4))
                                .Slag.KvarterSlag(KvarterSlagIndex).TimeType=Str2Tal(CurrentField(5))
                                .Slag.KvarterSlag(KvarterSlagIndex).TimePuls=Str2Tal(CurrentField(6))
                                .Slag.KvarterSlag(KvarterSlagIndex).TimePause=Str2Tal(CurrentField(7))
                                '----- Lades ind i PubData til brug ved konfiguration, men heller ikke skrevet ud

                            Case UCase(conDatatypeProgram)  'conIndlæsPgmnavn fra DPgm-record.
                                ' A program record first looks for an existing entry with the same
                                ' code and overwrites it, so a placeholder created earlier by a
                                ' program-function record gets its real name. A new code is
                                ' appended. If the same code appears twice, the last record's
                                ' name, sort number and duration win.
                                FunktionsNavnOK = False
                                If .Ringeprogram Is Nothing Then
                                    ReDim .Ringeprogram(0)
                                    FunkIndex = .Ringeprogram.GetUpperBound(0)
                                Else
                                    For FunkIndex = .Ringeprogram.GetLowerBound(0) To .Ringeprogram.GetUpperBound(0)
                                        If .Ringeprogram(FunkIndex).Programkode=Str2ValidStr(CurrentField(1)) Then
                                            FunktionsNavnOK = True
                                            Exit For
                                        End If
                                    Next FunkIndex
                                    If Not FunktionsNavnOK Then
                                        ReDim Preserve .Ringeprogram(.Ringeprogram.GetUpperBound(0) + 1)
                                        FunkIndex = .Ringeprogram.GetUpperBound(0)
                                    End If
                                End If
                                .Ringeprogram(FunkIndex).Programkode=Str2ValidStr(CurrentField(1))
                                .Ringeprogram(FunkIndex).Programnavn=Str2ValidStr(CurrentField(2))
                                .Ringeprogram(FunkIndex).Sortnr=Str2Tal(CurrentField(3))
                                .Ringeprogram(FunkIndex).Varighed=Str2Tal(CurrentField(4))

                            ' A program-function record may come before its program record. If the
                            ' code is unknown, a placeholder entry named with genPgmnavnUkendt is
                            ' appended, and the function is then added to that program's list in
                            ' file order.
                            Case UCase(conDatatypeProgramFunction)  'conIndlæsPrgFunk
                                'I dette corecord-definition indgår også Prg-feltet
                                FunktionsNavnOK = False
                                If .Ringeprogram Is Nothing Then
                                    ReDim .Ringeprogram(0)
                                    FunkIndex = .Ringeprogram.GetUpperBound(0)
                                Else
                                    For FunkIndex = .Ringeprogram.GetLowerBound(0) To .Ringeprogram.GetUpperBound(0)
                                        If .Ringeprogram(FunkIndex).Programkode=Str2ValidStr(CurrentField(1)) Then
                                            FunktionsNavnOK = True
                                            Exit For
                                        End If
                                    Next FunkIndex
                                    If Not FunktionsNavnOK Then
                                        ReDim Preserve .Ringeprogram(.Ringeprogram.GetUpperBound(0) + 1)
                                        FunkIndex = .Ringeprogram.GetUpperBound(0)
                                    End If
                                End If
                                If Not FunktionsNavnOK Then
                                    .Ringeprogram(FunkIndex).Programkode=Str2ValidStr(CurrentField(1))
                                    .Ringeprogram(FunkIndex).Programnavn=My.Resources.genPgmnavnUkendt
                                End If
                                If .Ringeprogram(FunkIndex).ProgramFunktion Is Nothing Then
                                    ReDim .Ringeprogram(FunkIndex).ProgramFunktion(0)
                                Else
                                    ReDim Preserve .Ringeprogram(FunkIndex).ProgramFunktion(.Ringeprogram(FunkIndex).ProgramFunktion.GetUpperBound(0) + 1)
                                End If
                                .Ringeprogram(FunkIndex).ProgramFunktion(.Ringeprogram(FunkIndex).ProgramFunktion.GetUpperBound(0)).Funktion=Str2ValidStr(CurrentField(2))
                                .Ringeprogram(FunkIndex).ProgramFunktion(.Ringeprogram(FunkIndex).ProgramFunktion.GetUpperBound(0)).RelativStarttid=Str2Tal(CurrentField(3))
                                .Ringeprogram(FunkIndex).ProgramFunktion(.Ringeprogram(FunkIndex).ProgramFunktion.GetUpperBound(0)).Varighed=Str2Tal(CurrentField(4))
                                .Ringeprogram(FunkIndex).ProgramFunktion(.Ringeprogram(FunkIndex).ProgramFunktion.GetUpperBound(0)).VarighedBeregnet=Str2Tal(CurrentField(5))


                            ' A carillon record uses the same find-or-append on its code as the
                            ' program records and fills ten header fields.
                            Case UCase(conDatatypeCarillon)  'conIndlæsCarill


                                'Brug NAVN istdf CarillNavn
                                FunktionsNavnOK = False
                                If .Klokkespil Is Nothing Then
                                    ReDim .Klokkespil(0)
                                    FunkIndex = .Klokkespil.GetUpperBound(0)
                                Else
                                    For FunkIndex = .Klokkespil.GetLowerBound(0) To .Klokkespil.GetUpperBound(0)
                                        If .Klokkespil(FunkIndex).Programkode=Str2ValidStr(CurrentField(1)) Then
                                            FunktionsNavnOK = True
                                            Exit For
                                        End If
                                    Next FunkIndex
                                    If Not FunktionsNavnOK Then
                                        ReDim Preserve .Klokkespil(.Klokkespil.GetUpperBound(0) + 1)
                                        FunkIndex = .Klokkespil.GetUpperBound(0)
                                    End If
                                End If
                                .Klokkespil(FunkIndex).Programkode=Str2ValidStr(CurrentField(1))
                                .Klokkespil(FunkIndex).Programnavn=Str2ValidStr(CurrentField(2))
                                .Klokkespil(FunkIndex).Sortnr=Str2Tal(CurrentField(3))
                                .Klokkespil(FunkIndex).VarighedExclLuger=Str2Tal(CurrentField(4))
                                .Klokkespil(FunkIndex).LugeAabning=Str2Boolean(CurrentField(5))
                                .Klokkespil(FunkIndex).Funktionstype=Str2Tal(CurrentField(6))
                                .Klokkespil(FunkIndex).ImportKode=Str2Tal(CurrentField(7))
                                .Klokkespil(FunkIndex).ImportFra=Str2ValidStr(CurrentField(8))
                                .Klokkespil(FunkIndex).MidiTekst=Str2ValidStr(CurrentField(9))
                                .Klokkespil(FunkIndex).MidiCopyright=Str2ValidStr(CurrentField(10))
                                ' KlokkespilFunktion becomes an empty array only if no notes were
                                ' loaded yet. Notes from earlier tune records for the same code
                                ' are kept.
                                If .Klokkespil(FunkIndex).KlokkespilFunktion Is Nothing Then ReDim .Klokkespil(FunkIndex).KlokkespilFunktion(-1)

                            ' Tune records find or append the carillon by code, with a placeholder
                            ' name when the carillon record has not been read yet. Several tune
                            ' records for one code append their notes in file order.
                            Case UCase("N")  'conDatatypeTune  'conIndlæsMelodi
                                FunktionsNavnOK = False
                                If .Klokkespil Is Nothing Then
                                    ReDim .Klokkespil(0)
                                    FunkIndex = .Klokkespil.GetUpperBound(0)
                                Else
                                    For FunkIndex = .Klokkespil.GetLowerBound(0) To .Klokkespil.GetUpperBound(0)
                                        If .Klokkespil(FunkIndex).Programkode=Str2ValidStr(CurrentField(1)) Then
                                            FunktionsNavnOK = True
                                            Exit For
                                        End If
                                    Next FunkIndex
                                    If Not FunktionsNavnOK Then
                                        ReDim Preserve .Klokkespil(.Klokkespil.GetUpperBound(0) + 1)
                                        FunkIndex = .Klokkespil.GetUpperBound(0)
                                    End If
                                End If
                                If Not FunktionsNavnOK Then
                                    .Klokkespil(FunkIndex).Programkode=Str2ValidStr(CurrentField(1))
                                    .Klokkespil(FunkIndex).Programnavn=My.Resources.genPgmnavnUkendt
                                End If
                                FunkMaske=Str2Tal(CurrentField(2))
                                ' From field 3 onward every field is one note. An empty array left
                                ' by a carillon record has upper bound -1, so the first note lands
                                ' at index 0, the same as when the array is Nothing.
                                For IntIndex = 3 To CurrentField.GetUpperBound(0)
                                    If .Klokkespil(FunkIndex).KlokkespilFunktion Is Nothing Then
                                        J = 0
                                        ReDim .Klokkespil(FunkIndex).KlokkespilFunktion(0)
                                    Else
                                        J = .Klokkespil(FunkIndex).KlokkespilFunktion.GetUpperBound(0) + 1
                                        ReDim Preserve .Klokkespil(FunkIndex).KlokkespilFunktion(J)
                                    End If
                                    ' With mask 0 a field is start time followed by a
                                    ' two-character note: "12005" gives Funktion "AN05", start
                                    ' time from "120" and velocity 127.
                                    If FunkMaske = 0 Then
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).Funktion = "AN" & Mid(Str2ValidStr(CurrentField(IntIndex)),
                                                                Len(CurrentField(IntIndex)) - 1, 2)
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).RelativStarttid =
                                        Str2Tal(Mid(CurrentField(IntIndex), 1, Len(CurrentField(IntIndex)) - 2))
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).Velocity = 127
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).VarighedBeregnet = .GetFunktionsVarighed(.Klokkespil(FunkIndex).KlokkespilFunktion(J).Funktion)
                                    Else
                                        ' With any other mask, two hexadecimal velocity characters
                                        ' follow the note: "1200540" gives Funktion "AN05", start
                                        ' time from "120" and velocity &H40, which is 64.
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).Funktion = "AN" & Mid(Str2ValidStr(CurrentField(IntIndex)),
                                                                Len(CurrentField(IntIndex)) - 3, 2)
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).RelativStarttid =
                                        Str2Tal(Mid(CurrentField(IntIndex), 1, Len(CurrentField(IntIndex)) - 4))
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).Velocity = CInt(Val("&H" & Mid(CurrentField(IntIndex), Len(CurrentField(IntIndex)) - 1, 2)))
                                        .Klokkespil(FunkIndex).KlokkespilFunktion(J).VarighedBeregnet = .GetFunktionsVarighed(.Klokkespil(FunkIndex).KlokkespilFunktion(J).Funktion)
                                    End If
                                Next IntIndex

                            Case UCase(conDatatypeFunction)  'conindlæsFunktion
                                ' Fields from 6 onward are output numbers. A record with eight
                                ' fields gives FunkUdgange(0) and FunkUdgange(1), and one with
                                ' exactly six fields gives an empty array.
                                ReDim FunkUdgange(CurrentField.GetLength(0) - 7)
                                For IntIndex = 6 To CurrentField.GetLength(0) - 1
                                    FunkUdgange(IntIndex - 6) = Str2Tal(CurrentField(IntIndex))
                                Next IntIndex
                                Funkprogramkode = Str2ValidStr(CurrentField(1))
                                ' Codes H1, H2 and H4 are stored under H00, H30 and H15. Their
                                ' output list is cut or padded to two entries, both equal to the
                                ' first output read.
                                Select Case Funkprogramkode
                                    Case "H1"
                                        ReDim Preserve FunkUdgange(1)
                                        FunkUdgange(1) = FunkUdgange(0)
                                        Funkprogramkode = "H00"
                                    Case "H2"
                                        ReDim Preserve FunkUdgange(1)
                                        FunkUdgange(1) = FunkUdgange(0)
                                        Funkprogramkode = "H30"
                                    Case "H4"
                                        ReDim Preserve FunkUdgange(1)
                                        FunkUdgange(1) = FunkUdgange(0)
                                        Funkprogramkode = "H15"
                                End Select
                                ' The function is registered through the ClockNew method with the
                                ' name from field 2, the number from field 3 and the two flags
                                ' from fields 4 and 5.
                                ClockNew.OpdaterFunktion(Funkprogramkode, Str2ValidStr(CurrentField(2)), CInt(Str2Tal(CurrentField(3))),
                                                      Str2Boolean(CurrentField(4)), Str2Boolean(CurrentField(5)), FunkUdgange)
                                ' The test uses field 1 again because Funkprogramkode now holds
                                ' H15. An H4 record therefore registers both H15 and H45 with the
                                ' same outputs.
                                If Str2ValidStr(CurrentField(1)) = "H4" Then
                                    ClockNew.OpdaterFunktion("H45", Str2ValidStr(CurrentField(2)), CInt(Str2Tal(CurrentField(3))),
                                                          Str2Boolean(CurrentField(4)), Str2Boolean(CurrentField(5)), FunkUdgange)
                                End If

                            ' Each A-function record is appended. Fields 3 onward are triples of
                            ' delay, pulse and pause, one triple per strike.
                            Case UCase(conDatatypeAFunktion)  'conIndlæsAfunk
                                If .AFunktion Is Nothing Then
                                    ReDim .AFunktion(0)
                                Else
                                    ReDim Preserve .AFunktion(.AFunktion.GetUpperBound(0) + 1)
                                End If
                                .AFunktion(.AFunktion.GetUpperBound(0)).Funktion=Str2ValidStr(CurrentField(1))
                                .AFunktion(.AFunktion.GetUpperBound(0)).Gentagelsesantal=Str2Tal(CurrentField(2))
                                ' The strike array is sized from the field count, so the record
                                ' must have three plus a multiple of three fields. For example,
                                ' nine fields give (9 - 3) / 3 - 1 = 1, which is Slag(0) and
                                ' Slag(1), and the loop below reads fields 3 to 8.
                                ReDim .AFunktion(.AFunktion.GetUpperBound(0)).Slag((CurrentField.GetLength(0) - 3) / 3 - 1)
                                IntIndex = -1
                                For I = 3 To CurrentField.GetLength(0) - 1 Step 3
                                    IntIndex += 1
                                    .AFunktion(.AFunktion.GetUpperBound(0)).Slag(IntIndex).Forsinkelse=Str2Tal(CurrentField(I))
                                    .AFunktion(.AFunktion.GetUpperBound(0)).Slag(IntIndex).Puls=Str2Tal(CurrentField(I + 1))
                                    .AFunktion(.AFunktion.GetUpperBound(0)).Slag(IntIndex).Pause=Str2Tal(CurrentField(I + 2))
                                Next I

                            Case UCase(conDatatypeEaster)  'conIndlæsEaster
                                If .Paaskedag Is Nothing Then
                                    ReDim .Paaskedag(0)
                                Else
                                    ReDim Preserve .Paaskedag(.Paaskedag.GetUpperBound(0) + 1)
                                End If
                                ' Each Easter record appends one date, in file order.
                                .Paaskedag(.Paaskedag.GetUpperBound(0))=Str2Date(CurrentField(1))

                            Case UCase(conDatatypeDisplacedDate)  'conIndlæsForskydeligeDage
                                If .ForskydeligDag Is Nothing Then
                                    ReDim .ForskydeligDag(0)
                                Else
                                    ReDim Preserve .ForskydeligDag(.ForskydeligDag.GetUpperBound(0) + 1)
                                End If
                                ' A displaced-day record appends a day count and a name.
                                .ForskydeligDag(.ForskydeligDag.GetUpperBound(0)).AntalDage=Str2Tal(CurrentField(1))
                                .ForskydeligDag(.ForskydeligDag.GetUpperBound(0)).Navn=Str2ValidStr(CurrentField(2))

                            Case UCase(conDatatypeCalEternalWeekDays)  'conIndlæsFasteUgeProgrammer
                                ' Eternal weekday programs append one entry per record: weekday,
                                ' time, reference and program code.
                                If .FasteUgeProgrammer Is Nothing Then
                                    ReDim .FasteUgeProgrammer(0)
                                Else
                                    ReDim Preserve .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0) + 1)
                                End If
                                .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).Ugedag=Str2Tal(CurrentField(1))
                                .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).Tid=Str2Date(CurrentField(2))
                                .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).RelativTil=Str2Tal(CurrentField(3))
                                .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(4))
                                ' The month-day range is read only as a pair. A record that
                                ' reaches field 5 but not field 6 fails with error 1021.
                                If CurrentField.GetUpperBound(0) >= 5 Then
                                    .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).MaanedDagFra = Str2Tal(CurrentField(5))
                                    .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).MaanedDagTil = Str2Tal(CurrentField(6))
                                Else
                                    ' Without a range the entry covers the whole year in the
                                    ' month*100+day form used for fixed dates below: 101 is the
                                    ' first of the first month and 1231 the thirty-first of the
                                    ' twelfth.
                                    .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).MaanedDagFra = 101
                                    .FasteUgeProgrammer(.FasteUgeProgrammer.GetUpperBound(0)).MaanedDagTil = 1231
                                End If

                            Case UCase(conDatatypeCalFixedWeekDays)  'conIndlæsFaste_ugeprg
                                If .UgeProgrammer Is Nothing Then
                                    ReDim .UgeProgrammer(0)
                                Else
                                    ReDim Preserve .UgeProgrammer(.UgeProgrammer.GetUpperBound(0) + 1)
                                End If
                                ' Fixed weekday programs carry their own date range, so their
                                ' field layout differs from the eternal weekday records.
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).DatoFra=Str2Date(CurrentField(1))
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).DatoTil=Str2Date(CurrentField(2))
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).Ugedag=Str2Tal(CurrentField(3))
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).Tid=Str2Date(CurrentField(4))
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).RelativTil=Str2Tal(CurrentField(5))
                                .UgeProgrammer(.UgeProgrammer.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(6))

                            Case UCase(conDatatypeCalFixedDays)  'conIndlæsFaste_dage
                                If .FasteDatoProgrammer Is Nothing Then
                                    ReDim .FasteDatoProgrammer(0)
                                Else
                                    ReDim Preserve .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0) + 1)
                                End If
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).DatoFra=Str2Date(CurrentField(1))
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).DatoTil=Str2Date(CurrentField(2))
                                ' Field 3 is the day and field 4 the month. Day 24 of month 12
                                ' gives 100 * 12 + 24 = 1224.
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).MaanedDag=100 * Str2Tal(CurrentField(4)) + Str2Tal(CurrentField(3))
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).Tid=Str2Date(CurrentField(5))
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).RelativTil=Str2Tal(CurrentField(6))
                                .FasteDatoProgrammer(.FasteDatoProgrammer.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(7))

                            Case UCase(conDatatypeCalDisplacedDays)  'conIndlæsFaste_Forskyd_uge
                                If .FasteForskydeligeProgrammer Is Nothing Then
                                    ReDim .FasteForskydeligeProgrammer(0)
                                Else
                                    ReDim Preserve .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0) + 1)
                                End If
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).DatoFra=Str2Date(CurrentField(1))
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).DatoTil=Str2Date(CurrentField(2))
                                ' Displaced-day programs store a day count in place of a weekday
                                ' or a month-day.
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).AntalDage=Str2Tal(CurrentField(3))
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).Tid=Str2Date(CurrentField(4))
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).RelativTil=Str2Tal(CurrentField(5))
                                .FasteForskydeligeProgrammer(.FasteForskydeligeProgrammer.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(6))

                            Case UCase(conDatatypeCalRealDates)  'conIndlæsKonkret_Dato
                                If .KonkretDatoprogram Is Nothing Then
                                    ReDim .KonkretDatoprogram(0)
                                Else
                                    ReDim Preserve .KonkretDatoprogram(.KonkretDatoprogram.GetUpperBound(0) + 1)
                                End If
                                ' A concrete-date record appends one dated program run with its
                                ' time, reference and program code.
                                .KonkretDatoprogram(.KonkretDatoprogram.GetUpperBound(0)).Dato=Str2Date(CurrentField(1))
                                .KonkretDatoprogram(.KonkretDatoprogram.GetUpperBound(0)).Tid=Str2Date(CurrentField(2))
                                .KonkretDatoprogram(.KonkretDatoprogram.GetUpperBound(0)).RelativTil=Str2Tal(CurrentField(3))
                                .KonkretDatoprogram(.KonkretDatoprogram.GetUpperBound(0)).Programkode=Str2ValidStr(CurrentField(4))

                            Case UCase(conDatatypeCalNumberMonth)  'conIndlæsAntalMdr
                                .AntalMdr.TilDP2000=Str2Tal(CurrentField(1))
                                .AntalMdr.Advarsel=Str2Tal(CurrentField(2))
                                ' The overlap warning defaults to True when the record has only
                                ' the two month counts.
                                If CurrentField.GetUpperBound(0) >= 3 Then
                                    .AntalMdr.AdvarselHvisOverlapTimeslagProgram = Str2Boolean(CurrentField(3))
                                Else
                                    .AntalMdr.AdvarselHvisOverlapTimeslagProgram = True
                                End If

                            Case UCase(conDatatypeDates)  'conIndlæsDatoer
                                ' Fields 1, 2, 4 and 6 are used and fields 3 and 5 are skipped.
                                ' SpecifyKind only marks each parsed value as UTC without shifting
                                ' the clock time.
                                .Datoer.SidsteUpload = System.DateTime.SpecifyKind(Str2Date(CurrentField(1)), DateTimeKind.Utc)
                                .Datoer.SidsteRettelseForhandlerDp2000 = System.DateTime.SpecifyKind(Str2Date(CurrentField(2)), DateTimeKind.Utc)
                                .Datoer.SidsteRettelseBrugerDp2000 = System.DateTime.SpecifyKind(Str2Date(CurrentField(4)), DateTimeKind.Utc)
                                .Datoer.SidsteKalDatoUpload = System.DateTime.SpecifyKind(Str2Date(CurrentField(6)), DateTimeKind.Utc)


                            Case UCase(conDatatypePW)  'conIndlæsPW
                                ' The PW record keeps a dealer value and a user value, both as
                                ' text.
                                .PW.Forhandler=Str2ValidStr(CurrentField(1))
                                .PW.Bruger=Str2ValidStr(CurrentField(2))

                            Case UCase(conDatatypeChanges)  'conIndlæsBemærkninger
                                .Rettelser = Str2ValidStr(CurrentField(1))

                            Case UCase(conDatatypeDateTimeFormat)
                                ' The format read here is applied through SetPubDatoTidFormater
                                ' after the pass. Without this record the new object's initial
                                ' value is used.
                                .DatoTidFormat = CInt(Str2Tal(CurrentField(1)))

                            Case UCase(conDatatypeShow)
                                .Visning.StartStatus = Str2Boolean(CurrentField(1))

                            Case UCase(conDatatypeDataContent)  'conIndlæsDataIndhold
                                ' An address and port are filled in only when no earlier BellIP
                                ' record set an address. A BellIP record later in the file
                                ' overwrites these values.
                                If .BellIP.BellIPaddress = "" Then
                                    '----- Styres af MelnovikDA og er derfor ikke nødvendigvis udlæst
                                    .BellIP.BellIPaddress = "192.168.0.223"
                                    .BellIP.BellIPport = TCP6870IpPort
                                End If
                                ' FastUgeMedPeriode, TimeslagType and ResetSendFirmware read here
                                ' are replaced by fixed values after the pass, so of these four
                                ' fields only FlereUdgangeAfunktioner survives from the file.
                                .DataIndhold.FastUgeMedPeriode = Str2Boolean(CurrentField(1))
                                If CurrentField.GetUpperBound(0) >= 2 Then .DataIndhold.TimeslagType = Str2Boolean(CurrentField(2))
                                If CurrentField.GetUpperBound(0) >= 3 Then .DataIndhold.FlereUdgangeAfunktioner = Str2Boolean(CurrentField(3))
                                If CurrentField.GetUpperBound(0) >= 4 Then .DataIndhold.ResetSendFirmware= Str2Boolean(CurrentField(4))

                        End Select
                    End With

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A malformed line ends the load with error 1020. PubSystemfejlMedd is used as
                    ' a format string for the error number and text, and the outer format receives
                    ' the record count and file name.
                    SkrivFejl(1020, "E",
                                      String.Format(
                                          My.Resources.medd1020a & vbNewLine & My.Resources.medd1020b & vbNewLine & vbNewLine &
                                          String.Format(PubSystemfejlMedd, Tal2Str(Err.Number), Err.Description), LineNumber,
                                          FilNavn), "", "", "")
                    Exit Function
                Catch ex As Exception
                    SkrivFejl(1021, "E",
                              String.Format(
                                  My.Resources.medd1021a & vbNewLine & My.Resources.medd1021b & vbNewLine & vbNewLine &
                                  String.Format(PubSystemfejlMedd, Tal2Str(Err.Number), Err.Description), LineNumber,
                                  FilNavn), "", "", "")
                    Exit Function
                End Try
            End While
        End Using

        '-------- Dataindholdet sættes altid til standardværdierne ------
        ClockNew.DataIndhold.FastUgeMedPeriode = True
        ' These values are set after the pass whatever the file contained, and the steps below
        ' read TimeslagType from the result.
        ClockNew.DataIndhold.TimeslagType = True
        ClockNew.DataIndhold.ResetSendFirmware = True

        ' The date and time format is set before publishing, using the value from the file or the
        ' new object's initial value.
        SetPubDatoTidFormater(ClockNew.DatoTidFormat)

        Dim Funktionsnavn() As Integer = {}
        ' NUL is registered with no outputs after all function records, so it is present whatever
        ' the file lists.
        ClockNew.OpdaterFunktion("NUL", My.Resources.genFunkNavnNUL, 0, False, True, Funktionsnavn)

        ' For each A-function, GetFunktionsmap gives a comma list. When its element count differs
        ' from the strike count, the function's Udgang array is resized to the strike count and
        ' each slot past the list's count is copied from Udgang(0). For example, a one-element
        ' list with three strikes grows Udgang to three entries and copies Udgang(0) into entries
        ' 1 and 2.
        If Not ClockNew.AFunktion Is Nothing Then
            For FunkIndex = 0 To ClockNew.AFunktion.GetUpperBound(0)
                FunkNavne = Split(ClockNew.GetFunktionsmap(ClockNew.AFunktion(FunkIndex).Funktion), ",")
                IntIndex = FunkNavne.GetUpperBound(0)
                If IntIndex <> ClockNew.AFunktion(FunkIndex).Slag.GetUpperBound(0) Then
                    J = ClockNew.GetFunktionIndex(ClockNew.AFunktion(FunkIndex).Funktion)
                    ReDim Preserve ClockNew.Funktionsnavn(J).Udgang(ClockNew.AFunktion(FunkIndex).Slag.GetUpperBound(0))
                    ' When the list has more elements than there are strikes, the array shrinks
                    ' and this loop does not run.
                    For IntIndex = IntIndex + 1 To ClockNew.Funktionsnavn(J).Udgang.GetUpperBound(0)
                        ClockNew.Funktionsnavn(J).Udgang(IntIndex) = ClockNew.Funktionsnavn(J).Udgang(0)
                    Next IntIndex
                End If
            Next FunkIndex
        End If

        ' When TimeslagType is False, a quarter count of 0 is raised to 1, so each of quarters 1
        ' to 3 strikes at least once.
        If Not ClockNew.DataIndhold.TimeslagType Then
            If ClockNew.Slag.KvarterSlag(1).KvarterAntal = 0 Then ClockNew.Slag.KvarterSlag(1).KvarterAntal = 1
            If ClockNew.Slag.KvarterSlag(2).KvarterAntal = 0 Then ClockNew.Slag.KvarterSlag(2).KvarterAntal = 1
            If ClockNew.Slag.KvarterSlag(3).KvarterAntal = 0 Then ClockNew.Slag.KvarterSlag(3).KvarterAntal = 1

        End If

        ' PubData is assigned before SorterProgrammer, which takes no arguments.
        ClockNew.BeregnKlokkespilVarigheder()
        PubData = ClockNew
        SorterProgrammer()

        '----- Eksister der en SidsteUploadDato i fremtiden, bliver den fjernet.
        nowTime = HentNu()
        nowTime = DateAdd(DateInterval.Second, -1, nowTime)
        ' A future upload time becomes 11:59:59 in that example. Each correction time is then set
        ' one second after it, 12:00:00, when it was later than the upload, and otherwise one
        ' second before it, 11:59:58.
        If ClockNew.Datoer.SidsteUpload > nowTime Then
            PubData.Datoer.SidsteUpload = nowTime
            If ClockNew.Datoer.SidsteRettelseBrugerDp2000 > ClockNew.Datoer.SidsteUpload Then
                PubData.Datoer.SidsteRettelseBrugerDp2000=DateAdd(DateInterval.Second, 1, PubData.Datoer.SidsteUpload)
            Else
                PubData.Datoer.SidsteRettelseBrugerDp2000=DateAdd(DateInterval.Second, -1, PubData.Datoer.SidsteUpload)
            End If
            If ClockNew.Datoer.SidsteRettelseForhandlerDp2000 > ClockNew.Datoer.SidsteUpload Then
                PubData.Datoer.SidsteRettelseForhandlerDp2000=DateAdd(DateInterval.Second, 1, PubData.Datoer.SidsteUpload)
            Else
                PubData.Datoer.SidsteRettelseForhandlerDp2000=DateAdd(DateInterval.Second, -1, PubData.Datoer.SidsteUpload)
            End If
        Else
            ' If the upload time is not in the future, only future correction times are pulled
            ' back, to one second after the limit, which is the current time. Earlier ones are
            ' kept as read.
            If ClockNew.Datoer.SidsteRettelseBrugerDp2000 > nowTime Then
                PubData.Datoer.SidsteRettelseBrugerDp2000=DateAdd(DateInterval.Second, 1, nowTime)
            Else
                PubData.Datoer.SidsteRettelseBrugerDp2000=ClockNew.Datoer.SidsteRettelseBrugerDp2000
            End If
            If ClockNew.Datoer.SidsteRettelseForhandlerDp2000 > nowTime Then
                PubData.Datoer.SidsteRettelseForhandlerDp2000=DateAdd(DateInterval.Second, 1, nowTime)
            Else
                PubData.Datoer.SidsteRettelseForhandlerDp2000=ClockNew.Datoer.SidsteRettelseForhandlerDp2000
            End If
        End If
        ' PubAktuelleDatoer receives the times after the adjustment above.
        PubAktuelleDatoer=PubData.Datoer
        '------ Der ændrers ikke noget under indlæsning
        ReDim PubAktuelleRettelser(-1)

        ' Only this line makes the result True. Every earlier exit has returned False.
        FilOK = True

        If FilOK Then
            '----- Indlæsning byggedefiner er sket ok
            Return True
        Else  'Indlæsningen blev ikke ok
        End If

    End Function

End Module
