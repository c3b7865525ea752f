' Builds the DP2000.DAT upload file from the in-memory configuration in PubData. DanDataTilDP2000
' runs the checks first. It confirms that the Easter table covers the upload horizon and that the
' calendar and overlap checks pass. Depending on logon level, it asks before going on when there
' are changes newer than the last upload. It then rewrites the Melnovik file when the change dates
' differ from the stored ones, stamps PubDateLastUpload and calls SkrivDP2000dat. SkrivDP2000dat
' writes one bracketed record per line in a fixed order, with several sections gated by
' ErFunkTilladt, and any exception while writing is logged and ends the application. FjernNuller
' trims leading zeros from the time strings placed in the program records.
Imports System.IO

Partial Module GenerelleFunktionerFiler
    ' *****************************************************************************
    ' *****************************************************************************
    Public Function DanDataTilDP2000() As Boolean
        ' *****************************************************************************
        ' *****************************************************************************

        '    D A N   D A T A   T I L   D P 2 0 0 0    '
        '                                             '
        ' ******************************************* '
        ' Denne rutine sikrer, at alle indstillinger  '
        ' og programmer i tabellerne overføres til    '
        ' DP2000.DAT og er klar til uploading til DP. '
        ' ******************************************* '
        ' Returns: True if succeed                    '

        Debug.WriteLine($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} FrmGenFuncFiler DanDataTilDP2000")

        'Håndtering af at pågældende program slettes eller det pågældende ugedag udgår 
        Dim OK As Boolean = False

        ' A missing FasteForskydeligeProgrammer array passes the check outright. When the array
        ' holds entries, the Easter table must span the whole upload horizon, and OK stays False
        ' otherwise, which leads to warning 1027.
        If PubData.FasteForskydeligeProgrammer Is Nothing Then
            OK = True
        ElseIf PubData.FasteForskydeligeProgrammer.GetLength(0) > 0 Then
            If Not PubData.Paaskedag Is Nothing Then
                'Check at påskedatoerne går det antal år frem som det version af DP2000.dat vi uploader dækker
                If PubData.Paaskedag.GetLength(0) > 0 Then
                    ' The year of the entry at the lower bound must not be later than the current
                    ' year. The year of the entry at the upper bound must reach the year of today
                    ' plus AntalMdr.TilDP2000 months. Example: with 18 months and a current month
                    ' of October, the horizon falls in April two years on, so the table must reach
                    ' two years past the current year.
                    If PubData.Paaskedag(PubData.Paaskedag.GetLowerBound(0)).Year <= HentNu.Year And
                        PubData.Paaskedag(PubData.Paaskedag.GetUpperBound(0)).Year >= HentNu.AddMonths(PubData.AntalMdr.TilDP2000).Year Then
                        OK = True
                    End If
                End If
            End If
        End If

        ' The checks run in order, and the first failure jumps to Slutning, leaving the result at
        ' its default False. Only the Easter failure reports a warning here, passing the current
        ' year and the horizon year to message 1027.
        If Not OK Then
            SkrivFejl(1027, "W", My.Resources.medd1027, HentNu.Year, HentNu.AddMonths(PubData.AntalMdr.TilDP2000).Year, "")
            GoTo Slutning
        ElseIf Not CheckMglOverførselKalender(HentNu.Date, True) Then
            GoTo Slutning
        ElseIf Not CheckOverlappendePgm(HentNu.Date, HentNu.Date.AddMonths(PubData.AntalMdr.TilDP2000)) Then
            GoTo Slutning
        Else
            ' Users at Forhandler level or above are warned when the user's latest change is newer
            ' than the last upload, while lower levels are warned about a newer dealer change.
            ' Answering No, the default button, aborts, and Yes continues without setting the
            ' upload date here.
            If PubLogonNiveau >= bmLogonNiveau.Forhandler Then
                If PubAktuelleDatoer.SidsteRettelseBrugerDp2000 > PubAktuelleDatoer.SidsteUpload Then
                    If SkrivSpg(1028, "N", My.Resources.medd1028, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) = DialogResult.No Then
                        GoTo Slutning
                    Else
                        'upload dato markeres senere, når der uploades
                    End If
                End If
            Else
                If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 > PubAktuelleDatoer.SidsteUpload Then
                    If SkrivSpg(1029, "N", My.Resources.medd1029, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) = DialogResult.No Then
                        GoTo Slutning
                    Else
                        'upload dato markeres senere, når der uploades
                    End If
                End If
            End If
        End If

        '11-09-2020 Vi tillader at Melnovik genskrives hvis brugeren vil have en speciel version af kalender sendt til DP
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 = PubData.Datoer.SidsteRettelseForhandlerDp2000 And
            PubAktuelleDatoer.SidsteRettelseBrugerDp2000 = PubData.Datoer.SidsteRettelseBrugerDp2000 Then
        Else
            ' Der skrives en ny fil Melnovik_t idet en tidligere fil er slettet
            If Not SkrivMelnovik() Then
                ' SkrivMelnovik runs only when either change date in PubAktuelleDatoer differs
                ' from its copy in PubData.Datoer. A failed rewrite aborts with error 1003 before
                ' DP2000.DAT is touched, and when both dates match the existing file is kept.
                SkrivFejl(1003, "E", My.Resources.medd1003, "", "", "")
                GoTo Slutning
            End If
        End If

        'Der viderestilles nye datoer'
        PubDateLastUpload = HentNuUTC()

        ' PubDateLastUpload is stamped with the UTC time just before this call because
        ' SkrivDP2000dat writes it as the LWRITE record on the file's first line.
        If Not SkrivDP2000dat() Then
            SkrivFejl(1004, "E", My.Resources.medd1004, "", "", "")
        Else
            ' Assigning the function name sets the result. Every earlier jump to Slutning, and a
            ' failed write here, returns the default False.
            DanDataTilDP2000 = True
        End If
