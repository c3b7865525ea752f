''' <summary>
''' Indholdet af datafilen Melnovik*.dat (PubData). IndlaesMelnovikDat fylder en ny instans,
''' SkrivMelnovik skriver den, og DanDataTilDP2000 bygger DP2000.dat ud fra den.
''' </summary>
Friend Class ClassMelnovikfil
    Friend DataVersion As String
    Friend Rettelser As String
    Friend DatoTidFormat As Integer
    Friend Visning As StructVisning
    Friend Datoer As StructDatoer
    Friend Autostart As String

    Friend Bruger As StructBruger
    Friend Forhandler As StructForhandler
    Friend PW As StructPW

    Friend HW As StructHW
    Friend BellIP As StructTCPclient
    Friend WiFi As StructWiFi
    Friend DataIndhold As StructDataIndhold
    Friend Hovedur As StructHovedur
    Friend Luger As StructLuger
    Friend Taarnur As StructTaarnur
    Friend Slag As StructSlag
    Friend Remote() As StructRemote
    Friend Farver() As StructFarve

    Friend Funktionsnavn() As StructFunktionsnavn
    Friend AFunktion() As StructAFunktion
    Friend Ringeprogram() As StructProgram
    Friend Klokkespil() As StructKlokkespil

    '----- Kalender
    Friend Paaskedag() As Date
    Friend ForskydeligDag() As StructForskydeligDag
    Friend FasteUgeProgrammer() As StructFasteUgeProgram
    Friend UgeProgrammer() As StructUgeProgram
    Friend FasteDatoProgrammer() As StructFasteDatoProgram
    ' Bliver Nothing når der ingen er: DanDataTilDP2000 springer kun påsketjekket over for Nothing.
    Friend FasteForskydeligeProgrammer() As StructFasteForskydeligeProgram
    Friend KonkretDatoprogram() As StructKonkretDatoProgram
    Friend AntalMdr As StructAntalMdr

    Sub New()
        ' Timeslag: 4 kvarterer og 24 timer á 4 kvarterer, som læses og skrives uden ReDim.
        ReDim Slag.KvarterSlag(3)
        ReDim Slag.Slagene(23, 3)

        ' Løkkes uden Nothing-tjek i funktionsdialogerne.
        Funktionsnavn = {}
        AFunktion = {}

        ' Farver: 0 form, 1 knapper, 2 grupper, 3 labels, 4 lister, 5 tekstbokse, 6 Stop alt.
        ReDim Farver(6)
        For I As Integer = 0 To 3
            Farver(I).BackColor = "Control"
            Farver(I).ForeColor = "ControlText"
            Farver(I).MouseBackColor = "ControlLight"
        Next
        For I As Integer = 4 To 5
            Farver(I).BackColor = "Window"
            Farver(I).ForeColor = "WindowText"
            Farver(I).MouseBackColor = "ControlLight"
        Next
        Farver(6).BackColor = "255,128,128"
        Farver(6).ForeColor = "ControlText"
        Farver(6).MouseBackColor = "255,128,128"
    End Sub

