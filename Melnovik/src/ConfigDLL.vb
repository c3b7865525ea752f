Option Explicit On
Option Strict On

Imports System.Math
Imports System.IO.Ports

#Region "Strukturer til klokkefunktion"
Friend Structure StructAFunktion
    Friend Funktion As String
    Friend Gentagelsesantal As Integer
    'Gentagelsesantallet angiver hvor mange gange mønstret af SLAG skal gentages "rundt i kirken"
    Friend Slag() As StructAFunkSlag
End Structure

Friend Structure StructAFunkSlag
    Friend Forsinkelse As Integer 'ms efter afslået slag 0 i AFunk
    Friend Puls As Integer        'ms til slag slår
    Friend Pause As Integer       'ms pause før næste slag
End Structure

Friend Structure StructAntalMdr
    'Angiver hvor mange multireleudgange der er på productet
    Friend TilDP2000 As Integer
    'Angiver hvor mange udgange der bruges som advarsler (type 9)
    Friend Advarsel As Integer
    Friend AdvarselHvisOverlapTimeslagProgram As Boolean
End Structure

#End Region
#Region "Mikroklokke"
Friend Structure StructBruger
    Friend Adresse() As String
    Friend Tlf As String
    Friend Fax As String
    Friend Email As String
    Friend HomePage As String
    Friend Shortname As String
End Structure
#End Region

Public Enum PorteTilBrugType
    AllSerialports = 0
    AllUSBSerialPorts = 1
    USBFTDIPorts = 2
    USBFTDIStdBrimeno = 3
    USBBrimeno = 4
    SpecifiedVidPid = 5
    MelnovikIP = 6
End Enum

Friend Enum OpenHandlingType
    UseConfiguration = 0
    OpenAtOnce = 1 'Åbner automatisk den første com-port
    ShowList = 2
End Enum


#Region "Protokoll"
Public Enum MIDIStatusMessages
    NoteOff = 8
    NoteOn = 9
    PolyphonicKeyPressure = 10
    ControllerChange = 11
    ProgramChange = 12
    ChannelPressure = 13
    PitchBend = 14
    ChannelModeMessage = 11
End Enum

#End Region
