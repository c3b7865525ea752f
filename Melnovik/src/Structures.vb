''' <summary>
''' Declares Friend value-type records that group related settings and data fields for use elsewhere
''' in the same assembly. None holds methods, so all behavior lives in the code that fills and reads
''' them. Because each is a Structure, assigning one to another variable copies its scalar and
''' string fields. Array fields such as Udgang, ProgramFunktion or Slagene are references, though,
''' so the copy and the original share one array until either is redimensioned. Fields start at
''' their type defaults: 0, False, Nothing for strings and arrays, and Date.MinValue for dates.
''' </summary>
Structure StructVisning
    Friend StartStatus As Boolean
End Structure

Structure StructHW
    Friend HWid As String
    Friend FirmwareVersion As String
    Friend SerialNumber As String
    Friend Ekstrainfo As String

    Friend Installationskode As String

    'Typer
    Friend CommType As String
    Friend Simulation As Integer
    Friend SimulationDelay As Integer
    Friend StartComm As Integer

    Friend SekunderMellemStatus As Integer
    Friend MaxPortWrite As Integer
    Friend PortSleep As Integer
    Friend MaxBytesKonfig As Integer
    Friend PauseEfterCFWRIT As Integer
    Friend PauseEfterProgAfbrydelse As Integer
    Friend MedsendNullerIPGM As Integer
    Friend CommVersion As Integer
    Friend CRCErrorSound As Boolean
    Friend MaxBlockWrite As Integer
    Friend MaxBlockWriteSleep As Integer

    Friend Forbindelse As Integer
    Friend PLNOTE As Boolean
    ''' <summary>
    ''' Starts as Nothing, so code must ReDim it before indexing. A copy of a StructHW made after
    ''' sizing shares this same array, so writing an element through one copy changes it for the
    ''' other.
    ''' </summary>
    Friend Udgang() As StructUdgang
End Structure

Structure StructUdgang
    Friend Nr As Integer
    Friend Navn As String
    Friend UdgangType As Integer
    Friend VisesIControl As Boolean
End Structure

Structure StructForskydeligDag
    Friend AntalDage As Integer
    Friend Navn As String
End Structure

Structure StructPW
    Friend Forhandler As String
    Friend Bruger As String
End Structure

Structure StructForhandler
    ''' <summary>
    ''' No length is fixed here; the size comes from whatever ReDim or assignment fills it, and a
    ''' fresh StructForhandler holds Nothing.
    ''' </summary>
    Friend Adresse() As String
    Friend Tlf As String
    Friend Fax As String
    Friend Email As String
    Friend HomePage As String
End Structure

Structure StructProgramFunktion
    Friend Funktion As String
    Friend RelativStarttid As Integer
    Friend Varighed As Integer
    Friend VarighedBeregnet As Integer
End Structure

Structure StructProgram
    Friend Programkode As String
    Friend Programnavn As String
    Friend Sortnr As Integer
    Friend Varighed As Integer
    ''' <summary>
    ''' Elements are structures, so reading one into a local variable yields a copy; a change
    ''' persists only when written back through the array index.
    ''' </summary>
    Friend ProgramFunktion() As StructProgramFunktion
End Structure

Structure StructKlokkespilFunktion
    Friend Funktion As String
    Friend RelativStarttid As Integer
    Friend Velocity As Integer
    Friend VarighedBeregnet As Integer
End Structure

Structure StructKlokkespil
    Friend Programkode As String
    Friend Programnavn As String
    Friend Sortnr As Integer
    Friend VarighedExclLuger As Integer
    Friend Varighed As Integer
    Friend LugeAabning As Boolean
    Friend Funktionstype As Integer
    Friend ImportKode As Integer
    Friend ImportFra As String

    Friend MidiTekst As String
    Friend MidiCopyright As String

    ''' <summary>
    ''' The same element-copy rule as ProgramFunktion applies to these StructKlokkespilFunktion
    ''' entries.
    ''' </summary>
    Friend KlokkespilFunktion() As StructKlokkespilFunktion
End Structure

Structure StructFarve
    Friend BackColor As String
    Friend ForeColor As String
    Friend MouseBackColor As String
End Structure

Structure StructFunktionsnavn
    Friend Funktion As String
    Friend Navn As String
    Friend Varighed As Integer
    Friend VarighedKraevetIProgram As Boolean
    Friend IndgaaIProgram As Boolean
    ''' <summary>
    ''' Unlike StructHW.Udgang, this array holds plain Integer values rather than StructUdgang
    ''' records.
    ''' </summary>
    Friend Udgang() As Integer
End Structure

Structure StructLuger
    Friend LugerFindes As Boolean
    Friend Lugetype As Integer
    Friend AabneLukkeType As Integer

    Friend AabenPuls1 As Integer
    Friend AabenPuls2 As Integer
    Friend VentMellemAaben As Integer

    Friend LukPuls1 As Integer
    Friend LukPuls2 As Integer
    Friend VentMellemLuk As Integer

    Friend VentMedLukEfterStroemudfald As Integer
    Friend VentMedLukEfterProgAfbrydelse As Integer
End Structure

Structure StructTaarnur
    Friend TaarnurFindes As Boolean
    Friend StepPulslaengde As Integer
    Friend MinPauseMellemStep As Integer
    Friend Frekvens As Integer
    Friend MaxVentHvisUrForanRTC As Integer
    Friend UrHarDatoVisning As Boolean
    Friend UrHarSekundVisning As Boolean
    Friend UrHarUgedagVisning As Boolean
End Structure

Structure StructHovedur
    Friend Indstilling As Integer
    Friend Tidszone As Integer
    Friend Sommertid As Integer
End Structure

Structure StructSlagtype
    Friend Slagtype As Integer
    Friend ProgramkodeFoer As String
    Friend ProgramkodeEfter As String
End Structure

Structure StructKvarterSlagType
    Friend KvarterAntal As Integer
    Friend KvarterPuls As Integer
    Friend KvarterPause As Integer
    Friend PauseMlKvarterTime As Integer
    Friend TimeType As Integer
    Friend TimePuls As Integer
    Friend TimePause As Integer
End Structure

Structure StructSlag
    Friend TimeslagFindes As Boolean

    Friend KvarterSlagType As Integer

    Friend LugerAabneUnderTimeslag As Boolean
    Friend LugerAabenFoerSlag As Integer
    Friend LugerLukEfterSlag As Integer

    Friend PauseMlSlagSpil As Integer
    Friend PauseMlSpilSlag As Integer

    ''' <summary>
    ''' Nothing until sized; each element is a full StructKvarterSlagType copied by value on read.
    ''' </summary>
    Friend KvarterSlag() As StructKvarterSlagType

    ''' <summary>
    ''' Two-dimensional array, so elements are read as Slagene(i, j), and ReDim Preserve can change
    ''' only the size of the last dimension.
    ''' </summary>
    Friend Slagene(,) As StructSlagtype
