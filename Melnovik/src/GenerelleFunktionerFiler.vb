' Reads and writes a comma-delimited settings file into the shared PubIni object, checks the data
' directory it names, and finds the newest timestamped data file in that directory. IndlaesInifil
' runs first. If the settings file is missing it shows an install dialog, then it parses the file,
' applies the UI culture, requires the Creator and Datadir keys, creates a "Standard" folder when
' needed and sets Datafilsti. SkrivInifil writes the same keys back in the format IndlaesInifil
' reads. FindSenesteMelnovikdat needs Datafilsti to be set: it picks the greatest timestamped file
' name and renames files dated after the current time, using GetDatoFraMelnovikFilnavn to turn
' names into dates. Most failures are reported through SkrivFejl with a numbered message and give
' a False result.
Partial Module GenerelleFunktionerFiler

#Region "Initialisering"

#Region "Constanter til initialisering"

    ''' <summary>
    ''' Each constant is a literal record-type key. As Private members of a partial module they are
    ''' visible to every part of the module, but not outside it.
    ''' </summary>
    Private Const conDatatypeDataversion As String = "Dataversion"
    Private Const conDatatypeDates As String = "Dates"
    Private Const conDatatypeChanges As String = "Changes"
    Private Const conDatatypeCustomer As String = "Customer"
    Private Const conDatatypeCustomerInfo As String = "CustomerInfo"
    Private Const conDatatypeDealer As String = "Dealer"
    Private Const conDatatypeDealerInfo As String = "DealerInfo"
    Private Const conDatatypeHW As String = "HW"
    Private Const conDatatypeHWExits As String = "HWExits"
    Private Const conDatatypeRTC As String = "RTC"
    Private Const conDatatypeHatch As String = "Hatch"
    Private Const conDatatypeRemote As String = "Remote"
    Private Const conDatatypeRemoteChannel As String = "RemoteChannel"
    Private Const conDatatypeRemoteStatus As String = "RemoteStatus"
    Private Const conDatatypeClock As String = "Clock"
    Private Const conDatatypeHourStroke As String = "HourStroke"
    Private Const conDatatypeHourStrokeDef As String = "HourStrokeDef"
    Private Const conDatatypeHourStroke1 As String = "HourStroke1"
    Private Const conDatatypeHourStrokeDef1 As String = "HourStrokeDef1"
    Private Const conDatatypeQuarterStrokeDef1 As String = "QuarterStrokeDef1"
    Private Const conDatatypeComport As String = "Comport"
    Private Const conAutostart As String = "Autostart"
    Private Const conDatatypeBellIPaddress As String = "BellIPaddress"
    Private Const conDatatypeWiFi As String = "WiFi"
    Private Const ConMobileBtn As String = "BtnName"
    Private Const conDatatypeProgram As String = "Program"
    Private Const conDatatypeProgramFunction As String = "ProgFunction"
    Private Const conDatatypeCarillon As String = "Carillon"
    Private Const conDatatypeCarillonNote As String = "N"
    Private Const conDatatypeFunction As String = "Function"
    Private Const conDatatypeAFunktion As String = "AFunction"
    Private Const conDatatypeEaster As String = "Easter"
    Private Const conDatatypeDisplacedDate As String = "DisplacedDate"
    Private Const conDatatypeCalEternalWeekDays As String = "CalEternalWeekDays"
    Private Const conDatatypeCalFixedWeekDays As String = "CalFixedWeekDays"
    Private Const conDatatypeCalFixedDays As String = "CalFixedDays"
    Private Const conDatatypeCalDisplacedDays As String = "CalDisplacedDays"
    Private Const conDatatypeCalRealDates As String = "CalRealDates"
    Private Const conDatatypeCalNumberMonth As String = "CalNumberMonth"
    Private Const conDatatypePW As String = "PW"
    Private Const conDatatypeDateTimeFormat As String = "DateTimeFormat"
    Private Const conDatatypeShow As String = "Show"
    Private Const conDatatypeDataContent As String = "DataContent"

#End Region 'Constanter til initialisering