#Region "Funktioner"

    ''' <summary>
    ''' Opdaterer funktionen med koden Funktion, eller tilføjer den sidst. Udgangene kopieres,
    ''' da kalderne genbruger deres array.
    ''' </summary>
    Friend Sub OpdaterFunktion(Funktion As String, Navn As String, Varighed As Integer,
                               VarighedKraevetIProgram As Boolean, IndgaaIProgram As Boolean,
                               Udgang() As Integer)
        Dim Indeks As Integer = GetFunktionIndex(Funktion)

        If Indeks < 0 Then
            If Funktionsnavn Is Nothing Then
                ReDim Funktionsnavn(0)
            Else
                ReDim Preserve Funktionsnavn(Funktionsnavn.GetUpperBound(0) + 1)
            End If
            Indeks = Funktionsnavn.GetUpperBound(0)
        End If
        Funktionsnavn(Indeks).Funktion = Funktion
        Funktionsnavn(Indeks).Navn = Navn
        Funktionsnavn(Indeks).Varighed = Varighed
        Funktionsnavn(Indeks).VarighedKraevetIProgram = VarighedKraevetIProgram
        Funktionsnavn(Indeks).IndgaaIProgram = IndgaaIProgram
        Funktionsnavn(Indeks).Udgang = CType(Udgang.Clone, Integer())
    End Sub

    ''' <summary>Sletter funktionen, hvis den findes.</summary>
    Friend Sub SletFunktion(Funktion As String)
        Dim Indeks As Integer = GetFunktionIndex(Funktion)

        If Indeks < 0 Then Exit Sub
        For I As Integer = Indeks + 1 To Funktionsnavn.GetUpperBound(0)
            Funktionsnavn(I - 1) = Funktionsnavn(I)
        Next
        ReDim Preserve Funktionsnavn(Funktionsnavn.GetUpperBound(0) - 1)
    End Sub

    ''' <summary>Index i Funktionsnavn, -1 hvis ikke fundet.</summary>
    Friend Function GetFunktionIndex(Funktion As String) As Integer
        If Funktionsnavn IsNot Nothing Then
            For I As Integer = Funktionsnavn.GetLowerBound(0) To Funktionsnavn.GetUpperBound(0)
                If Funktionsnavn(I).Funktion = Funktion Then Return I
            Next
        End If
        Return -1
    End Function

    ''' <summary>Index i AFunktion, -1 hvis ikke fundet.</summary>
    Friend Function GetAFunktionIndex(Funktion As String) As Integer
        If AFunktion IsNot Nothing Then
            For I As Integer = AFunktion.GetLowerBound(0) To AFunktion.GetUpperBound(0)
                If AFunktion(I).Funktion = Funktion Then Return I
            Next
        End If
        Return -1
    End Function

    ''' <summary>Funktionens navn, "" hvis den ikke findes.</summary>
    Friend Function GetFunktionsnavn(Funktion As String) As String
        Dim Indeks As Integer = GetFunktionIndex(Funktion)

        If Indeks < 0 Then Return ""
        Return Funktionsnavn(Indeks).Navn
    End Function

    ''' <summary>
    ''' Funktionens udgange adskilt af komma, fx "3,12". "" hvis den ikke findes.
    ''' </summary>
    Friend Function GetFunktionsmap(Funktion As String) As String
        Dim Indeks As Integer = GetFunktionIndex(Funktion)
        Dim Map As String = ""

        If Indeks < 0 Then Return ""
        If Funktionsnavn(Indeks).Udgang IsNot Nothing Then
            For I As Integer = Funktionsnavn(Indeks).Udgang.GetLowerBound(0) To Funktionsnavn(Indeks).Udgang.GetUpperBound(0)
                If I > Funktionsnavn(Indeks).Udgang.GetLowerBound(0) Then Map &= ","
                Map &= CStr(Funktionsnavn(Indeks).Udgang(I))
            Next
        End If
        Return Map
    End Function

    ''' <summary>Funktionens varighed i ms, 0 hvis den ikke findes.</summary>
    Friend Function GetFunktionsVarighed(Funktion As String) As Integer
        Dim Indeks As Integer = GetFunktionIndex(Funktion)

        If Indeks < 0 Then Return 0
        Return Funktionsnavn(Indeks).Varighed
    End Function

    ''' <summary>
    ''' Første ringeprogram som bruger funktionen (index i Ringeprogram), -1 hvis intet.
    ''' </summary>
    Friend Function BrugesFunktionIProgram(Funktion As String) As Integer
        If Ringeprogram IsNot Nothing Then
            For I As Integer = Ringeprogram.GetLowerBound(0) To Ringeprogram.GetUpperBound(0)
                If Ringeprogram(I).ProgramFunktion IsNot Nothing Then
                    For J As Integer = Ringeprogram(I).ProgramFunktion.GetLowerBound(0) To Ringeprogram(I).ProgramFunktion.GetUpperBound(0)
                        If Ringeprogram(I).ProgramFunktion(J).Funktion = Funktion Then Return I
                    Next
                End If
            Next
        End If
        Return -1
    End Function

#End Region

#Region "Udgange"

    ''' <summary>Navnet på udgangen med nummeret Udgang, "" hvis den ikke findes.</summary>
    Friend Function GetUdgangsnavn(Udgang As Integer) As String
        If HW.Udgang IsNot Nothing Then
            For I As Integer = HW.Udgang.GetLowerBound(0) To HW.Udgang.GetUpperBound(0)
                If HW.Udgang(I).Nr = Udgang Then Return HW.Udgang(I).Navn
            Next
        End If
        Return ""
    End Function

    Friend Function GetUdgangstypenavn(UdgangType As Integer) As String
        Select Case UdgangType
            Case 0
                Return My.Resources.udgUdgangType0
            Case 1
                Return My.Resources.udgUdgangType1
            Case 2
                Return My.Resources.udgUdgangType2
            Case 3
                Return My.Resources.udgUdgangType3
            Case 4
                Return My.Resources.udgUdgangType4
            Case Else
                Return My.Resources.genUkendt
        End Select
    End Function

    ''' <summary>
    ''' Første funktion (index i Funktionsnavn) som er mappet til udgangen, -1 hvis ingen.
    ''' </summary>
    Friend Function BrugesUdgangIFunktion(Udgang As Integer) As Integer
        If Funktionsnavn IsNot Nothing Then
            For I As Integer = Funktionsnavn.GetLowerBound(0) To Funktionsnavn.GetUpperBound(0)
                If Funktionsnavn(I).Udgang IsNot Nothing Then
                    If Array.IndexOf(Funktionsnavn(I).Udgang, Udgang) >= 0 Then Return I
                End If
            Next
        End If
        Return -1
    End Function

#End Region

#Region "Programmer og klokkespil"

    ''' <summary>Index i Ringeprogram, -1 hvis ikke fundet.</summary>
    Friend Function GetProgramIndex(Programkode As String) As Integer
        If Ringeprogram IsNot Nothing Then
            For I As Integer = Ringeprogram.GetLowerBound(0) To Ringeprogram.GetUpperBound(0)
                If Ringeprogram(I).Programkode = Programkode Then Return I
            Next
        End If
        Return -1
    End Function

    ''' <summary>Index i Klokkespil, -1 hvis ikke fundet.</summary>
    Friend Function GetKlokkespilIndex(Programkode As String) As Integer
        If Klokkespil IsNot Nothing Then
            For I As Integer = Klokkespil.GetLowerBound(0) To Klokkespil.GetUpperBound(0)
                If Klokkespil(I).Programkode = Programkode Then Return I
            Next
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Navnet på ringeprogrammet eller klokkespillet, ellers navnet på DP2000's egne programmer.
    ''' "" hvis koden er ukendt.
    ''' </summary>
    Friend Function GetProgramKlokkespilNavn(Programkode As String) As String
        Dim Indeks As Integer

        Indeks = GetProgramIndex(Programkode)
        If Indeks >= 0 Then Return Ringeprogram(Indeks).Programnavn
        Indeks = GetKlokkespilIndex(Programkode)
        If Indeks >= 0 Then Return Klokkespil(Indeks).Programnavn

        Select Case Programkode
            Case "P900"
                Return My.Resources.genPgmnavnP900
            Case "P901"
                Return My.Resources.genPgmnavnP901
            Case "P9LU"
                Return My.Resources.genPgmnavnP9LU
            Case "P9PL"
                Return My.Resources.genPgmnavnP9PL
        End Select
        Return ""
    End Function

    ''' <summary>Varighed i ms af ringeprogrammet eller klokkespillet, 0 hvis ukendt.</summary>
    Friend Function GetProgramKlokkespilVarighed(Programkode As String) As Integer
        Dim Indeks As Integer

        Indeks = GetProgramIndex(Programkode)
        If Indeks >= 0 Then Return Ringeprogram(Indeks).Varighed
        Indeks = GetKlokkespilIndex(Programkode)
        If Indeks >= 0 Then Return Klokkespil(Indeks).Varighed
        Return 0
    End Function

    ''' <summary>
    ''' Tiden i ms til lugerne er åbne: type 1 åbner med én puls, type 2 med to, hvor den anden
    ''' starter efter ventetiden. 0 når der ingen luger er.
    ''' </summary>
    Friend Function GetLugeAabningstid() As Integer
        If Not Luger.LugerFindes Then Return 0
        If Luger.Lugetype = 1 Then Return Luger.AabenPuls1
        Return Math.Max(Luger.AabenPuls1, Luger.VentMellemAaben + Luger.AabenPuls2)
    End Function

    ''' <summary>
    ''' Beregner nodernes varighed ud fra funktionerne og klokkespillets samlede varighed: den
    ''' længste af VarighedExclLuger og sidste nodes slut, og med lugeåbning også åbning (HO)
    ''' før og lukning (HC) efter, som i DP2000.dat.
    ''' </summary>
    Friend Sub BeregnKlokkespilVarigheder()
        Dim Varighed As Integer

        If Klokkespil Is Nothing Then Exit Sub
        For I As Integer = Klokkespil.GetLowerBound(0) To Klokkespil.GetUpperBound(0)
            Varighed = Klokkespil(I).VarighedExclLuger
            If Klokkespil(I).KlokkespilFunktion IsNot Nothing Then
                For J As Integer = Klokkespil(I).KlokkespilFunktion.GetLowerBound(0) To Klokkespil(I).KlokkespilFunktion.GetUpperBound(0)
                    Klokkespil(I).KlokkespilFunktion(J).VarighedBeregnet = GetFunktionsVarighed(Klokkespil(I).KlokkespilFunktion(J).Funktion)
                    Varighed = Math.Max(Varighed, Klokkespil(I).KlokkespilFunktion(J).RelativStarttid + Klokkespil(I).KlokkespilFunktion(J).VarighedBeregnet)
                Next
            End If
            If Klokkespil(I).LugeAabning Then
                Varighed += GetLugeAabningstid() + GetFunktionsVarighed("HC")
            End If
            Klokkespil(I).Varighed = Varighed
        Next
    End Sub

    ''' <summary>Første remote (index i Remote) med en kanal til programmet, -1 hvis ingen.</summary>
    Friend Function BrugesProgramIRemote(Programkode As String) As Integer
        If Remote IsNot Nothing Then
            For I As Integer = Remote.GetLowerBound(0) To Remote.GetUpperBound(0)
                If Remote(I).Kanal IsNot Nothing Then
                    For J As Integer = Remote(I).Kanal.GetLowerBound(0) To Remote(I).Kanal.GetUpperBound(0)
                        If Remote(I).Kanal(J).Programkode = Programkode Then Return I
                    Next
                End If
            Next
        End If
        Return -1
    End Function

    ''' <summary>Time (0-23) i timeslagene som kører programmet før eller efter slaget, -1 hvis ingen.</summary>
    Friend Function BrugesProgramITimeslag(Programkode As String) As Integer
        If Slag.Slagene Is Nothing Then Return -1
        For I As Integer = Slag.Slagene.GetLowerBound(0) To Slag.Slagene.GetUpperBound(0)
            For J As Integer = Slag.Slagene.GetLowerBound(1) To Slag.Slagene.GetUpperBound(1)
                If Slag.Slagene(I, J).ProgramkodeFoer = Programkode Or
                   Slag.Slagene(I, J).ProgramkodeEfter = Programkode Then Return I
            Next
        Next
        Return -1
    End Function

#End Region

#Region "Kalender"
    ' Hver returnerer index på første linje som bruger programmet, -1 hvis ingen.

    Private Shared Function FoersteMedProgram(Of T)(Liste() As T, Programkode As String, Kode As Func(Of T, String)) As Integer
        If Liste Is Nothing Then Return -1
        Return Array.FindIndex(Liste, Function(L) Kode(L) = Programkode)
    End Function

    Friend Function BrugesProgramIKalenderFastUge(Programkode As String) As Integer
        Return FoersteMedProgram(FasteUgeProgrammer, Programkode, Function(P) P.Programkode)
    End Function

    Friend Function BrugesProgramIKalenderUge(Programkode As String) As Integer
        Return FoersteMedProgram(UgeProgrammer, Programkode, Function(P) P.Programkode)
    End Function

    Friend Function BrugesProgramIKalenderFastdato(Programkode As String) As Integer
        Return FoersteMedProgram(FasteDatoProgrammer, Programkode, Function(P) P.Programkode)
    End Function

    Friend Function BrugesProgramIKalenderForskydelig(Programkode As String) As Integer
        Return FoersteMedProgram(FasteForskydeligeProgrammer, Programkode, Function(P) P.Programkode)
    End Function

    Friend Function BrugesProgramIKalenderKonkret(Programkode As String) As Integer
        Return FoersteMedProgram(KonkretDatoprogram, Programkode, Function(P) P.Programkode)
    End Function

#End Region

End Class
