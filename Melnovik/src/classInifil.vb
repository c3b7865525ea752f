''' <summary>
''' Holds the settings kept in the program's ini file, with defaults set by the constructor, and
''' turns the two enum settings into localized display text. The constructor fixes the ini folder
''' and file path first, so they are ready before anything fills in the other fields. Each text
''' function has a parameterless overload that passes the stored field to the overload taking an
''' explicit value. That lets callers also label choices other than the current one.
''' </summary>
Friend Class classInifil
    Friend OprettetAf As String = ""  'hvis findes så er filen allerede indlæst
    Friend Inidir As String
    Friend IniFilnavn As String
    Friend DatadirOpr As String  'de oprindelige rå
    Friend Datadir As String
    Friend Datafilsti As String  'indeholder dir og filsti OG filnavn
    Friend DataSubDir As Boolean
    Friend Culture As String
    Friend UICulture As String

    Friend PorteTilBrug As PorteTilBrugType
    Friend OpenHandling As OpenHandlingType
    Friend VidPid As New List(Of String)
    Friend BrimenoClientID As String
    Friend BrimenoClientKey As String
    Friend PelnoVanEndPoint As String

    Sub New()
        ' Under Citrix the ini folder comes from the AppData environment variable, giving a
        ' per-user location; otherwise a fixed folder on drive C is used.
        Inidir = If(GenerelleFunktionerFiler.IsItCitrix, System.Environment.GetEnvironmentVariable("AppData"), "C:\Brimeno\Melnovik")
        ' Derived only here, so changing Inidir afterwards leaves IniFilnavn pointing at the old
        ' folder.
        IniFilnavn = My.Computer.FileSystem.CombinePath(Inidir, "Melnovik.ini")
        DatadirOpr = ""
        Datadir = ""
        Datafilsti = ""
        DataSubDir = False
        Culture = ""
        UICulture = ""

        ' These defaults stay in effect until other code overwrites the fields.
        PorteTilBrug = PorteTilBrugType.USBFTDIStdBrimeno
        OpenHandling = OpenHandlingType.OpenAtOnce
        VidPid.Clear()
        BrimenoClientID = ""
        BrimenoClientKey = ""
        PelnoVanEndPoint = ""
    End Sub

    Friend Function PorteTilBrugTekst() As String
        Return PorteTilBrugTekst(PorteTilBrug)
    End Function

    ''' <summary>
    ''' A value outside the listed members, for example an integer cast to the enum, returns the
    ''' generic unknown text instead of throwing.
    ''' </summary>
    Friend Function PorteTilBrugTekst(Port As PorteTilBrugType) As String
        Select Case Port
            Case PorteTilBrugType.AllSerialports
                Return My.Resources.dataPorteTilBrug0
            Case PorteTilBrugType.AllUSBSerialPorts
                Return My.Resources.dataPorteTilBrug1
            Case PorteTilBrugType.USBFTDIPorts
                Return My.Resources.dataPorteTilBrug2
            Case PorteTilBrugType.USBFTDIStdBrimeno
                Return My.Resources.dataPorteTilBrug3
            Case PorteTilBrugType.USBBrimeno
                Return My.Resources.dataPorteTilBrug4
            Case PorteTilBrugType.SpecifiedVidPid
                Return My.Resources.dataPorteTilBrug5
            Case PorteTilBrugType.MelnovikIP
                Return My.Resources.dataPorteTilBrug6
            Case Else
                Return My.Resources.genUkendt

        End Select
    End Function

    Friend Function OpenHandlingTypeTekst() As String
        Return OpenHandlingTypeTekst(OpenHandling)
    End Function

    Friend Function OpenHandlingTypeTekst(Handling As OpenHandlingType) As String
        Select Case Handling
            Case OpenHandlingType.UseConfiguration
                Return My.Resources.dataPorteÅbenHandling0
            Case OpenHandlingType.OpenAtOnce
                Return My.Resources.dataPorteÅbenhandling1
            Case OpenHandlingType.ShowList
                Return My.Resources.dataPorteÅbenHandling2
            Case Else
                Return My.Resources.genUkendt
        End Select
    End Function

End Class