#Region "IDs for systemerne Bell6870IP og TCPIP6870 i Emulatoren"
    ''' <summary>
    ''' Emulator connection settings are kept as strings. TCP6870IpAddress and Bell6870IP hold the
    ''' same value, so changing one without the other makes them differ.
    ''' </summary>
    Private Const TCP6870IpAddress As String = "192.168.0.223" ' = Bell6870IP
    Private Const TCP6870IpPort As String = "8234"
    Private Const Bell6870IP As String = "192.168.0.223"
#End Region

    Private ReadOnly KonkreteprogrammerAntal As Integer

#End Region 'Initialisering

#Region "Læs/skriv inifil"

    ' Ini-filen indeholder:
    ' - Creator,...                       = hvis den IKKE findes kan det hele ikke være korrekt ret
    ' - datadir, datadirectory....
    ' - subdir, subdirectoty
    ' - Danish/UK.....                    = Sprogvælger
    Friend Function IndlaesInifil() As Boolean
        ' Debug.Print calls are dropped from release builds. The line number comes from the
        ' current stack frame and needs debug symbols to be non-zero.
        Debug.Print("Line {0} IndlaesInifil", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber)
        Dim Filfundet As Boolean = False

        Try
            ' If the existence check itself fails, message 1030 is logged and the load is aborted.
            ' A file that is simply missing is handled by the install dialog below instead.
            Filfundet = My.Computer.FileSystem.FileExists(PubIni.IniFilnavn)
        Catch Exception As Exception
            SkrivFejl(1030, "N", My.Resources.medd1030 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
            Return False
        End Try

        If Not Filfundet Then
            ' Any dialog result other than OK aborts the load. After OK the file is tested again
            ' below before any parsing is attempted.
            If frmInstall1.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return False
        End If

        ' The path fields are cleared before parsing, so values from an earlier load cannot
        ' survive. A missing Datadir key is then caught by the check after the loop.
        PubIni.DatadirOpr = ""
        PubIni.Datadir = ""
        PubIni.Datafilsti = ""
        PubIni.DataSubDir = False

        Filfundet = False
        Try
            Filfundet = My.Computer.FileSystem.FileExists(PubIni.IniFilnavn)
        Catch Exception As Exception
            SkrivFejl(1030, "N", My.Resources.medd1030 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
            Return False
        End Try

        If Filfundet Then
            ' Kør igennem det der er blevet indstillet
            Using Reader As New FileIO.TextFieldParser(PubIni.IniFilnavn, PubFileEncoding)
                Dim Linie() As String
                Dim Datatype As String
                Reader.TextFieldType = FileIO.FieldType.Delimited
                Reader.SetDelimiters(",")
                ' Apostrophe lines are skipped as comments, which matches the header block that
                ' SkrivInifil writes.
                Reader.CommentTokens = {"'"}

                Do While Not Reader.EndOfData
                    Try
                        Linie = Reader.ReadFields()
                        ' Every line needs a key and at least one value. A shorter line aborts the
                        ' whole load with 1013.
                        If Linie.GetLength(0) < 2 Then
                            SkrivFejl(1013, "E", My.Resources.medd1013)
                            Return False
                        End If
                        Datatype = Linie(0)
                        ' Keys are matched case-insensitively through UCase and unknown keys are
                        ' ignored. A repeated key overwrites the earlier value, except VidPid,
                        ' which adds one entry per line.
                        Select Case UCase(Datatype)
                            Case "CREATOR"
                                PubIni.OprettetAf = Linie(1)
                            Case "DATADIR"
                                PubIni.Datadir = Linie(1)
                            Case "SUBDIR"
                                ' Only an exact uppercase "Y" turns subdirectory selection on. Any
                                ' other value leaves the False set above.
                                If Linie(1) = "Y" Then PubIni.DataSubDir = True
                            Case "UICULTURE"
                                PubIni.UICulture = Linie(1)
                            Case "CULTURE"
                                PubIni.Culture = Linie(1)
                            Case "PORTS"
                                If Linie.GetLength(0) < 3 Then
                                    SkrivFejl(1012, "E", My.Resources.medd1012, Datatype)
                                    Return False
                                End If
                                ' Both values must be one character long, and the comparisons are
                                ' on strings, so only "0" to "6" and "0" to "2" pass. For example,
                                ' "Ports,3,1" gives PorteTilBrug 3 and OpenHandling 1, while
                                ' "Ports,10,1" fails the length test and is rejected with 1010.
                                If Len(Linie(1)) <> 1 Or Len(Linie(2)) <> 1 Or
                                  (Linie(1) < "0" Or Linie(1) > "6") Or
                                  (Linie(2) < "0" Or Linie(2) > "2") Then
                                    SkrivFejl(1010, "E", My.Resources.medd1010, Linie(1), Linie(2))
                                    Return False
                                End If
                                PubIni.PorteTilBrug = CInt(Linie(1))
                                PubIni.OpenHandling = CInt(Linie(2))
                            Case "VIDPID"
                                If Linie.GetLength(0) < 3 Then
                                    SkrivFejl(1012, "E", My.Resources.medd1012, Datatype)
                                    Return False
                                End If
                                ' The two fields are joined with no separator, and SkrivInifil
                                ' splits them again at four characters each. "VidPid,ABCD,1234" is
                                ' stored as "ABCD1234" and written back unchanged, but parts of
                                ' any other length do not round-trip.
                                PubIni.VidPid.Add(Linie(1) & Linie(2))
                            Case "DIAPRINTCLIENTID"
                                PubIni.BrimenoClientID = Linie(1)
                            Case "DIAPRINTCLIENTKEY"
                                PubIni.BrimenoClientKey = Linie(1)
                            Case "PELNOVANENDPOINT"
                                PubIni.PelnoVanEndPoint = Linie(1)
                        End Select
                    Catch ex As FileIO.MalformedLineException
                        ' One malformed line aborts the whole load with 1014. Returning from
                        ' inside the Using block still disposes the reader.
                        SkrivFejl(1014, "E", My.Resources.medd1014 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
                        Return False
                    End Try
                Loop
            End Using
        End If
        ' UICulture indstilles?
        If PubIni.UICulture <> "" Then
            ' The culture is changed only when it differs from the current one, and FindHjaelpFil
            ' runs only after such a change. An invalid culture name makes ChangeUICulture throw,
            ' which is reported as message 8 and aborts the load.
            If PubIni.UICulture <> My.Application.UICulture.Name Then
                Try
                    My.Application.ChangeUICulture(PubIni.UICulture)
                Catch
                    SkrivFejl(8, "E", My.Resources.medd0008 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description, PubIni.UICulture)
                    Return False
                End Try

                FindHjaelpFil()
            End If
        End If

        ' These checks come after parsing, so a file that lacked the key and a file that was never
        ' read both stop here.
        If PubIni.OprettetAf = "" Then
            SkrivFejl(1011, "E", My.Resources.medd1011, "Creator")
            Return False
        End If

        If PubIni.Datadir = "" Then
            SkrivFejl(1011, "E", My.Resources.medd1011, "Datadir")
            Return False
        End If

        Dim DirInfo As System.IO.DirectoryInfo
        Filfundet = False
        Try
            Filfundet = My.Computer.FileSystem.DirectoryExists(PubIni.Datadir)
        Catch Exception As Exception
            SkrivFejl(1032, "E", My.Resources.medd1032 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
            Return False
        End Try

        ' When Datadir is missing, creating Datadir\Standard also creates Datadir itself, because
        ' CreateDirectory builds any missing parent folders. Message 1025 is logged as a notice
        ' before the attempt.
        If Not Filfundet Then
            Dim Datadir As String
            Try
                Datadir = My.Computer.FileSystem.CombinePath(PubIni.Datadir, "Standard")
            Catch Exception As Exception
                SkrivFejl(1033, "E", My.Resources.medd1033 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
                Return False
            End Try
            Try
                SkrivFejl(1025, "N", My.Resources.medd1025, Datadir)
                My.Computer.FileSystem.CreateDirectory(Datadir)
            Catch Exception As Exception
                SkrivFejl(1024, "E", My.Resources.medd1024 + " " + Datadir + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
                Return False
            End Try
        End If

        Try
            ' DatadirOpr becomes the folder three levels above Datadir; for example C:\A\B\C\D
            ' gives C:\A. If a parent lookup throws, DatadirOpr is left empty and the load goes
            ' on.
            PubIni.DatadirOpr = PubIni.Datadir
            For Index As Integer = 0 To 2
                PubIni.DatadirOpr = My.Computer.FileSystem.GetParentPath(PubIni.DatadirOpr)
            Next
        Catch Exception As Exception
            PubIni.DatadirOpr = ""
        End Try

        Filfundet = False
        Try
            ' The loop stops at the first subfolder in the order the file system lists them. When
            ' DataSubDir is on, it only records that a subfolder exists and leaves Datafilsti
            ' unset.
            For Each folderName As String In My.Computer.FileSystem.GetDirectories(PubIni.Datadir, FileIO.SearchOption.SearchTopLevelOnly)
                DirInfo = My.Computer.FileSystem.GetDirectoryInfo(folderName)
                If Not PubIni.DataSubDir Then PubIni.Datafilsti = DirInfo.FullName
                Filfundet = True
                Exit For
            Next
        Catch Exception As Exception
            SkrivFejl(1034, "E", My.Resources.medd1034 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
            Return False
        End Try

        ' With no subfolder at all, a "Standard" folder is created and used as Datafilsti. This
        ' also happens when DataSubDir is on, and the dialog below still runs afterwards.
        If Not Filfundet Then
            Dim Datadir As String
            Try
                Datadir = My.Computer.FileSystem.CombinePath(PubIni.Datadir, "Standard")
            Catch Exception As Exception
                SkrivFejl(1035, "E", My.Resources.medd1035 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
                Return False
            End Try
            Try
                SkrivFejl(1025, "N", My.Resources.medd1025, Datadir)
                My.Computer.FileSystem.CreateDirectory(Datadir)
            Catch Exception As Exception
                SkrivFejl(1024, "N", My.Resources.medd1024 + " " + Datadir + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
                Return False
            End Try
            PubIni.Datafilsti = Datadir
        End If
        If PubIni.DataSubDir Then
            ' With subdirectory selection on, the dialog must end with OK, or the load fails even
            ' though the folders were prepared above.
            If frmVaelgDatadir.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return False
        End If
        Debug.Print("Line {1} PubIni.Datafilsti = {0} ", PubIni.Datafilsti, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber)

        Return True

    End Function

    Friend Function SkrivInifil() As Boolean
        Debug.Print("Line {0} SkrivInifil", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber)
        ' Each header line starts with an apostrophe, so IndlaesInifil skips it as a comment.
        Dim Linie As String = "'********************************" + vbNewLine
        Linie += "' " + My.Resources.inst1Linie1 + vbNewLine
        Linie += "'" + vbNewLine
        Linie += "' " + My.Resources.inst1Linie2 + vbNewLine
        Linie += "'" + vbNewLine
        Linie += "' " + My.Resources.inst1Linie3 + vbNewLine
        Linie += "' " + My.Resources.inst1Linie4 + vbNewLine
        Linie += "'" + vbNewLine
        Linie += "' " + My.Resources.inst1Linie5a + " " + My.Resources.inst1Linie5b + " " + PubIni.OprettetAf + vbNewLine
        Linie += "' " + My.Resources.inst1Linie6 + vbNewLine
        Linie += "'*******************************" + vbNewLine

        ' Creator, Datadir, Subdir and the culture values go through Str2Delstr. Ports, VidPid and
        ' the last three entries are written without it.
        Linie += "Creator," + Str2Delstr(PubIni.OprettetAf) + vbNewLine
        Linie += "Datadir," + Str2Delstr(PubIni.Datadir) + vbNewLine
        Linie += "Subdir,"
        ' The reader tests only for "Y", so writing "N" simply leaves selection off on the next
        ' load.
        If PubIni.DataSubDir Then
            Linie += Str2Delstr("Y") + vbNewLine
        Else
            Linie += Str2Delstr("N") + vbNewLine
        End If


        ' An empty culture value is left out of the file rather than written as an empty field.
        If PubIni.Culture <> "" Then
            Linie += "Culture," + Str2Delstr(PubIni.Culture) + vbNewLine
        End If
        If PubIni.UICulture <> "" Then
            Linie += "UICulture," + Str2Delstr(PubIni.UICulture) + vbNewLine
        End If
        Linie += "Ports," & PubIni.PorteTilBrug & "," & PubIni.OpenHandling & vbNewLine
        For I As Integer = 0 To PubIni.VidPid.Count - 1
            ' Each stored eight-character VidPid entry is split back into two four-character
            ' fields with Mid.
            Linie += "VidPid," + Mid(PubIni.VidPid(I), 1, 4) + "," + Mid(PubIni.VidPid(I), 5, 4) + vbNewLine
        Next
        Linie += "DiaprintClientID," + PubIni.BrimenoClientID + vbNewLine
        Linie += "DiaprintClientKey," + PubIni.BrimenoClientKey + vbNewLine
        Linie += "PelnoVanEndPoint," + PubIni.PelnoVanEndPoint + vbNewLine
        Try
            ' The settings folder is created first if needed. WriteAllText with append set to
            ' False replaces the whole file; any failure is logged as 1082 and returns False.
            If Not My.Computer.FileSystem.DirectoryExists(PubIni.Inidir) Then My.Computer.FileSystem.CreateDirectory(PubIni.Inidir)
            My.Computer.FileSystem.WriteAllText(PubIni.IniFilnavn, Linie, False, PubFileEncoding)
        Catch Exception As Exception
            SkrivFejl(1082, "N", My.Resources.medd1082 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description + " " + PubIni.IniFilnavn)
            Return False
        End Try
        Return True
    End Function

#End Region


#Region "Data i mapper, find filerne"

    ''' <summary>
    ''' Returns False if the folder cannot be listed or the model copy fails. On success it sets
    ''' PubAktuelMelnovikFilnavn, PubAktuelMelnovikKortFilnavn and PubSenesteDatFileSize.
    ''' </summary>
    Friend Function FindSenesteMelnovikdat() As Boolean
        ' Selects the newest Melnovik data file in Datafilsti. If none exists, it creates one from
        ' the model. Files dated in the future are renamed back to the current time.
        Dim MelnovikFileList() As String = {}
        PubAktuelMelnovikFilnavn = ""
        Dim Filnavn As String = ""
        Try
            ' The pattern is "Melnovik", 17 single-character wildcards, then ".dat". The greatest
            ' full path in string order is kept as the newest, because the names are fixed width
            ' in one folder.
            For Each folderName As String In My.Computer.FileSystem.GetFiles(PubIni.Datafilsti, FileIO.SearchOption.SearchTopLevelOnly, "Melnovik?????????????????.dat")
                ' The array starts empty with upper bound -1, so the first file goes to index 0.
                ' ReDim Preserve copies the array each time it grows.
                ReDim Preserve MelnovikFileList(MelnovikFileList.GetUpperBound(0) + 1)
                MelnovikFileList(MelnovikFileList.GetUpperBound(0)) = folderName
                ' This is an ordinal string comparison. The starting value "" is smaller than any
                ' name, so the first file found always replaces it.
                If folderName > Filnavn Then Filnavn = folderName
            Next
        Catch Exception As Exception
            SkrivFejl(1036, "E", My.Resources.medd1036 + vbNewLine + PubSystemfejlMedd, Err.Number, Err.Description)
            Return False
        End Try


        If Filnavn = "" Then
            ' An empty folder hands control to OpretKonfigFraModel; a False result from it aborts
            ' this method.
            If Not OpretKonfigFraModel() Then Return False
        Else
            PubAktuelMelnovikFilnavn = Filnavn
        End If


        ' Dette burde ændres til at tage den med seneste dato, men nu virker det nu vi tager evt. fejl med to filer samme dato
        ' der efterfølgende spiller forkert.
        Dim PubAktuelMelnovikFilInfo = New System.IO.FileInfo(PubAktuelMelnovikFilnavn)
        ' The size of the chosen file is stored in PubSenesteDatFileSize for later use.
        PubSenesteDatFileSize = PubAktuelMelnovikFilInfo.Length
        If PubAktuelMelnovikFilnavn = "" Then
            SkrivFejl(1017, "E", My.Resources.medd1017)
            Return False
        End If

        Dim DatoBell As Date
        ' HentNu supplies the reference time that file timestamps are measured against.
        DatoBell = HentNu()

        ' The renaming runs only when the newest name is later than the reference time. With three
        ' files and reference time T, the slots are T-2s, T-1s and T, and any file dated later
        ' than its slot is renamed to that slot's time.
        If GetDatoFraMelnovikFilnavn(PubAktuelMelnovikFilnavn) > DatoBell Then
            ' Re-Sorter de fundne filer
            Array.Sort(MelnovikFileList)
            ' Hvis et filnavn er senere end den beregnede dato for filen i denne position
            ' omdøbes filen til en passende tid og datoen fås passet lidt bedre på den faktiske tid
            For Index As Integer = 0 To MelnovikFileList.GetUpperBound(0)
                Dim PubSenesteDatDato As Date
                ' Beregn datoen for filen i denne position, filer er 1 sekund efter hinanden
                PubSenesteDatDato = DateAdd(DateInterval.Second, Index - MelnovikFileList.GetUpperBound(0), DatoBell)
                ' Hvis filen er senere end den beregnede dato, så omdøb filen
                If GetDatoFraMelnovikFilnavn(MelnovikFileList(Index)) > PubSenesteDatDato Then
                    ' The new name has no folder part: RenameFile keeps the file in its folder,
                    ' and Date2FilStr builds the timestamp part of the name.
                    Dim NytNavn As String = "Melnovik" & Date2FilStr(PubSenesteDatDato) & ".dat"
                    Try
                        ' A name clash raises IOException, so one millisecond later is tried next.
                        ' If that also clashes, the file keeps its old name, and that old name is
                        ' what the current-file path is built from.
                        My.Computer.FileSystem.RenameFile(MelnovikFileList(Index), NytNavn)
                    Catch ex As IO.IOException
                        ' Hvis den nuværende filnavn allerede findes, 1 ms højere
                        Dim NaesteDato As Date = PubSenesteDatDato.AddMilliseconds(1)
                        NytNavn = "Melnovik" & Date2FilStr(NaesteDato) & ".dat"
                        Try
                            My.Computer.FileSystem.RenameFile(MelnovikFileList(Index), NytNavn)
                        Catch ex2 As IO.IOException
                            NytNavn = My.Computer.FileSystem.GetName(MelnovikFileList(Index))
                        End Try
                    End Try
                    ' The newest file lies after DatoBell, so the last index is always handled.
                    ' This therefore ends pointing at the newest file, renamed where possible.
                    PubAktuelMelnovikFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, NytNavn)
                End If
            Next
        End If


        ' The short name is the file name alone, without its folder.
        PubAktuelMelnovikKortFilnavn = My.Computer.FileSystem.GetName(PubAktuelMelnovikFilnavn)
        Return True
    End Function
    Public Function GetDatoFraMelnovikFilnavn(ByVal Filnavn As String) As DateTime
        Dim Filnr As String
        ' The name after "Melnovik" is 17 digits: year (4), month, day, hour, minute, second (2
        ' each), then milliseconds (3).
        Filnr = Mid(My.Computer.FileSystem.GetName(Filnavn), 1 + Len("Melnovik"), 17)
        ' A non-numeric part returns a date one day before PubMinDate. Such a name counts as older
        ' than any valid timestamp and never as dated in the future.
        If Not IsNumeric(Filnr) Then Return PubMinDate.AddDays(-1)
        Try
            ' An impossible component, such as month 13 or second 60, makes the DateTime
            ' constructor throw. The catch below then returns the same fallback date as a
            ' non-numeric name.
            Dim newFilnavn As DateTime = New DateTime(Str2Tal(Mid(Filnr, 1, 4)), Str2Tal(Mid(Filnr, 5, 2)), Str2Tal(Mid(Filnr, 7, 2)), Str2Tal(Mid(Filnr, 9, 2)), Str2Tal(Mid(Filnr, 11, 2)), Str2Tal(Mid(Filnr, 13, 2)), Str2Tal(Mid(Filnr, 15, 3)))
            Return newFilnavn
        Catch ex As Exception
            Return PubMinDate.AddDays(-1)
        End Try
    End Function
#End Region


End Module
