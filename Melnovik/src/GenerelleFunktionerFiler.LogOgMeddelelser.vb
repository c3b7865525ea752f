' Shared helpers for this module: date and time pattern selection, sorted lists of ringing and
' chime programs, remote lookup, program duration calculation, serial port checks, logging and
' message boxes, communication tracing, and location of the newest DP2000 hex file. SkrivFejl and
' SkrivSpg both format the text and write it through Skrivlog before showing it with JPMessagebox.
' FindSenesteDP2000Version takes its file from FindSenesteDP2000Hex, which ranks candidates using
' HexVersion and ErDP2000VersionOK. The routines share no local state: they read and write the
' module-level Pub* variables, PubData and PubIni.
Imports System.Text

Partial Module GenerelleFunktionerFiler

    ''' <summary>
    ''' DatoTidFormat indexes five parallel comma lists, so it must be 0 to 4; any other value
    ''' throws IndexOutOfRangeException. For example, 4 gives separator "." and patterns
    ''' "dd.MM.yyyy" and "MM.yyyy", and 1 gives "yyyy-MM-dd" and "yyyy-MM".
    ''' </summary>
    Friend Sub SetPubDatoTidFormater(DatoTidFormat As Integer)

        Dim astrTmp As String() = Split("-,-,.,/,.", ",")
        PubDateSeparator = astrTmp(DatoTidFormat)

        astrTmp = Split("dd-MM-yyyy,yyyy-MM-dd,dd-MM-yyyy,dd-MM-yyyy,dd-MM-yyyy", ",")
        PubShortDatePattern = astrTmp(DatoTidFormat)
        ' The "-" in each pattern is a placeholder for the separator, so PubDateSeparator must be
        ' assigned before this replacement runs.
        PubShortDatePattern = Replace(PubShortDatePattern, "-", PubDateSeparator)

        astrTmp = Split("MM-yyyy,yyyy-MM,MM-yyyy,MM-yyyy,MM-yyyy", ",")
        PubShortMonthPattern = astrTmp(DatoTidFormat)
        PubShortMonthPattern = Replace(PubShortMonthPattern, "-", PubDateSeparator)

        ' Every entry is ":", so the time patterns come out as "HH:mm" and "HH:mm:ss" whatever the
        ' index.
        astrTmp = Split(":,:,:,:,:", ",")
        PubTimeSeparator = astrTmp(DatoTidFormat)

        astrTmp = Split("HH-mm,HH-mm,HH-mm,HH-mm,HH-mm", ",")
        PubShortTimePattern = astrTmp(DatoTidFormat)
        PubShortTimePattern = Replace(PubShortTimePattern, "-", PubTimeSeparator)

        astrTmp = Split("HH-mm-ss,HH-mm-ss,HH-mm-ss,HH-mm-ss,HH-mm-ss", ",")
        PubLongTimePattern = astrTmp(DatoTidFormat)
        PubLongTimePattern = Replace(PubLongTimePattern, "-", PubTimeSeparator)

    End Sub

    ''' <summary>
    ''' Builds parallel arrays of sort numbers and code/name pairs, then sorts the pairs by Sortnr.
    ''' Array.Sort is not stable, so programs that share a Sortnr can come out in any order relative
    ''' to each other.
    ''' </summary>
    Friend Sub SorterProgrammer()

        Dim i As Integer

        If PubData.Ringeprogram IsNot Nothing Then
            ' The arrays are sized by the upper bound and filled from the lower bound, so their
            ' lengths match only while Ringeprogram is zero-based.
            ReDim PubProgramSortnr(PubData.Ringeprogram.GetUpperBound(0))
            ReDim PubProgramNavne(PubData.Ringeprogram.GetUpperBound(0))

            For i = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                PubProgramSortnr(i) = PubData.Ringeprogram(i).Sortnr
                PubProgramNavne(i).Programkode = PubData.Ringeprogram(i).Programkode
                PubProgramNavne(i).Programnavn = PubData.Ringeprogram(i).Programnavn
            Next

            ' The key array is sorted and each name entry moves with its key, so the index of a
            ' Sortnr is also the index of its code and name.
            Array.Sort(PubProgramSortnr, PubProgramNavne)

        Else
            ' ReDim to -1 leaves an empty array rather than Nothing, so code that loops over these
            ' arrays needs no null check.
            ReDim PubProgramSortnr(-1)
            ReDim PubProgramNavne(-1)

        End If

        ' Herefter programmer til klokkespil

        If PubData.Klokkespil IsNot Nothing Then
            ' Repeats the same steps for the chime programs, filling a separate pair of arrays.
            ReDim PubKlokkespilSortnr(PubData.Klokkespil.GetUpperBound(0))
            ReDim PubKlokkespilNavne(PubData.Klokkespil.GetUpperBound(0))

            For i = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                PubKlokkespilSortnr(i) = PubData.Klokkespil(i).Sortnr
                PubKlokkespilNavne(i).Programkode = PubData.Klokkespil(i).Programkode
                PubKlokkespilNavne(i).Programnavn = PubData.Klokkespil(i).Programnavn
            Next

            Array.Sort(PubKlokkespilSortnr, PubKlokkespilNavne)

        Else
            ReDim PubKlokkespilSortnr(-1)
            ReDim PubKlokkespilNavne(-1)

        End If

    End Sub

    ''' <summary>
    ''' Finder Remote i Remote collections.
    ''' Hvis ikke fundet, vil Remote blive udvidet med een
    ''' </summary>
    ''' <param name="RemoteType">Remote Typen. Case sensitive</param>
    ''' <param name="Remote">Collection af Remotes</param>
    ''' <returns>Position i collection</returns>
    Public Function FindRemote(RemoteType As String, ByRef Remote As StructRemote()) As Integer
        ' Searches for the first element whose Remotetype equals RemoteType and returns its index.
        ' If the array is Nothing, it becomes a one-element array and 0 is returned. If no element
        ' matches, the array grows by one and the new last index is returned; for example, a
        ' 3-element array with no match becomes 4 elements and 3 is returned. The new slot's
        ' Remotetype is not set here, so a later call with the same type appends yet another
        ' element unless the caller fills it in.
        Dim blnFundetRemote As Boolean = False
        Dim iPos As Integer

        If Remote Is Nothing Then
            ReDim Remote(0)
            iPos = Remote.GetUpperBound(0)

        Else
            ' Exit For leaves iPos on the matching index. When the loop finishes without a match,
            ' iPos is replaced below.
            For iPos = Remote.GetLowerBound(0) To Remote.GetUpperBound(0)
                If Remote(iPos).Remotetype = RemoteType Then
                    blnFundetRemote = True
                    Exit For
                End If
            Next

            If Not blnFundetRemote Then
                ReDim Preserve Remote(Remote.GetUpperBound(0) + 1)
                iPos = Remote.GetUpperBound(0)
            End If
        End If

        Return iPos

    End Function

    ''' <summary>
    ''' For each program, each function's VarighedBeregnet is the larger of its own Varighed and
    ''' GetFunktionsVarighed for its Funktion. The program's Varighed is the latest end time,
    ''' RelativStarttid + VarighedBeregnet. Example: functions starting at 0 with length 5 and at 3
    ''' with length 4 end at 5 and 7, so the program gets 7. A program whose ProgramFunktion is
    ''' Nothing throws on GetLowerBound.
    ''' </summary>
    Public Sub BeregnVarighederIProgram()
        Dim iPgmPos As Integer
        Dim iPos As Integer

        If PubData.Ringeprogram Is Nothing Then Exit Sub

        For iPgmPos = PubData.Ringeprogram.GetLowerBound(0) To _
                    PubData.Ringeprogram.GetUpperBound(0)
            ' Resetting to 0 stops a stale, larger value from surviving the Max below. A program
            ' with an empty function array stays at 0.
            PubData.Ringeprogram(iPgmPos).Varighed = 0

            For iPos = PubData.Ringeprogram(iPgmPos).ProgramFunktion.GetLowerBound(0) To _
                    PubData.Ringeprogram(iPgmPos).ProgramFunktion.GetUpperBound(0)

                PubData.Ringeprogram(iPgmPos).ProgramFunktion(iPos).VarighedBeregnet =
                    Max(PubData.Ringeprogram(iPgmPos).ProgramFunktion(iPos).Varighed,
                        PubData.GetFunktionsVarighed(
                            PubData.Ringeprogram(iPgmPos).ProgramFunktion(iPos).Funktion))

                PubData.Ringeprogram(iPgmPos).Varighed =
                    Max(PubData.Ringeprogram(iPgmPos).Varighed,
                        PubData.Ringeprogram(iPgmPos).ProgramFunktion(iPos).RelativStarttid +
                        PubData.Ringeprogram(iPgmPos).ProgramFunktion(iPos).VarighedBeregnet)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Søger portnavnet i de porte som er sat op
    ''' En pc Com port Com1 - Com4 
    ''' Usb port defineret i usb.Datanr, usb.Port og Usb.DatanrPort
    ''' Hvis AllePorte=True søges også alle Com til Com256
    ''' </summary>
    ''' <param name="Port"></param>
    ''' <param name="AllePorte"></param>
    ''' <returns></returns>
    Public Function FindesComport(Port As String, Optional AllePorte As Boolean = False) As Boolean

        ' When AllePorte is set or the setting is BrugAngiven, Port is matched against the serial
        ' port names the system reports. Otherwise it is matched against the list
        ' USBPorts.HentPorte builds from the ini port and VidPid settings. The first exact match
        ' returns True.
        If AllePorte Or PubBrugHvilkenComport = BrugHvilkenComportType.BrugAngiven Then
            For Each jp In My.Computer.Ports.SerialPortNames
                If jp = Port Then
                    Return True
                End If
            Next
        Else
            For Each jp In USBPorts.HentPorte(PubIni.PorteTilBrug, PubIni.VidPid)
                If jp = Port Then
                    Return True
                End If
            Next

        End If

        Return False

    End Function

    ''' <summary>
    ''' Udskriv logtekst med {} parametre.
    ''' </summary>
    ''' <param name="Meddnr"></param>
    ''' <param name="Meddtype">N I F W E S</param>
    ''' <param name="Logtekst">Meddelelsen som kan have {} parametre</param>
    ''' <param name="Txt1"></param>
    ''' <param name="Txt2"></param>
    ''' <param name="Txt3"></param>
    ''' <param name="Txt4"></param>
    ''' <returns></returns>
    Public Function Skrivlog(Meddnr As Short, Meddtype As String, Logtekst As String,
                       Optional Txt1 As String = "",
                       Optional Txt2 As String = "",
                       Optional Txt3 As String = "",
                       Optional Txt4 As String = "") As Boolean

        Dim strTmp As String
        Dim strTxt As String

        ' The formatting happens outside the Try, so a malformed brace pattern or a placeholder
        ' above {3} raises FormatException to the caller.
        strTxt = String.Format(Logtekst, Txt1, Txt2, Txt3, Txt4)

        Try
            ' The result is set to True before writing, and the empty Catch leaves it unchanged.
            Skrivlog = True

            ' Both checks skip writing when no log file name is set, because a VB string compared
            ' with Nothing also matches "".
            If PubAktuelLogFilnavn = Nothing Then
            ElseIf PubAktuelLogFilnavn = "" Then
            Else

                ' Each record is one line: timestamp, number, one-letter type and text, separated
                ' by commas. Appending "U" before taking the first character turns "e" into "E"
                ' and an empty type into "U".
                strTmp = Date2FilStr(HentNu) & "," &
                         Str2Tal(CStr(Meddnr)) & "," &
                         Left(UCase(Meddtype) & "U", 1) & "," &
                         Str2Delstr(strTxt) & vbNewLine
                ' Opens the file in append mode, creating it when it does not exist.
                My.Computer.FileSystem.WriteAllText(PubAktuelLogFilnavn, strTmp, True, PubFileEncoding)

            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Udskriv til CommLog med {} parametre.
    ''' </summary>
    ''' <param name="Meddnr"></param>
    ''' <param name="Meddtype"></param>
    ''' <param name="Logtekst"></param>
    ''' <param name="Txt1"></param>
    ''' <param name="Txt2"></param>
    ''' <param name="Txt3"></param>
    ''' <param name="Txt4"></param>
    ''' <returns></returns>
    Public Function SkriviCallog(Meddnr As Short, Meddtype As String, Logtekst As String,
                      Optional Txt1 As String = "",
                      Optional Txt2 As String = "",
                      Optional Txt3 As String = "",
                      Optional Txt4 As String = "") As Boolean

        Dim strTmp As String
        Dim strTxt As String

        ' Uses the same record format and settings as Skrivlog, but writes to the iCal log file.
        strTxt = String.Format(Logtekst, Txt1, Txt2, Txt3, Txt4)

        ' Debug.Print is compiled only into debug builds; it writes Meddnr together with the
        ' current source line number.
        Debug.Print(String.Format("Line {1} SkriviCallog Logtekst = {0}", Meddnr, (New StackTrace(New StackFrame(True))).GetFrame(0).GetFileLineNumber()))

        Try
            SkriviCallog = True

            If PubiCalLogFilnavn = Nothing Then
            ElseIf PubiCalLogFilnavn = "" Then

            Else

                strTmp = Date2FilStr(HentNu) & "," &
                         Str2Tal(CStr(Meddnr)) & "," &
                         Left(UCase(Meddtype) & "U", 1) & "," &
                         Str2Delstr(strTxt) & vbNewLine
                My.Computer.FileSystem.WriteAllText(PubiCalLogFilnavn, strTmp, True, PubFileEncoding)

            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Udskriv til brugeren hvis Meddtype = "S" eller "E" og til log. 
    ''' Ingen brugerskrivning når Meddtype= "N" 
    ''' Teksten kan indeholde {} parametre = txt1, txt2 og txt3
    ''' </summary>
    ''' <param name="Fejlnr"></param>
    ''' <param name="Meddtype">N, I, F, W, E, S </param>
    ''' <param name="Fejltekst">Teksten indeholdende {} parametre</param>
    ''' <param name="Txt1">parameter</param>
    ''' <param name="Txt2">Parameter</param>
    ''' <param name="Txt3">Parameter</param>
    ''' <returns></returns>
    Public Function SkrivFejl(Fejlnr As Short,
                              Meddtype As String,
                              Fejltekst As String,
                               Optional Txt1 As String = "",
                               Optional Txt2 As String = "",
                               Optional Txt3 As String = "") As Boolean

        Dim strTmp As String
        Dim strTxt As String
        Dim strHead As String
        Dim strTek As String


        ' Help key passed to JPMessagebox: "10" followed by the number padded to four digits, so
        ' if Tal2Str yields "42" the key is "100042".
        strHead = "10" & Tal2Str(Fejlnr).PadLeft(4, "0"c)

        Try
            ' The format call is inside the Try, so a bad pattern returns False without logging or
            ' showing anything. Only three arguments exist, so {3} already fails.
            strTxt = String.Format(Fejltekst, Txt1, Txt2, Txt3)

            ' Any type that is not a substring of "NIWES" becomes "E"; for example, "F" or "X"
            ' becomes "E". An empty type passes, because InStr finds an empty string at position
            ' 1. It is then logged as "U" and gets no icon from the Select below.
            If InStr("NIWES", Meddtype) = 0 Then
                Meddtype = "E"
            End If

            If Meddtype = "N" Then
                ' Der skrives kun til brugeren
            Else
                ' Der skrives til loggen
                strTek = strTxt
                If strTek <> "" Then
                    ' Skrivlog runs String.Format again on this text, so braces left over from the
                    ' first substitution must be doubled to stay literal: "a{b}" becomes "a{{b}}"
                    ' and is logged as "a{b}". Newlines become " - " so each message stays on one
                    ' log line.
                    strTek = Replace(strTxt, "{", "{{")
                    strTek = Replace(strTek, "}", "}}")
                    strTek = Replace(strTek, vbNewLine, " - ")
                End If
                ' For type "N" nothing is logged. Either way the function returns True after the
                ' dialog, whatever Skrivlog returned.
                SkrivFejl = Skrivlog(Fejlnr, Meddtype, strTek)
            End If

            ' The user sees the resource label and the message number on a line above the text.
            strTxt = My.Resources.genMeddelelsesnr & " " & Fejlnr.ToString & " " & vbNewLine & strTxt

            Dim ikon As MessageBoxIcon
            Select Case Meddtype
                Case "S"
                    ikon = MessageBoxIcon.Error
                Case "E"
                    ikon = MessageBoxIcon.Error
                Case "W"
                    ikon = MessageBoxIcon.Warning
                Case "I"
                    ikon = MessageBoxIcon.Information
                Case "N"
                    ikon = MessageBoxIcon.Information
            End Select

            ' The window title adds the user's short name when PubData is loaded and the name is
            ' non-empty.
            strTmp = "Melnovik"
            If PubData IsNot Nothing Then
                If PubData.Bruger.Shortname <> "" Then
                    strTmp = "Melnovik" & " - " & PubData.Bruger.Shortname
                End If
            End If

            ' The help key is passed only when a help file is set and the control form has been
            ' shown; otherwise an empty key is passed.
            If PubAktuelHelpFilnavn = "" Or PubfrmControlShown = False Then
                JPMessagebox(strTxt, strTmp, MessageBoxButtons.OK, ikon, MessageBoxDefaultButton.Button1, "", 0)
            Else
                JPMessagebox(strTxt, strTmp, MessageBoxButtons.OK, ikon, MessageBoxDefaultButton.Button1, strHead, 0)
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Works like SkrivFejl, but the caller chooses the buttons and default button, CloseSeconds is
    ''' passed on to JPMessagebox, and the user's choice is returned.
    ''' </summary>
    Public Function SkrivSpg(Fejlnr As Short,
                              Meddtype As String,
                              Fejltekst As String,
                              Knapper As MessageBoxButtons,
                              Defaultknap As MessageBoxDefaultButton,
                               Optional Txt1 As String = "",
                               Optional Txt2 As String = "",
                               Optional Txt3 As String = "",
                               Optional CloseSeconds As Integer = 0) As DialogResult

        Dim strTmp As String
        Dim strTxt As String
        Dim strTekst As String
        Dim strHead As String

        strHead = "10" & Tal2Str(Fejlnr).PadLeft(4, "0"c)

        Try
            strTxt = String.Format(Fejltekst, Txt1, Txt2, Txt3)

            If InStr("NIWES", Meddtype) = 0 Then
                Meddtype = "E"
            End If

            If Meddtype = "N" Then
                ' Der skrives kun til brugeren
            Else
                ' Der skrives til loggen
                strTekst = strTxt
                If strTekst <> "" Then
                    strTekst = Replace(strTxt, "{", "{{")
                    strTekst = Replace(strTekst, "}", "}}")
                    strTekst = Replace(strTekst, vbNewLine, " - ")
                End If
                ' The result of Skrivlog is ignored, so a logging problem does not affect the
                ' returned DialogResult.
                Skrivlog(Fejlnr, Meddtype, strTekst)
            End If

            strTxt = My.Resources.genMeddelelsesnr & " " & Fejlnr.ToString & " " & vbNewLine & strTxt

            Dim ikon As MessageBoxIcon
            Select Case Meddtype
                Case "S"
                    ikon = MessageBoxIcon.Error
                Case "E"
                    ikon = MessageBoxIcon.Error
                Case "W"
                    ikon = MessageBoxIcon.Warning
                Case "I"
                    ikon = MessageBoxIcon.Information
                Case "N"
                    ikon = MessageBoxIcon.Information
            End Select

            Dim result As DialogResult
            strTmp = "Melnovik"
            If PubData IsNot Nothing Then
                If PubData.Bruger.Shortname <> "" Then
                    strTmp = "Melnovik" & " - " & PubData.Bruger.Shortname
                End If
            End If

            If PubAktuelHelpFilnavn = "" Or PubfrmControlShown = False Then
                result = JPMessagebox(strTxt, strTmp, Knapper, ikon, Defaultknap, "", CloseSeconds)
            Else
                result = JPMessagebox(strTxt, strTmp, Knapper, ikon, Defaultknap, strHead, CloseSeconds)
            End If

            Return result

        Catch ex As Exception
            ' DialogResult.None lets callers tell a failure here apart from any button the user
            ' could press.
            Return DialogResult.None
        End Try

    End Function

    ''' <summary>
    ''' Hvis IoTrace aktiveret, udskrives teksten med angivet farve. Farven ignoreres, hvis der skrives til ComLog 
    ''' </summary>
    ''' <param name="S"></param>
    ''' <param name="Farve"></param>
    ''' <returns></returns>
    Public Function SkrivCommLogTrace(ByRef S As String, Farve As Color) As Boolean
        ' Copies S but keeps only CR, LF and non-control characters. Appending "" adds nothing, so
        ' other control characters are dropped; for example, "A", Chr(2), "B", CR becomes "AB"
        ' followed by CR. A Nothing S throws at S.Length, before any Try.
        Dim sb As New StringBuilder("", S.Length)
        Dim i As Integer
        Dim strTxt As StructTraceData

        For i = 0 To S.Length - 1
            If S(i) = vbCr OrElse S(i) = vbLf OrElse Not Char.IsControl(S(i)) Then
                sb.Append(S.Substring(i, 1))
            Else
                sb.Append("")
            End If
        Next

        ' The colour is not written to the file, and no line break is added, so the caller's text
        ' must carry its own line breaks.
        If PubCommlogAktiveret Then
            Try
                SkrivCommLogTrace = True

                If PubAktuelBellCommFilnavn = Nothing Then
                ElseIf PubAktuelBellCommFilnavn = "" Then

                Else
                    My.Computer.FileSystem.WriteAllText(PubAktuelBellCommFilnavn,
                                                    sb.ToString,
                                                    True, PubFileEncoding)
                End If
            Catch ex As Exception

            End Try
        End If

        ' Independently of the file write, the filtered text and its colour are added to TraceData
        ' when tracing is on. Failures in either step are swallowed, and the function returns
        ' True.
        If PubCommTraceAktiveret Then
            Try
                With strTxt
                    .Txt = sb.ToString
                    .Farve = Farve
                End With

                TraceData.Add(strTxt)

            Catch ex As Exception

            End Try

        End If
        Return True
    End Function

    ''' <summary>
    ''' GetFileInfo does not require the file to exist; the directory part of the path is returned.
    ''' An empty or invalid path throws to the caller.
    ''' </summary>
    Public Function FindDirectorynavn(Filnavn As String) As String

        Dim ofi As System.IO.FileInfo

        ofi = My.Computer.FileSystem.GetFileInfo(Filnavn)

        Return ofi.DirectoryName

    End Function

    ''' <summary>
    ''' Der kan være flere *.hex filer, denne funktion finder den sidste version.
    ''' </summary>
    ''' <returns></returns>
    Public Function FindSenesteDP2000Hex() As String

        ' Starts empty: HexVersion("") yields "", which fails the three-part check, so the first
        ' file is taken by plain string comparison against "". A missing Belldata folder is caught
        ' and gives "", and so does a folder with no matching files.
        Dim strMax As String = ""

        Try
            For Each jp In My.Computer.FileSystem.GetFiles(
                                               My.Computer.FileSystem.CombinePath(
                                                  My.Application.Info.DirectoryPath, "Belldata"),
                                                        FileIO.SearchOption.SearchTopLevelOnly,
                                                        "DP2000*.hex")

                ' This picks the greatest version number, so "DP2000 1.10.0.hex" wins over
                ' "DP2000 1.9.0.hex". Names without a valid version are compared as strings.
                Dim strJpVer As String = HexVersion(jp)
                ' ErDP2000VersionOK(x, x) serves as a format check; it is True only when x has at
                ' least three dot-separated parts and the comparison does not throw.
                Dim strMaxVer As String = HexVersion(strMax)
                If ErDP2000VersionOK(strJpVer, strJpVer) AndAlso ErDP2000VersionOK(strMaxVer, strMaxVer) Then
                    ' Not ErDP2000VersionOK(max, jp) means max is lower than jp, so jp replaces
                    ' it. For example, "2.0.1" replaces "2.0.0". An equal version keeps the file
                    ' already chosen.
                    If Not ErDP2000VersionOK(strMaxVer, strJpVer) Then strMax = jp
                ElseIf jp > strMax Then
                    strMax = jp
                End If

            Next

        Catch ex As Exception
            Debug.WriteLine(String.Format("Line {0} Filnavn ikke fundet ", (New StackTrace(New StackFrame(True))).GetFrame(0).GetFileLineNumber()))
            ' Filnavn ikke fundet
            strMax = ""
        End Try

        Return strMax

    End Function

    ''' <summary>
    ''' Mid from position 7 skips the first six characters of the base name, then trims and turns
    ''' underscores into dots; for example, "DP2000 1_4_2" gives "1.4.2".
    ''' </summary>
    Private Function HexVersion(Filnavn As String) As String
        Return Replace(Trim(Mid(System.IO.Path.GetFileNameWithoutExtension(Filnavn), 7)), "_", ".")
    End Function

    ''' <summary>
    ''' Returns the version of the chosen hex file with dots as separators, or "" when there is no
    ''' file or the name is not a three-part numeric version.
    ''' </summary>
    Public Function FindSenesteDP2000Version() As String
        Dim obj As System.IO.FileInfo
        Dim strVer As String

        Dim strFilnavn = FindSenesteDP2000Hex()

        Try
            ' When no file was found, the name is "", GetFileInfo throws, and the Catch returns
            ' "".
            obj = My.Computer.FileSystem.GetFileInfo(strFilnavn)
            ' Removes the six leading characters and the extension; for example, "DP2000
            ' 1_4_2.hex" gives "1_4_2".
            strVer = Trim(obj.Name.Substring(6, obj.Name.Length - 6 - obj.Extension.Length))

            Dim astr As String()
            ' Dots take precedence as separators, so the mixed "1.4_2" splits into "1" and "4_2",
            ' which is fewer than three parts and gives "".
            If InStr(strVer, ".") <> 0 Then
                astr = Split(strVer, ".")
            Else
                astr = Split(strVer, "_")
            End If

            If astr.Length < 3 Then
                Return ""
            Else
                ' Only the first three parts are checked with IsCifre. Underscores in an accepted
                ' version are returned as dots, so "1_4_2" returns "1.4.2".
                If IsCifre(astr(0)) AndAlso IsCifre(astr(1)) AndAlso IsCifre(astr(2)) Then
                    Return Replace(strVer, "_", ".")
                Else
                    Return ""
                End If
            End If

        Catch ex As Exception
            Debug.WriteLine(String.Format("Line {1} frmGenFiler Filnavn ikke fundet {0} ", ex, (New StackTrace(New StackFrame(True))).GetFrame(0).GetFileLineNumber()))

            ' Filnavn ikke fundet
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Compares the first three dot-separated parts numerically, major first, and returns True when
    ''' AktuelVersion is equal to or above MinimumVersion. Any further parts are ignored. For
    ''' example, "1.10.0" against "1.9.5" has equal majors and 10 &gt; 9, so it falls through to
    ''' True. Fewer than three parts on either side, or an exception during conversion, gives False.
    ''' </summary>
    Public Function ErDP2000VersionOK(AktuelVersion As String, MinimumVersion As String) As Boolean


        Dim astrAktuel As String()
        Dim astrMin As String()
        Dim blnOK As Boolean = False

        astrAktuel = Split(AktuelVersion, ".")
        astrMin = Split(MinimumVersion, ".")

        If astrAktuel.Length < 3 Or astrMin.Length < 3 Then
            Return False
        End If

        Try
            If Str2Tal(astrAktuel(0)) < Str2Tal(astrMin(0)) Then
                Return False
            ElseIf Str2Tal(astrAktuel(0)) = Str2Tal(astrMin(0)) Then

                If Str2Tal(astrAktuel(1)) < Str2Tal(astrMin(1)) Then
                    Return False
                ElseIf Str2Tal(astrAktuel(1)) = Str2Tal(astrMin(1)) Then
                    If Str2Tal(astrAktuel(2)) < Str2Tal(astrMin(2)) Then
                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns False on every call; nothing here inspects the environment.
    ''' </summary>
    Public Function IsItCitrix() As Boolean
        Return False
    End Function


End Module
