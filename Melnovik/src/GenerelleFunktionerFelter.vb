Imports System.Globalization

''' <summary>
''' Felter: omformning mellem tekst, tal, datoer og tider, formatering og kontrol af indtastede
''' felter, registrering af rettelser, kalendertabellen og passwords.
''' </summary>
Module GenerelleFunktionerFelter

#Region "Tekst, tal og boolean"

    ''' <summary>Tal fra tekst; tom eller ikke-numerisk tekst giver 0, fx "0012" giver 12.</summary>
    Public Function Str2Tal(Tekst As String) As Integer
        If Tekst Is Nothing Then Return 0
        Try
            Return CInt(Fix(Val(Tekst)))
        Catch ex As OverflowException
            Return 0
        End Try
    End Function

    Public Function Tal2Str(Tal As Double) As String
        Return CStr(Tal)
    End Function

    ''' <summary>Tekst fra et felt: Nothing bliver "", og mellemrum i enderne fjernes.</summary>
    Public Function Str2ValidStr(Tekst As String) As String
        If Tekst Is Nothing Then Return ""
        Return Trim(Tekst)
    End Function

    ''' <summary>
    ''' Tekst som felt i en kommasepareret linie: i anførselstegn, og indre anførselstegn
    ''' fordobles, så TextFieldParser læser den tilbage uændret.
    ''' </summary>
    Public Function Str2Delstr(Tekst As String) As String
        If Tekst Is Nothing Then Tekst = ""
        Return Chr(34) & Replace(Tekst, Chr(34), Chr(34) & Chr(34)) & Chr(34)
    End Function

    Public Function Str2Boolean(Tekst As String) As Boolean
        Select Case UCase(Str2ValidStr(Tekst))
            Case "1", "-1", "TRUE", "Y", "J"
                Return True
        End Select
        Return False
    End Function

    Public Function Boolean2Str(Vaerdi As Boolean) As String
        If Vaerdi Then Return "1"
        Return "0"
    End Function

    Public Function Boolean2Cbo(Vaerdi As Boolean) As String
        If Vaerdi Then Return My.Resources.genJa
        Return My.Resources.genNej
    End Function

    Public Function Cbo2Boolean(Tekst As String) As Boolean
        Return Tekst = My.Resources.genJa
    End Function

    ''' <summary>True når teksten har mindst ét tegn, og alle er cifrene 0-9.</summary>
    Public Function IsCifre(Tekst As String) As Boolean
        If Tekst Is Nothing OrElse Tekst = "" Then Return False
        For Each Tegn As Char In Tekst
            If Tegn < "0"c Or Tegn > "9"c Then Return False
        Next
        Return True
    End Function

    Public Function Max(Tal1 As Integer, Tal2 As Integer) As Integer
        If Tal1 > Tal2 Then Return Tal1
        Return Tal2
    End Function

    Public Function Min(Tal1 As Integer, Tal2 As Integer) As Integer
        If Tal1 < Tal2 Then Return Tal1
        Return Tal2
    End Function

#End Region

#Region "Datoer og tider"

    Public Function HentNu() As Date
        Return Now
    End Function

    Public Function HentNuUTC() As Date
        Return Date.UtcNow
    End Function

    ''' <summary>yyyyMMddHHmmssfff: filnavne, Melnovik.dat og CP-linier i DP2000.dat.</summary>
    Public Function Date2FilStr(Dato As Date) As String
        Return Dato.ToString("yyyyMMddHHmmssfff", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>yyyyMMddHHmmss: tidspunkter til og fra DP2000.</summary>
    Public Function DateTime2Str(Dato As Date) As String
        Return Dato.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>yyyyMMdd, som sorterer i datoorden.</summary>
    Public Function Date2Str(Dato As Date) As String
        Return Dato.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>HHmmssfff: klokkeslættet i WCP-linier i DP2000.dat.</summary>
    Public Function Time2FilStr(Tid As Date) As String
        Return Tid.ToString("HHmmssfff", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Læser Date2FilStr-, DateTime2Str- og Date2Str-formen. Tom tekst giver Date.MinValue, anden
    ''' tekst giver FormatException.
    ''' </summary>
    Public Function Str2Date(Tekst As String) As Date
        Tekst = Str2ValidStr(Tekst)
        If Tekst = "" Then Return Date.MinValue
        Return Date.ParseExact(Tekst, {"yyyyMMddHHmmssfff", "yyyyMMddHHmmss", "yyyyMMdd"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
    End Function

    ''' <summary>
    ''' Datoen i en tekst vist med PubShortDatePattern. Ugyldig tekst giver dagen før PubMinDate.
    ''' </summary>
    Public Function DatoVaerdi(Tekst As String) As Date
        Dim Dato As Date
        If Date.TryParseExact(Str2ValidStr(Tekst), PubShortDatePattern, CultureInfo.InvariantCulture, DateTimeStyles.None, Dato) Then
            Return Dato
        End If
        Return PubMinDate.AddDays(-1)
    End Function

    Public Function Dato2ShortDateString(Dato As Date) As String
        Return Dato.ToString(PubShortDatePattern, CultureInfo.InvariantCulture)
    End Function

    Public Function Dato2LongTimeString(Dato As Date) As String
        Return Dato.ToString(PubLongTimePattern, CultureInfo.InvariantCulture)
    End Function

    Public Function Dato2ShortTimeString(Dato As Date) As String
        Return Dato.ToString(PubShortTimePattern, CultureInfo.InvariantCulture)
    End Function

    Public Function Dato2LongDateTimeString(Dato As Date) As String
        Return Dato2ShortDateString(Dato) & " " & Dato2LongTimeString(Dato)
    End Function

    Public Function Dato2ShortmonthString(Dato As Date) As String
        Return Dato.ToString(PubShortMonthPattern, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Sekunder som tallet ttmmss, fx 3725 giver 10205.</summary>
    Public Function Sek2Hms(Sek As Integer) As Integer
        Return (Sek \ 3600) * 10000 + ((Sek \ 60) Mod 60) * 100 + Sek Mod 60
    End Function

    ''' <summary>Tallet ttmmss vist som tt:mm:ss, fx 10205 giver "01:02:05".</summary>
    Public Function Tal2Hms(Tal As Integer) As String
        Return Format(Tal \ 10000, "00") & PubTimeSeparator & Format((Tal \ 100) Mod 100, "00") & PubTimeSeparator & Format(Tal Mod 100, "00")
    End Function

    ''' <summary>Millisekunder vist som tt:mm:ss; påbegyndte sekunder tælles ikke med.</summary>
    Public Function MSek2HmsEdit(MSek As Long) As String
        Return Tal2Hms(Sek2Hms(CInt(MSek \ 1000)))
    End Function

    ''' <summary>Millisekunder vist som tt:mm:ss og millisekunderne efter decimaltegnet.</summary>
    Public Function MSek2HmssssEdit(MSek As Long) As String
        Return MSek2HmsEdit(MSek) & PubNumberDecimalSeparator & Format(MSek Mod 1000, "000")
    End Function

    ''' <summary>Millisekunder som ttmmssfff til DP2000.dat, fx 90500 giver "000130500".</summary>
    Public Function MSek2Hmssss(MSek As Long) As String
        Return Format(Sek2Hms(CInt(MSek \ 1000)), "000000") & Format(MSek Mod 1000, "000")
    End Function

    ''' <summary>Måned*100+dag vist som dag-måned, eller måned-dag med datoformat 1.</summary>
    Public Function MaanedDag2String(MaanedDag As Integer) As String
        If PubData.DatoTidFormat = 1 Then
            Return Format(MaanedDag \ 100, "00") & PubDateSeparator & Format(MaanedDag Mod 100, "00")
        End If
        Return Format(MaanedDag Mod 100, "00") & PubDateSeparator & Format(MaanedDag \ 100, "00")
    End Function

    ''' <summary>Den modsatte vej af MaanedDag2String, fx "31-12" giver 1231. Ugyldig tekst giver 0.</summary>
    Public Function DagMaanedString2Tal(Tekst As String) As Integer
        Dim Dele() As String = Split(Str2ValidStr(Tekst), PubDateSeparator)
        If Dele.Length <> 2 OrElse Not IsCifre(Dele(0)) OrElse Not IsCifre(Dele(1)) Then Return 0
        If PubData.DatoTidFormat = 1 Then Return Str2Tal(Dele(0)) * 100 + Str2Tal(Dele(1))
        Return Str2Tal(Dele(1)) * 100 + Str2Tal(Dele(0))
    End Function

    Public Function Tal2MMDD(Tal As Integer) As String
        Return Format(Tal, "0000")
    End Function

    ''' <summary>Ugedagens nummer ud fra navnet, søndag 0. -1 hvis navnet er ukendt.</summary>
    Public Function Ugedag2Nr(Ugedag As String) As Integer
        Dim Nr As Integer = Array.IndexOf(PubDagnavneCurrentCulture, Ugedag)
        If Nr < 0 Then Nr = Array.IndexOf(PubDagnavne, Ugedag)
        Return Nr
    End Function

#End Region

#Region "Tekster til koder"

    ''' <summary>
    ''' Timeslagets type: 0 og 3-22 er et fast antal slag (0-20), 1 og 2 har hver sin tekst.
    ''' </summary>
    Public Function Timetype2tekst(TimeType As Integer) As String
        Select Case TimeType
            Case 0
                Return "0"
            Case 1
                Return My.Resources.slagTimeslagType1
            Case 2
                Return My.Resources.slagTimeslagType2
            Case 3 To 22
                Return Tal2Str(TimeType - 2)
        End Select
        Return My.Resources.gentekstUkendt
    End Function

    Public Function Slagtype2cbo(Slagtype As Integer) As String
        Select Case Slagtype
            Case 0
                Return My.Resources.genSlagtype0
            Case 1
                Return My.Resources.genSlagtype1
            Case 2
                Return My.Resources.genSlagtype2
            Case 3
                Return My.Resources.genSlagtype3
            Case 4
                Return My.Resources.genSlagtype4
            Case 5
                Return My.Resources.genSlagtype5
        End Select
        Return My.Resources.gentekstUkendt
    End Function

    ''' <summary>
    ''' Antal dage for den forskydelige dag med navnet. Et navn der ikke findes, læses som tal,
    ''' så Antal2Forskydeligdag's reserve går begge veje.
    ''' </summary>
    Public Function Forskydeligdag2Antal(Navn As String) As Integer
        If PubData.ForskydeligDag IsNot Nothing Then
            For Each Dag As StructForskydeligDag In PubData.ForskydeligDag
                If Dag.Navn = Navn Then Return Dag.AntalDage
            Next
        End If
        Return Str2Tal(Navn)
    End Function

    ''' <summary>Navnet på den forskydelige dag, ellers antallet som tekst.</summary>
    Public Function Antal2Forskydeligdag(AntalDage As Integer) As String
        If PubData.ForskydeligDag IsNot Nothing Then
            For Each Dag As StructForskydeligDag In PubData.ForskydeligDag
                If Dag.AntalDage = AntalDage Then Return Dag.Navn
            Next
        End If
        Return Tal2Str(AntalDage)
    End Function

    ''' <summary>
    ''' E faste ugeprogrammer, U ugeprogrammer, D faste datoer, F forskydelige datoer, K konkrete
    ''' datoer.
    ''' </summary>
    Public Function KalendertypeNavn(Kalendertype As String, Ental As Boolean) As String
        If Ental Then
            Select Case Kalendertype
                Case "D" : Return My.Resources.genKalendertypeEntalD
                Case "E" : Return My.Resources.genKalendertypeEntalE
                Case "F" : Return My.Resources.genKalendertypeEntalF
                Case "K" : Return My.Resources.genKalendertypeEntalK
                Case "U" : Return My.Resources.genKalendertypeEntalU
            End Select
            Return My.Resources.genKalendertypeEntalUkendt
        End If
        Select Case Kalendertype
            Case "D" : Return My.Resources.genkalendertypeFlertalD
            Case "E" : Return My.Resources.genKalendertypeFlertalE
            Case "F" : Return My.Resources.genKalendertypeFlertalF
            Case "K" : Return My.Resources.genKalendertypeFlertalK
            Case "U" : Return My.Resources.genKalendertypeFlertalU
        End Select
        Return My.Resources.genKalendertypeFlertalUkendt
    End Function

#End Region

#Region "Formatering af indtastning"

    Public Function FormatInputString(Tekst As String) As String
        Return Str2ValidStr(Tekst)
    End Function

    ''' <summary>
    ''' Et tal skrives pænt, fx "007" som "7". Tekst der ikke er et tal, gives tilbage som den er,
    ''' så IsValidTal kan melde fejlen.
    ''' </summary>
    Public Function FormatInputTal(Tekst As String, Decimaler As Integer) As String
        Dim Heltal As Long
        Dim Tal As Double
        Tekst = FormatInputString(Tekst)
        If Decimaler = 0 Then
            If Long.TryParse(Tekst, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, Heltal) Then Return Heltal.ToString(CultureInfo.InvariantCulture)
        ElseIf Double.TryParse(Tekst, NumberStyles.Float, CultureInfo.CurrentCulture, Tal) Then
            Return Tal.ToString("F" & Decimaler, CultureInfo.CurrentCulture)
        End If
        Return Tekst
    End Function

    ''' <summary>Delene af en indtastning adskilt af mellemrum, punktum, komma, kolon, / eller -.</summary>
    Private Function Indtastningsdele(Tekst As String) As String()
        Return Tekst.Split({" "c, "."c, ","c, ":"c, "/"c, "-"c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Dato i PubShortDatePattern, fx "1.2.24" og "01022024" som "01-02-2024". Tekst der ikke er en
    ''' dato, gives tilbage som den er.
    ''' </summary>
    Public Function FormatInputDato(Tekst As String) As String
        Dim Dele() As String
        Dim AarFoerst As Boolean = PubShortDatePattern.StartsWith("y")
        Dim Aar As Integer
        Tekst = FormatInputString(Tekst)
        Dele = Indtastningsdele(Tekst)
        If Dele.Length = 1 AndAlso IsCifre(Dele(0)) Then
            Select Case Len(Dele(0))
                Case 8
                    If AarFoerst Then Dele = {Mid(Dele(0), 1, 4), Mid(Dele(0), 5, 2), Mid(Dele(0), 7, 2)} Else Dele = {Mid(Dele(0), 1, 2), Mid(Dele(0), 3, 2), Mid(Dele(0), 5, 4)}
                Case 6
                    Dele = {Mid(Dele(0), 1, 2), Mid(Dele(0), 3, 2), Mid(Dele(0), 5, 2)}
            End Select
        End If
        If Dele.Length <> 3 OrElse Not (IsCifre(Dele(0)) And IsCifre(Dele(1)) And IsCifre(Dele(2))) Then Return Tekst
        Try
            If AarFoerst Then
                Aar = Str2Tal(Dele(0))
                If Aar < 100 Then Aar += 2000
                Return Dato2ShortDateString(New Date(Aar, Str2Tal(Dele(1)), Str2Tal(Dele(2))))
            End If
            Aar = Str2Tal(Dele(2))
            If Aar < 100 Then Aar += 2000
            Return Dato2ShortDateString(New Date(Aar, Str2Tal(Dele(1)), Str2Tal(Dele(0))))
        Catch ex As ArgumentOutOfRangeException
            Return Tekst
        End Try
    End Function

    ''' <summary>
    ''' Klokkeslæt som tt:mm:ss, fx "7.45" og "0745" som "07:45:00". Tekst der ikke er tal, gives
    ''' tilbage som den er.
    ''' </summary>
    Public Function FormatInputHms(Tekst As String) As String
        Dim Dele() As String
        Tekst = FormatInputString(Tekst)
        Dele = Indtastningsdele(Tekst)
        If Dele.Length = 1 AndAlso IsCifre(Dele(0)) AndAlso Len(Dele(0)) > 2 Then
            ' Kun cifre: ttmm eller ttmmss, evt. uden foranstillet nul
            If Len(Dele(0)) Mod 2 = 1 Then Dele(0) = "0" & Dele(0)
            Dele = {Mid(Dele(0), 1, 2), Mid(Dele(0), 3, 2), Mid(Dele(0), 5, 2)}
            If Dele(2) = "" Then Dele(2) = "0"
        End If
        If Dele.Length < 1 OrElse Dele.Length > 3 Then Return Tekst
        For Each Del As String In Dele
            If Not IsCifre(Del) OrElse Len(Del) > 2 Then Return Tekst
        Next
        ReDim Preserve Dele(2)
        Return Format(Str2Tal(Dele(0)), "00") & PubTimeSeparator & Format(Str2Tal(Dele(1)), "00") & PubTimeSeparator & Format(Str2Tal(Dele(2)), "00")
    End Function

    ''' <summary>
    ''' Dag og måned som dd-MM, eller MM-dd med datoformat 1, fx "1.5" som "01-05". Tekst der ikke
    ''' er to tal, gives tilbage som den er.
    ''' </summary>
    Public Function FormatInputDagMaaned(Tekst As String) As String
        Dim Dele() As String
        Tekst = FormatInputString(Tekst)
        Dele = Indtastningsdele(Tekst)
        If Dele.Length = 1 AndAlso IsCifre(Dele(0)) AndAlso Len(Dele(0)) = 4 Then Dele = {Mid(Dele(0), 1, 2), Mid(Dele(0), 3, 2)}
        If Dele.Length <> 2 OrElse Not (IsCifre(Dele(0)) And IsCifre(Dele(1))) OrElse Len(Dele(0)) > 2 OrElse Len(Dele(1)) > 2 Then Return Tekst
        Return Format(Str2Tal(Dele(0)), "00") & PubDateSeparator & Format(Str2Tal(Dele(1)), "00")
    End Function

#End Region

#Region "Kontrol af indtastning"

    ' Hver kontrol viser sin meddelelse med feltets navn som {0}, og returnerer om feltet er i orden.

    Public Function IsValidTal(Tekst As String, Decimaler As Integer, MinVaerdi As Double, MaxVaerdi As Double, Feltnavn As String) As Boolean
        Dim Heltal As Long
        Dim Tal As Double
        Dim Decimalpos As Integer
        Tekst = Str2ValidStr(Tekst)
        If Decimaler = 0 Then
            If Not Long.TryParse(Tekst, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, Heltal) Then
                SkrivFejl(1, "N", My.Resources.medd0001, Feltnavn, Tal2Str(Decimaler))
                Return False
            End If
            Tal = Heltal
        Else
            Decimalpos = InStr(Tekst, PubNumberDecimalSeparator)
            If Not Double.TryParse(Tekst, NumberStyles.Float, CultureInfo.CurrentCulture, Tal) OrElse
                (Decimalpos > 0 AndAlso Len(Tekst) - Decimalpos > Decimaler) Then
                SkrivFejl(1, "N", My.Resources.medd0001, Feltnavn, Tal2Str(Decimaler))
                Return False
            End If
        End If
        If Tal < MinVaerdi Or Tal > MaxVaerdi Then
            SkrivFejl(2, "N", My.Resources.medd0002, Feltnavn, Tal2Str(MinVaerdi), Tal2Str(MaxVaerdi))
            Return False
        End If
        Return True
    End Function

    ''' <summary>En dato i PubShortDatePattern mellem PubMinDate og PubMaxDate.</summary>
    Public Function IsValidDato(Tekst As String, Feltnavn As String) As Boolean
        Dim Dato As Date = DatoVaerdi(Tekst)
        If Dato < PubMinDate.Date Or Dato > PubMaxDate Then
            SkrivFejl(4, "N", My.Resources.medd0004, Feltnavn, Dato2ShortDateString(PubMinDate), Dato2ShortDateString(PubMaxDate))
            Return False
        End If
        Return True
    End Function

    ''' <summary>Et klokkeslæt tt:mm:ss, som FormatInputHms giver det.</summary>
    Public Function IsValidHms(Tekst As String, Feltnavn As String) As Boolean
        Dim Dele() As String = Split(Str2ValidStr(Tekst), PubTimeSeparator)
        Dim OK As Boolean = Dele.Length = 3
        If OK Then
            For Each Del As String In Dele
                If Len(Del) <> 2 OrElse Not IsCifre(Del) Then OK = False
            Next
        End If
        If OK Then OK = Str2Tal(Dele(0)) < 24 And Str2Tal(Dele(1)) < 60 And Str2Tal(Dele(2)) < 60
        If Not OK Then SkrivFejl(5, "N", My.Resources.medd0005, Feltnavn)
        Return OK
    End Function

    ''' <summary>En dag og måned som FormatInputDagMaaned giver dem; 29. februar er gyldig.</summary>
    Public Function IsValidDagMaaned(Tekst As String, Feltnavn As String) As Boolean
        Dim MaanedDag As Integer = DagMaanedString2Tal(Tekst)
        Dim Maaned As Integer = MaanedDag \ 100
        Dim Dag As Integer = MaanedDag Mod 100
        If Len(Str2ValidStr(Tekst)) <> 5 OrElse Maaned < 1 OrElse Maaned > 12 OrElse Dag < 1 OrElse Dag > Date.DaysInMonth(2000, Maaned) Then
            SkrivFejl(6, "N", My.Resources.medd0006, Feltnavn)
            Return False
        End If
        Return True
    End Function

    Public Function IsValidStreng(Tekst As String, MinLaengde As Integer, MaxLaengde As Integer, Feltnavn As String) As Boolean
        If Len(Tekst) < MinLaengde Or Len(Tekst) > MaxLaengde Then
            SkrivFejl(7, "N", My.Resources.medd0007, Feltnavn, Tal2Str(MinLaengde), Tal2Str(MaxLaengde))
            Return False
        End If
        Return True
    End Function

    ''' <summary>En kode af bogstaverne A-Z og cifre, med en længde mellem grænserne.</summary>
    Public Function IsValidKode(Tekst As String, MinLaengde As Integer, MaxLaengde As Integer, Feltnavn As String) As Boolean
        Dim OK As Boolean = Len(Tekst) >= MinLaengde And Len(Tekst) <= MaxLaengde
        If OK Then
            For Each Tegn As Char In UCase(Tekst)
                If Not ((Tegn >= "0"c And Tegn <= "9"c) Or (Tegn >= "A"c And Tegn <= "Z"c)) Then OK = False
            Next
        End If
        If Not OK Then SkrivFejl(9, "N", My.Resources.medd0009, Feltnavn, Tal2Str(MinLaengde), Tal2Str(MaxLaengde))
        Return OK
    End Function

    ''' <summary>Der skal være valgt noget i comboboksen.</summary>
    Public Function IsudfyldtCbo(Tekst As String, Feltnavn As String) As Boolean
        If Str2ValidStr(Tekst) = "" Then
            SkrivFejl(10, "N", My.Resources.medd0010, Feltnavn)
            Return False
        End If
        Return True
    End Function

#End Region

#Region "Rettelser"

    ''' <summary>
    ''' Registrerer en rettelse af konfigurationen. Forhandler og højere retter forhandlerens dato,
    ''' andre brugerens, og online bliver substatus KonfigRettet. Niveau -1 er programmets egne
    ''' ændringer (overførsel, indlæsning fra DP2000, fil eller model): de noteres kun som rettelse.
    ''' </summary>
    Public Sub RegistrerRettelse(Niveau As bmLogonNiveau, Rettelse As String)
        If Niveau >= bmLogonNiveau.IngenLogon Then
            If Niveau >= bmLogonNiveau.Forhandler Then
                PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 = HentNuUTC()
            Else
                PubAktuelleDatoer.SidsteRettelseBrugerDp2000 = HentNuUTC()
            End If
            If PubOnline Then PubOnlineSubStatus = bmOnlineSubstatus.KonfigRettet
        End If
        If Array.IndexOf(PubAktuelleRettelser, Rettelse) < 0 Then
            ReDim Preserve PubAktuelleRettelser(PubAktuelleRettelser.GetUpperBound(0) + 1)
            PubAktuelleRettelser(PubAktuelleRettelser.GetUpperBound(0)) = Rettelse
        End If
    End Sub

#End Region

#Region "Kalender"

    ''' <summary>
    ''' Datoen for en forskydelig dag i året: påskedag fra PubData.Paaskedag plus AntalDage, og
    ''' 400-407 lørdag og søndag i 1.-4. advent. Date.MinValue når årets påskedag mangler.
    ''' </summary>
    Private Function ForskydeligDato(Aar As Integer, AntalDage As Integer) As Date
        Dim Advent4 As Date
        If AntalDage >= 400 Then
            ' 4. advent er søndagen før juledag
            Advent4 = New Date(Aar, 12, 24)
            Advent4 = Advent4.AddDays(-CInt(Advent4.DayOfWeek))
            Advent4 = Advent4.AddDays(-7 * (3 - (AntalDage - 400) \ 2))
            If (AntalDage - 400) Mod 2 = 0 Then Advent4 = Advent4.AddDays(-1)
            Return Advent4
        End If
        If PubData.Paaskedag IsNot Nothing Then
            For Each Paaske As Date In PubData.Paaskedag
                If Paaske.Year = Aar Then Return Paaske.Date.AddDays(AntalDage)
            Next
        End If
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Fylder PubKalenderTabelDato (dato og klokkeslæt) og PubKalenderTabelPgmnr med alle
    ''' kalenderens programmer fra og med DatoFra til og med DatoTil, sorteret efter tidspunkt.
    ''' </summary>
    Public Sub DanKalenderTabel(DatoFra As Date, DatoTil As Date)
        Dim Tider As New List(Of Date)
        Dim Programmer As New List(Of StructKalenderProgram)
        Dim Dag As Date = DatoFra.Date
        Dim MaanedDag As Integer
        Dim Ugedag As Integer

        ' Tilføjer et program på dagen
        Dim Tilfoej = Sub(Tid As Date, Programkode As String, Kalendertype As String)
                          Dim Pgm As StructKalenderProgram
                          Pgm.Programkode = Programkode
                          Pgm.Kalendertype = Kalendertype
                          Pgm.Varighed = Tal2Str(PubData.GetProgramKlokkespilVarighed(Programkode))
                          Tider.Add(Dag.Add(Tid.TimeOfDay))
                          Programmer.Add(Pgm)
                      End Sub

        Do While Dag <= DatoTil.Date
            MaanedDag = Dag.Month * 100 + Dag.Day
            Ugedag = CInt(Dag.DayOfWeek)
            If PubData.FasteUgeProgrammer IsNot Nothing Then
                For Each Pgm As StructFasteUgeProgram In PubData.FasteUgeProgrammer
                    ' Perioden gælder kun når data har perioder, ellers hele året
                    If Pgm.Ugedag = Ugedag AndAlso (Not PubData.DataIndhold.FastUgeMedPeriode OrElse
                        (MaanedDag >= Pgm.MaanedDagFra AndAlso MaanedDag <= Pgm.MaanedDagTil)) Then Tilfoej(Pgm.Tid, Pgm.Programkode, "E")
                Next
            End If
            If PubData.UgeProgrammer IsNot Nothing Then
                For Each Pgm As StructUgeProgram In PubData.UgeProgrammer
                    If Pgm.Ugedag = Ugedag AndAlso Dag >= Pgm.DatoFra.Date AndAlso Dag <= Pgm.DatoTil.Date Then Tilfoej(Pgm.Tid, Pgm.Programkode, "U")
                Next
            End If
            If PubData.FasteDatoProgrammer IsNot Nothing Then
                For Each Pgm As StructFasteDatoProgram In PubData.FasteDatoProgrammer
                    If Pgm.MaanedDag = MaanedDag AndAlso Dag >= Pgm.DatoFra.Date AndAlso Dag <= Pgm.DatoTil.Date Then Tilfoej(Pgm.Tid, Pgm.Programkode, "D")
                Next
            End If
            If PubData.FasteForskydeligeProgrammer IsNot Nothing Then
                For Each Pgm As StructFasteForskydeligeProgram In PubData.FasteForskydeligeProgrammer
                    If Dag >= Pgm.DatoFra.Date AndAlso Dag <= Pgm.DatoTil.Date AndAlso ForskydeligDato(Dag.Year, Pgm.AntalDage) = Dag Then Tilfoej(Pgm.Tid, Pgm.Programkode, "F")
                Next
            End If
            If PubData.KonkretDatoprogram IsNot Nothing Then
                For Each Pgm As StructKonkretDatoProgram In PubData.KonkretDatoprogram
                    If Pgm.Dato.Date = Dag Then Tilfoej(Pgm.Tid, Pgm.Programkode, "K")
                Next
            End If
            Dag = Dag.AddDays(1)
        Loop

        ' OrderBy bevarer rækkefølgen for programmer på samme tidspunkt
        Dim Orden() As Integer = Enumerable.Range(0, Tider.Count).OrderBy(Function(N) Tider(N)).ToArray()
        ReDim PubKalenderTabelDato(Orden.Length - 1)
        ReDim PubKalenderTabelPgmnr(Orden.Length - 1)
        For I As Integer = 0 To Orden.Length - 1
            PubKalenderTabelDato(I) = Tider(Orden(I))
            PubKalenderTabelPgmnr(I) = Programmer(Orden(I))
        Next
    End Sub

    ''' <summary>
    ''' Kontrollerer at kalenderens programmer fra DatoFra til DatoTil ikke overlapper hinanden: det
    ''' første overlap vises (3015), og så er resultatet False. Med AdvarselHvisOverlapTimeslagProgram
    ''' advares der også, én gang, om et program der kører i et kvarter med timeslag.
    ''' </summary>
    Public Function CheckOverlappendePgm(DatoFra As Date, DatoTil As Date) As Boolean
        Dim Slut As Date = Date.MinValue
        Dim SlutProgramkode As String = ""
        Dim Start As Date
        Dim Ende As Date
        Dim Kvarter As Date
        Dim TimeslagAdvaret As Boolean = Not (PubData.AntalMdr.AdvarselHvisOverlapTimeslagProgram And PubData.Slag.TimeslagFindes)

        DanKalenderTabel(DatoFra, DatoTil)
        For I As Integer = 0 To PubKalenderTabelDato.GetUpperBound(0)
            Start = PubKalenderTabelDato(I)
            Ende = Start.AddMilliseconds(Str2Tal(PubKalenderTabelPgmnr(I).Varighed))
            If Start < Slut Then
                SkrivFejl(3015, "W", My.Resources.medd3015, Dato2LongDateTimeString(Start), SlutProgramkode, PubKalenderTabelPgmnr(I).Programkode)
                Return False
            End If
            If Not TimeslagAdvaret Then
                ' Første kvarter fra programmets start, og så hvert kvarter mens det kører
                Kvarter = Start.Date.AddMinutes(Math.Ceiling(Start.TimeOfDay.TotalMinutes / 15) * 15)
                Do While Kvarter < Ende
                    If PubData.Slag.Slagene(Kvarter.Hour, Kvarter.Minute \ 15).Slagtype <> 0 Then
                        SkrivFejl(3015, "W", My.Resources.medd3015, Dato2LongDateTimeString(Kvarter), PubKalenderTabelPgmnr(I).Programkode,
                                  PubData.GetFunktionsnavn("H" & Format(Kvarter.Minute, "00")))
                        TimeslagAdvaret = True
                        Exit Do
                    End If
                    Kvarter = Kvarter.AddMinutes(15)
                Loop
            End If
            If Ende > Slut Then
                Slut = Ende
                SlutProgramkode = PubKalenderTabelPgmnr(I).Programkode
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Kontrollerer at kalenderen i DP2000 rækker mindst AntalMdr.Advarsel måneder frem fra Dato:
    ''' den overførte til SidsteKalDatoUpload, eller ved Overfoersel den der nu sendes, TilDP2000
    ''' måneder frem. Ellers vises 3012, og resultatet er False.
    ''' </summary>
    Public Function CheckMglOverførselKalender(Dato As Date, Overfoersel As Boolean) As Boolean
        Dim Slut As Date
        If PubData.AntalMdr.TilDP2000 = 0 OrElse Not ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True) Then Return True
        If Overfoersel Then
            Slut = Dato.AddMonths(PubData.AntalMdr.TilDP2000)
        Else
            Slut = PubAktuelleDatoer.SidsteKalDatoUpload
        End If
        If Slut.Date >= Dato.AddMonths(PubData.AntalMdr.Advarsel) Then Return True
        SkrivFejl(3012, "W", My.Resources.medd3012, Dato2ShortDateString(Slut), Tal2Str(PubData.AntalMdr.Advarsel))
        Return False
    End Function

#End Region

#Region "Passwords"

    ''' <summary>
    ''' Passwordet i den form det gemmes og sammenlignes i. Passwordet er selv nøglen, så formen kan
    ''' ikke føres tilbage uden passwordet, og Type (K bruger, F forhandler, D Brimeno) indgår.
    ''' </summary>
    Public Function KrypterPW(PW As String, Type As String) As String
        Dim Krypt As New Simple3Des(PW)
        Return Krypt.EncryptData(Type & PW)
    End Function

    ''' <summary>Seks cifre ud fra et krypteret password.</summary>
    Private Function PWCifre(Krypteret As String) As String
        Dim Bytes() As Byte = Convert.FromBase64String(Krypteret)
        Return (BitConverter.ToUInt32(Bytes, 0) Mod 1000000UI).ToString("000000", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Dagens password for installationen og typen; det skifter hver dag.</summary>
    Public Function DanDagsPW(Installationskode As String, Dato As Date, Type As String) As String
        Return PWCifre(KrypterPW(Installationskode & Date2Str(Dato), Type))
    End Function

    ''' <summary>Månedens password for installationen og typen; det skifter hver måned.</summary>
    Public Function DanMaanedsPW(Installationskode As String, Dato As Date, Type As String) As String
        Return PWCifre(KrypterPW(Installationskode & Dato.ToString("yyyyMM", CultureInfo.InvariantCulture), Type))
    End Function

#End Region

End Module