End Structure

Structure StructTimeslagStartStop
    Friend Time As Integer
    Friend Minut As Integer
    ''' <summary>
    ''' An unset Date holds Date.MinValue, so an unassigned Starttid or Sluttid compares as earlier
    ''' than any real date.
    ''' </summary>
    Friend Starttid As Date
    Friend Sluttid As Date
End Structure

Structure StructRemote
    Friend Remotetype As String
    Friend Navn As String

    Friend KanalAntal As Integer
    Friend Kanal() As StructRemoteKanal
    ''' <summary>
    ''' Status is sized independently of Kanal and of KanalAntal; nothing in the structure keeps
    ''' these three counts in agreement.
    ''' </summary>
    Friend Status() As StructRemoteStatus
End Structure

Structure StructRemoteKanal
    Friend Nr As Integer
    Friend Programkode As String
End Structure

Structure StructRemoteStatus
    Friend Nr As Integer
    Friend Status As Integer
End Structure

Structure StructKalenderProgram
    Friend Programkode As String
    Friend Kalendertype As String
    ''' <summary>
    ''' Declared as String, unlike the Integer Varighed fields in StructProgram and
    ''' StructKlokkespil, so numeric use needs a conversion.
    ''' </summary>
    Friend Varighed As String
End Structure

Structure StructWiFi
    Friend WiFi As Boolean
    Friend SSDI As String
    Friend WiFiPW As String
    Friend WiFiAddress As String
    ''' <summary>
    ''' Held as text, like BellIPport, so it must be parsed before any numeric use.
    ''' </summary>
    Friend WiFiPort As String
    Friend WiFiSubnet As String
    Friend WiFiCode As String
    Friend WiFiGW As String
End Structure

Structure StructTCPclient
    Friend BellIPaddress As String
    Friend BellIPport As String
    Friend ReceiveBufferOffset As Integer
    Friend ReturnTCPdata As String
End Structure

Structure StructDatoer
    Friend SidsteRettelseBrugerDp2000 As Date
    Friend SidsteRettelseForhandlerDp2000 As Date
    Friend SidsteUpload As Date
    Friend SidsteKalDatoUpload As Date
End Structure

Structure StructTraceData
    Friend Txt As String
    ''' <summary>
    ''' Color is itself a structure, so each StructTraceData carries its own copy of the color
    ''' value.
    ''' </summary>
    Friend Farve As Color
End Structure

Structure StructUgeProgram
    Friend DatoFra As Date
    Friend DatoTil As Date
    Friend Ugedag As Integer
    ''' <summary>
    ''' Stored as a full Date, so comparing two Tid values also compares their date parts unless
    ''' only TimeOfDay is read.
    ''' </summary>
    Friend Tid As Date
    Friend RelativTil As Integer
    Friend Programkode As String
End Structure

Structure StructKonkretDatoProgram
    Friend Dato As Date
    Friend Tid As Date
    Friend RelativTil As Integer
    Friend Programkode As String
End Structure

Structure StructFasteUgeProgram
    Friend Ugedag As Integer
    Friend Tid As Date
    Friend MaanedDagFra As Integer
    Friend MaanedDagTil As Integer
    Friend RelativTil As Integer
    Friend Programkode As String
End Structure

Structure StructFasteForskydeligeProgram
    Friend DatoFra As Date
    Friend DatoTil As Date
    Friend AntalDage As Integer
    Friend Tid As Date
    Friend RelativTil As Integer
    Friend Programkode As String
End Structure

Structure StructFasteDatoProgram
    Friend DatoFra As Date
    Friend DatoTil As Date
    Friend MaanedDag As Integer
    Friend Tid As Date
    Friend RelativTil As Integer
    Friend Programkode As String
End Structure

Structure StructDataIndhold
    Friend FastUgeMedPeriode As Boolean
    Friend TimeslagType As Boolean
    Friend FlereUdgangeAfunktioner As Boolean
    Friend ResetSendFirmware As Boolean
End Structure