Slutning:

    End Function

    ''' <summary>
    ''' Each record is built in S, written with WriteLine and appended to Tekst. LWRITE comes first
    ''' without a prefix, and every later record starts with ';[' and ends with ']'. Clock, tower
    ''' clock, strike, carillon, weekly and calendar records are written only when ErFunkTilladt
    ''' grants the matching feature. The function returns True after the writer is closed.
    ''' </summary>
    Public Function SkrivDP2000dat() As Boolean
        ' 11-03-2011 Microsoft recommends to replace Microsoft.VisualBasic.FileOPen
        Dim SW As StreamWriter
        Dim S As String
        Dim I As Integer
        Dim J As Integer
        Dim Program As String
        Dim LugeSum As Integer
        Dim LugeStart As Integer
        ' Tekst collects the records as they are built so the catch block can log how far writing
        ' got; the CP calendar records are never added to it.
        Dim Tekst As String = ""

        '   S K R I V   D P 2 0 0 0 . D A T    
        '                                      
        ' ****************************************** 
        ' Denne sub-rutine danner en fil med de data, 
        ' der skal overføres til DP2000. Filen hedder   
        ' DP2000.DAT
        ' ****************************************** 
        ' Returns: True if succeed

        SkrivDP2000dat = False
        Debug.WriteLine($"Line {New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()} {NameOf(GenerelleFunktionerFiler)} Skriver DP2000.dat til fil {PubAktuelDP2000Filnavn}")
        Try
            Tekst = "Start of configuration" & vbCrLf
            ' Passing False for append truncates any existing file, so each call writes the whole
            ' file from the start in PubFileEncoding.
            SW = My.Computer.FileSystem.OpenTextFileWriter(PubAktuelDP2000Filnavn, False, PubFileEncoding)

            '-----------------------------------------
            '   L  U  P  D  A  T  O  - R  T  C        
            '                                         
            ' *************************************** 
            ' Linie 1 - LWRITE                          
            ' *************************************** 
            '-----------------------------------------
            SW.WriteLine("[LWRITE;" + DateTime2Str(PubDateLastUpload) + "]")

            '-----------------------------------------
            '       L  U  G  E  I  N  D  S  T  I  L  L  I  N  G  E  R        
            '                                           
            ' *************************************** 
            ' Linie LUGER                                   
            ' Altid 2 luger            
            ' *************************************** 
            '-----------------------------------------

            'Her testes der om der endeligt findes to luger i systemet.
            If PubData.Luger.LugerFindes = True Then
                ' The HA record is written only when LugerFindes is True. In order, it carries the
                ' type, the open/close type, the two open pulses and their wait, the two close
                ' pulses and their wait, and the close delays after a power failure and after a
                ' program interruption.
                S = ";[HA;" +
                Tal2Str(PubData.Luger.Lugetype) + ";" +
                Tal2Str(PubData.Luger.AabneLukkeType) + ";" +
                Tal2Str(PubData.Luger.AabenPuls1) + ";" +
                Tal2Str(PubData.Luger.AabenPuls2) + ";" +
                Tal2Str(PubData.Luger.VentMellemAaben) + ";" +
                Tal2Str(PubData.Luger.LukPuls1) + ";" +
                Tal2Str(PubData.Luger.LukPuls2) + ";" +
                Tal2Str(PubData.Luger.VentMellemLuk) + ";" +
                Tal2Str(PubData.Luger.VentMedLukEfterStroemudfald) + ";" +
                Tal2Str(PubData.Luger.VentMedLukEfterProgAfbrydelse) + "]"
                SW.WriteLine(S)
                Tekst = Tekst & vbCrLf & S & vbCrLf
            End If

            ' *************************************** 
            ' Linie 2 – Hs funktioner           
            ' *************************************** 
            '-----------------------------------------
            '       A  -  F  U  N  K  T  I  O  N  E  R        
            '                                        
            ' *************************************** 
            ' Linie 2-8 – Hs funktioner            
            ' *************************************** 
            '-----------------------------------------

            If Not PubData.AFunktion Is Nothing Then
                ' Each AFunktion entry becomes one record: its function code and repeat count,
                ' then a puls;forsinkelse;pause triple for each Slag element. A function with
                ' three Slag therefore has 2 + 9 fields, and each Slag array must exist since its
                ' bounds are read without a Nothing check.
                For I = PubData.AFunktion.GetLowerBound(0) To PubData.AFunktion.GetUpperBound(0)
                    S = ";[" + PubData.AFunktion(I).Funktion +
                    ";" + Tal2Str(PubData.AFunktion(I).Gentagelsesantal)
                    For J = PubData.AFunktion(I).Slag.GetLowerBound(0) To PubData.AFunktion(I).Slag.GetUpperBound(0)
                        S = S & ";" & Str2Tal(PubData.AFunktion(I).Slag(J).Puls) & ";" & Str2Tal(PubData.AFunktion(I).Slag(J).Forsinkelse) & ";" & Str2Tal(PubData.AFunktion(I).Slag(J).Pause)
                    Next
                    SW.WriteLine(S & "]")
                    Tekst = Tekst & vbCrLf & S & vbCrLf
                Next
            End If

            '-----------------------------------------
            '      R  E  M  O  T  E
            '                                            
            ' *************************************** 
            ' Linie 9-17 – Signaler fra remote control        
            ' *************************************** 
            '-----------------------------------------

            If Not PubData.Remote Is Nothing Then
                ' For each remote, the record gets one field per channel number from 1 to
                ' KanalAntal, filled with the Programkode of the Kanal whose Nr matches and left
                ' empty when none does. Example: KanalAntal 3 with channels 1 and 3 gives
                ' ';[REM;type;code1;;code3]'. Two channels with the same Nr would join their codes
                ' in one field.
                For I = PubData.Remote.GetLowerBound(0) To PubData.Remote.GetUpperBound(0)
                    S = ";[REM;" + PubData.Remote(I).Remotetype
                    For J = 1 To PubData.Remote(I).KanalAntal
                        S = S & ";"
                        If Not PubData.Remote(I).Kanal Is Nothing Then
                            For K = PubData.Remote(I).Kanal.GetLowerBound(0) To PubData.Remote(I).Kanal.GetUpperBound(0)
                                ' J is an Integer and Tal2Str returns a string, so the comparison
                                ' relies on VB converting the string back to a number.
                                If J = Tal2Str(PubData.Remote(I).Kanal(K).Nr) Then
                                    S = S & PubData.Remote(I).Kanal(K).Programkode
                                End If
                            Next
                        End If
                    Next
                    S = S & "]"
                    SW.WriteLine(S)
                    Tekst = Tekst & vbCrLf & S & vbCrLf
                Next
            End If

            ' *************************************** 
            ' Linie 18 – RTC Indstilling        
            ' *************************************** 
            '-----------------------------------------
            '       R  T  C 
            '                                         
            ' *************************************** 
            ' Linie18-21 – Ur Indstilling          
            ' 
            ' *************************************** 
            '-----------------------------------------

            'Testes der for om Hovedurset er montert
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                ' RTC carries the main clock's setting, time zone and summer time values and is
                ' written only when the Ur feature is allowed.
                S = ";[RTC;" + Tal2Str(PubData.Hovedur.Indstilling) +
                    ";" + Tal2Str(PubData.Hovedur.Tidszone) +
                    ";" + Tal2Str(PubData.Hovedur.Sommertid) + "]"
                SW.WriteLine(S)
                Tekst = Tekst & vbCrLf & S & vbCrLf

            End If

            '-----------------------------------------
            '       P  Rg-S K I F T /  A F B R Y D E L S E  /  F O R S I N K E L S E       
            '                                        
            ' *************************************** 
            ' Linie 22-23 –  Forsinkelser              
            ' *************************************** 
            '-----------------------------------------
            S = ";[PB;" + Tal2Str(PubData.HW.PauseEfterProgAfbrydelse) + "]"
            ' The PB record is written unconditionally and holds only the pause after a program
            ' interruption.
            SW.WriteLine(S)
            Tekst = Tekst & vbCrLf & S & vbCrLf

            '***************************************** 
            '------------------------------------------
            '       S Æ R   S Y S T E M - H W 
            '                                        
            ' L E V E R E S   A F   F I R M A - P E R S O N A L E T ! ! !
            '
            ' *************************************** 
            ' Linie 24 – TC : Taarnur indstillinger        
            ' *************************************** 
            '-----------------------------------------
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
                ' The tower clock record and the whole strike section below share the Ur
                ' permission. TC is further limited to TaarnurFindes, and its last field goes
                ' through MSek2Hmssss rather than Tal2Str.
                If PubData.Taarnur.TaarnurFindes = True Then
                    S = ";[TC;" +
                        Tal2Str(PubData.Taarnur.StepPulslaengde) + ";" +
                        Tal2Str(PubData.Taarnur.MinPauseMellemStep) + ";" +
                        Tal2Str(PubData.Taarnur.Frekvens) + ";" +
                        MSek2Hmssss(PubData.Taarnur.MaxVentHvisUrForanRTC) + "]"
                    SW.WriteLine(S)
                    Tekst = Tekst & vbCrLf & S & vbCrLf

                End If


                '-----------------------------------------------
                '      T I M E S L A G
                '
                ' 1.   Skriver Timeslag
                ' *************************************** 
                ' Linie 25 – Timeslag på hverdage under ét              
                ' *************************************** 
                ' Linie 26 – 49 Timeslag på hverdage  				    
                ' *************************************** 
                ' Linie 25 - TSW 
                ' *************************************** 
                ' 2. Skriver TS1, TS2 og TS3
                '    TS1;KvarterSlagType;slagfoerafvigelse;kvarterfoerafvigelse;kvaterefterafvigelse;majoravigelse;antalkviterslag
                '    TS2;antalGKvarterSlag;KvarterPulsL;KvarterpauseL;minPauseKvater;TimePulsL;TimePauseL
                ' *************************************** 
                '-----------------------------------------------

                If PubData.Slag.TimeslagFindes Then
                    ' When TimeslagType is False, the single legacy TS record is written, and
                    ' otherwise the TS1, TS2 and TS3 records replace it. Both formats cover all 24
                    ' hours times 4 quarters of Slagene, so that array must have those bounds.
                    If Not PubData.DataIndhold.TimeslagType Then
                        ' The legacy record mixes KvarterSlag entries: the hour pulse and pause
                        ' come from entry 0, while the two quarter pulses and pauses come from
                        ' entries 2 and 1, in that order.
                        S = ";[TS;" + Tal2Str(PubData.Slag.KvarterSlag(0).TimePuls) + ";" +
                        Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPuls) + ";" +
                        Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPuls) + ";" +
                        Tal2Str(PubData.Slag.KvarterSlag(0).TimePause) + ";" +
                        Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPause) + ";" +
                        Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPause)
                        ' A flag follows: 1 when KvarterSlag(2) strikes exactly twice, 0 for any
                        ' other count.
                        If PubData.Slag.KvarterSlag(2).KvarterAntal = 2 Then
                            S = S + ";" + Tal2Str(1)
                            Tekst = Tekst & vbCrLf & S & vbCrLf
                        Else
                            S = S + ";" + Tal2Str(0)
                            Tekst = Tekst & vbCrLf & S & vbCrLf

                        End If
                        ' The Luger settings and the two pauses between striking and playing come
                        ' next, with the boolean passed through Boolean2Str.
                        S = S + ";" + Boolean2Str(PubData.Slag.LugerAabneUnderTimeslag) +
                    (";" + Tal2Str(PubData.Slag.LugerAabenFoerSlag)) +
                        ";" + Tal2Str(PubData.Slag.LugerLukEfterSlag) +
                        ";" + Tal2Str(PubData.Slag.PauseMlSlagSpil) +
                        ";" + Tal2Str(PubData.Slag.PauseMlSpilSlag)
                        ' Each of the 96 cells adds its strike type and one program code field.
                        ' The code is filled only for types above 1, taking ProgramkodeFoer when
                        ' it is set and ProgramkodeEfter otherwise, so a cell of type 0 or 1
                        ' leaves the field empty.
                        For I = 0 To 23
                            For J = 0 To 3
                                S = S & ";" & Tal2Str(PubData.Slag.Slagene(I, J).Slagtype) & ";"
                                If PubData.Slag.Slagene(I, J).Slagtype > 1 Then
                                    If Not PubData.Slag.Slagene(I, J).ProgramkodeFoer = "" Then
                                        S = S & PubData.Slag.Slagene(I, J).ProgramkodeFoer
                                    Else
                                        S = S & PubData.Slag.Slagene(I, J).ProgramkodeEfter
                                    End If
                                End If
                            Next
                        Next
                        ' The closing ']' is added only at write time, so the copy in Tekst lacks
                        ' it.
                        SW.WriteLine(S & "]")
                        Tekst = Tekst & vbCrLf & S & vbCrLf
                    Else
                        ' TS1 holds the quarter strike type together with the Luger and pause
                        ' settings that the legacy record carried inline.
                        S = ";[TS1;" +
                            Tal2Str(PubData.Slag.KvarterSlagType) + ";" +
                            Boolean2Str(PubData.Slag.LugerAabneUnderTimeslag) + ";" +
                            Tal2Str(PubData.Slag.LugerAabenFoerSlag) + ";" +
                            Tal2Str(PubData.Slag.LugerLukEfterSlag) + ";" +
                            Tal2Str(PubData.Slag.PauseMlSlagSpil) + ";" +
                            Tal2Str(PubData.Slag.PauseMlSpilSlag)
                        SW.WriteLine(S & "]")
                        Tekst = Tekst & vbCrLf & S & vbCrLf

                        S = ";[TS2"
                        ' TS2 always has four groups of seven values, one for each KvarterSlag
                        ' entry 0 to 3, so that array needs at least four entries.
                        For I = 0 To 3
                            S = S & ";" & Tal2Str(PubData.Slag.KvarterSlag(I).KvarterAntal) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).KvarterPuls) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).KvarterPause) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).PauseMlKvarterTime) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).TimeType) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).TimePuls) &
                          ";" & Tal2Str(PubData.Slag.KvarterSlag(I).TimePause)
                        Next
                        SW.WriteLine(S & "]")
                        Tekst = Tekst & vbCrLf & S & vbCrLf

                        S = ";[TS3"
                        ' TS3 writes both program codes for every cell regardless of strike type,
                        ' giving 96 triples of type, before code and after code.
                        For I = 0 To 23
                            For J = 0 To 3
                                S = S & ";" & Tal2Str(PubData.Slag.Slagene(I, J).Slagtype) & ";" & PubData.Slag.Slagene(I, J).ProgramkodeFoer & ";" & PubData.Slag.Slagene(I, J).ProgramkodeEfter
                            Next
                        Next
                        SW.WriteLine(S & "]")
                        Tekst = Tekst & vbCrLf & S & vbCrLf
                    End If
                End If
            End If

            '-----------------------------------------
            '      F U N K T I O N S N A V N E
            '                                            
            '
            ' *************************************** 
            ' Linie 50 - MAP
            ' *************************************** 
            '-----------------------------------------
            If Not PubData.Funktionsnavn Is Nothing Then
                ' Each function name becomes a MAP record listing its outputs as two-digit
                ' numbers, so output 7 is written as '07'.
                For I = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)

                    Program = PubData.Funktionsnavn(I).Funktion
                    ' In the legacy strike format, some names are remapped. H00 becomes H1 with
                    ' its second output, H15 becomes H4 with its first output and H30 becomes H2
                    ' with its first output, while H45 is not written at all. Other names list all
                    ' their outputs.
                    If Not PubData.DataIndhold.TimeslagType Then
                        Select Case Program
                            Case "H00"

                                S = ";[MAP;H1;" & Format(PubData.Funktionsnavn(I).Udgang(1), "00")
                                SW.WriteLine(S & "]")
                                Tekst = Tekst & vbCrLf & S & vbCrLf

                            Case "H15"

                                S = ";[MAP;H4;" & Format(PubData.Funktionsnavn(I).Udgang(0), "00")
                                SW.WriteLine(S & "]")
                                Tekst = Tekst & vbCrLf & S & vbCrLf

                            Case "H30"

                                S = ";[MAP;H2;" & Format(PubData.Funktionsnavn(I).Udgang(0), "00")
                                SW.WriteLine(S & "]")
                                Tekst = Tekst & vbCrLf & S & vbCrLf

                            ' The empty case is what makes H45 produce no MAP record.
                            Case "H45"
                            Case Else
                                ' Kontrollerer funktionsnavnet og udgangen.
                                If PubData.Funktionsnavn(I).Udgang.GetLength(0) > 0 Then
                                    S = ";[MAP;" & PubData.Funktionsnavn(I).Funktion
                                    For J = PubData.Funktionsnavn(I).Udgang.GetLowerBound(0) To PubData.Funktionsnavn(I).Udgang.GetUpperBound(0)
                                        S = S & ";" & Format(PubData.Funktionsnavn(I).Udgang(J), "00")
                                        ' Knap KT injected in Melnovik file not acceptable in firmware 11.17.7 and below
                                        If Not ErDP2000VersionOK(PubAktuelDP2000.FirmwareVersion, "11.17.8") Then
                                            ' On firmware older than 11.17.8, a function whose
                                            ' name starts with A leaves the loop after its first
                                            ' output, so its record carries exactly one output.
                                            If Mid(PubData.Funktionsnavn(I).Funktion, 1, 1) = "A" Then
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    SW.WriteLine(S & "]")
                                    Tekst = Tekst & vbCrLf & S & vbCrLf
                                End If

                        End Select
                    ElseIf PubData.Funktionsnavn(I).Udgang.GetLength(0) > 0 Then
                        ' The newer strike format applies the same output listing and the same
                        ' firmware cutoff to every name, H00 to H45 included, with no remapping.
                        S = ";[MAP;" & PubData.Funktionsnavn(I).Funktion
                        For J = PubData.Funktionsnavn(I).Udgang.GetLowerBound(0) To PubData.Funktionsnavn(I).Udgang.GetUpperBound(0)
                            S = S & ";" & Format(PubData.Funktionsnavn(I).Udgang(J), "00")
                            ' Knap KT injected in Melnovik file not acceptable in firmware 11.17.7 and below
                            If Not ErDP2000VersionOK(PubAktuelDP2000.FirmwareVersion, "11.17.8") Then
                                If Mid(PubData.Funktionsnavn(I).Funktion, 1, 1) = "A" Then
                                    Exit For
                                End If
                            End If
                        Next
                        SW.WriteLine(S & "]")
                        Tekst = Tekst & vbCrLf & S & vbCrLf
                    End If
                Next
            End If
            ' *************************************** 
            ' Funktioner RINGEPROGRAM  Linie 50 - 99
            ' op til 50 pgm 
            ' *************************************** 
            '-----------------------------------------------
            '      P G M   R I N G E P R O G R A M M E R
            '
            ' *************************************** 
            ' Linie 100 - 399 og 100 – 472  RINGE
            ' *************************************** 
            ' Linie 500 - 506- KLOKKESPIL
            ' *************************************** 
            '-----------------------------------------------

            '"[PGM;000;A01;000.0;F27;000.0]"
            If Not PubData.Ringeprogram Is Nothing Then
                ' Each Ringeprogram becomes a PGM record: the program code followed by
                ' function;start;duration triples, both times passed through MSek2Hmssss and then
                ' FjernNuller. An entry with no ProgramFunktion gives a record with the code
                ' alone.
                For I = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                    S = ";[PGM;" + PubData.Ringeprogram(I).Programkode
                    If Not PubData.Ringeprogram(I).ProgramFunktion Is Nothing Then
                        For J = (PubData.Ringeprogram(I).ProgramFunktion.GetLowerBound(0)) To (PubData.Ringeprogram(I).ProgramFunktion.GetUpperBound(0))
                            S = S & ";" & PubData.Ringeprogram(I).ProgramFunktion(J).Funktion & ";"
                            S = S + FjernNuller(MSek2Hmssss(PubData.Ringeprogram(I).ProgramFunktion(J).RelativStarttid)) +
                            ";" + FjernNuller(MSek2Hmssss(PubData.Ringeprogram(I).ProgramFunktion(J).Varighed))
                        Next
                    End If
                    S = S + "]"
                    SW.WriteLine(S)
                    Tekst = Tekst & vbCrLf & S & vbCrLf
                Next
            End If

            ' *************************************** 
            ' Linie 500-506 – Klokkespil : HU startHU, slutC
            ' *************************************** 
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
                ' Carillon programs share the PGM tag with the ringing programs and are written
                ' only when the Klokkespil feature is allowed.
                If PubData.Klokkespil IsNot Nothing Then
                    For I = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                        S = ";[PGM;" + PubData.Klokkespil(I).Programkode
                        ' When LugeAabning is set, an HO entry with an empty time opens the Luger
                        ' first. LugeSum, taken from GetLugeAabningstid, is added to every
                        ' function's start so playing begins after the opening time; without it
                        ' the shift is 0.
                        If PubData.Klokkespil(I).LugeAabning Then
                            LugeSum = PubData.GetLugeAabningstid()
                            S = S & ";HO;;"
                        Else
                            LugeSum = 0
                        End If
                        ' LugeStart defaults to the opening time, so with no functions the HC
                        ' entry closes at the moment the opening ends.
                        LugeStart = LugeSum
                        If Not PubData.Klokkespil(I).KlokkespilFunktion Is Nothing Then
                            For J = PubData.Klokkespil(I).KlokkespilFunktion.GetLowerBound(0) To PubData.Klokkespil(I).KlokkespilFunktion.GetUpperBound(0)
                                S = S & ";" & PubData.Klokkespil(I).KlokkespilFunktion(J).Funktion & ";"
                                ' Each function adds its name and shifted start, followed by an
                                ' empty duration field. Example: LugeSum 3000 and a start of 1000
                                ' write the MSek2Hmssss form of 4000.
                                S = S + FjernNuller(MSek2Hmssss(PubData.Klokkespil(I).KlokkespilFunktion(J).RelativStarttid + LugeSum)) + ";"
                                ' LugeStart is overwritten on each pass, so after the loop it
                                ' holds the end of the last function in array order: LugeSum plus
                                ' its start plus VarighedBeregnet. For example, 3000 + 1000 + 5000
                                ' gives 9000 for HC.
                                LugeStart = LugeSum + PubData.Klokkespil(I).KlokkespilFunktion(J).RelativStarttid + PubData.Klokkespil(I).KlokkespilFunktion(J).VarighedBeregnet
                            Next
                        End If
                        ' HC closes the Luger at LugeStart only when this program opened them with
                        ' HO.
                        If PubData.Klokkespil(I).LugeAabning Then
                            S = S & ";HC;" + FjernNuller(MSek2Hmssss(LugeStart)) + ";"
                        Else
                            LugeSum = 0
                        End If
                        S = S + "]"
                        SW.WriteLine(S)
                        Tekst = Tekst & vbCrLf & S & vbCrLf

                    Next
                End If
            End If

            '-----------------------------------------------
            '      F A S T E   U G E P R O G R A M M E R
            '
            ' *************************************** 
            ' Linie 600-685 - WCP 
            ' *************************************** 
            '-----------------------------------------------

            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True) Then
                If Not PubData.FasteUgeProgrammer Is Nothing Then
                    ' WCP records give weekday, time and program code for each fixed weekly
                    ' program. With FastUgeMedPeriode set, the month-day bounds follow,
                    ' left-padded with zeros to four digits, so 315 becomes '0315'.
                    For I = PubData.FasteUgeProgrammer.GetLowerBound(0) To PubData.FasteUgeProgrammer.GetUpperBound(0)
                        S = ";[WCP;" + Tal2Str(PubData.FasteUgeProgrammer(I).Ugedag) +
                        ";" + Time2FilStr(PubData.FasteUgeProgrammer(I).Tid) +
                        ";" + PubData.FasteUgeProgrammer(I).Programkode
                        If PubData.DataIndhold.FastUgeMedPeriode Then
                            S = S & ";" & Tal2Str(PubData.FasteUgeProgrammer(I).MaanedDagFra).PadLeft(4, "0"c) & ";" & Tal2Str(PubData.FasteUgeProgrammer(I).MaanedDagTil).PadLeft(4, "0"c)
                        End If
                        S = S & "]"
                        SW.WriteLine(S)
                        Tekst = Tekst & vbCrLf & S & vbCrLf
                    Next
                End If

                ' *************************************** 
                ' KALENDER
                ' *************************************** 
                '-----------------------------------------------

                If PubData.AntalMdr.TilDP2000 > 0 Then
                    ' DanKalenderTabel fills PubKalenderTabelDato and PubKalenderTabelPgmnr for
                    ' today up to today plus AntalMdr.TilDP2000 months. The two arrays are read
                    ' with the same index.
                    DanKalenderTabel(HentNu.Date, HentNu.Date.AddMonths(PubData.AntalMdr.TilDP2000))
                    If PubKalenderTabelDato.GetLength(0) > 0 Then
                        For I = PubKalenderTabelDato.GetLowerBound(0) To PubKalenderTabelDato.GetUpperBound(0)
                            ' Entries of Kalendertype E are skipped, and every other date becomes
                            ' a CP record with its program code.
                            If Not (PubKalenderTabelPgmnr(I).Kalendertype = "E") Then
                                S = ";[CP;" + Date2FilStr(PubKalenderTabelDato(I)) + ";" + PubKalenderTabelPgmnr(I).Programkode + "]"
                                SW.WriteLine(S)
                            End If
                        Next
                    End If
                    ' SidsteKalDatoUpload takes the last date in the table even when that entry is
                    ' of type E and was not written. With zero or fewer months to upload, it is
                    ' reset to PubMinDate.
                    If PubKalenderTabelDato.GetLength(0) > 0 Then PubAktuelleDatoer.SidsteKalDatoUpload = PubKalenderTabelDato(PubKalenderTabelDato.GetUpperBound(0))
                Else
                    PubAktuelleDatoer.SidsteKalDatoUpload = PubMinDate
                End If

            End If

            ' Closing flushes the buffered records, so the file is complete only after this call.
            SW.Close()

        Catch ex As Exception
            ' The partial Tekst and the program code that was executing go to the log under the
            ' same number 1015 that the error dialog then shows.
            Skrivlog(1015, "I", Tekst, "", "", "", "")
            Skrivlog(1015, "I", "Executing program code: " & PubAktuelStatus.AktuelProgramkode, "", "", "", "")
            ' Skriv Fejl stopper Melnovik, derfor er der logget inden
            SkrivFejl(1015, "E", My.Resources.medd1015 + vbCrLf + My.Resources.medd1015a + vbCrLf + vbCrLf + "Executing program code: " & PubAktuelStatus.AktuelProgramkode + vbCrLf + vbCrLf + My.Resources.medd1015c + vbCrLf + vbCrLf + vbCrLf + PubSystemfejlMedd,
                      Err.Number, Err.Description, "")
            ' The log form is hidden if it is already visible and otherwise shown modally. The End
            ' statement after it then terminates the whole application.
            If frmVisLog.Visible Then
                frmVisLog.Visible = False
            Else
                frmVisLog.ShowDialog()
            End If
            End

            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Strips leading '0' characters and returns the rest from the first other character. Examples:
    ''' '005.2' becomes '5.2' and '000.0' becomes '.0', while a string of only zeros, or an empty
    ''' one, gives ''.
    ''' </summary>
    Public Function FjernNuller(S As String) As String

        Dim I As Integer
        Dim L As Integer

        L = Len(S)
        For I = 1 To L
            ' Mid is 1-based, so Mid(S, I) returns everything from the first non-zero character to
            ' the end.
            If Mid(S, I, 1) <> "0" Then
                Return Mid(S, I)
            End If
        Next

        Return ""

    End Function


End Module
