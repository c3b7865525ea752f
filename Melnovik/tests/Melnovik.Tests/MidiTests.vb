Imports System.Windows.Forms

''' <summary>
''' IndlaesMIDIfil on small MIDI files written here: texts, tracks, notes as "AN" functions with
''' times from the tempo, the track choice in frmMIDISpor, and a file that is no MIDI file.
''' </summary>
Public Class MidiTests

    ' Format 1, 480 tik pr. kvartnode. Spor 0: navn, copyright, tekst, tempo 120 og ved tik 960
    ' tempo 60. Spor 1 "Melodi": 60, 62, 64, 65 hver 480 tik. Spor 2 "Bas": 48 ved 0 og 64 ved 960
    ' (samme node og tid som i spor 1). Spor 3 "Tom": ingen noder.
    Private Shared Function DanMIDIfil() As String
        Dim Spor0 = Meta(0, 3, "Test melodi") & Meta(0, 2, "(c) Test") & Meta(0, 1, "En tekst") &
                    Meta(0, &H51, ChrW(7) & ChrW(&HA1) & ChrW(&H20)) & Meta(960, &H51, ChrW(&HF) & ChrW(&H42) & ChrW(&H40))
        Dim Spor1 = Meta(0, 3, "Melodi") & Node(0, 60) & Slip(480, 60) & Node(0, 62) & Slip(480, 62) &
                    Node(0, 64) & Slip(480, 64) & Node(0, 65) & Slip(480, 65)
        Dim Spor2 = Meta(0, 3, "Bas") & Node(0, 48) & Slip(960, 48) & Node(0, 64) & Slip(960, 64)
        Dim Spor3 = Meta(0, 3, "Tom")
        ' Header: "MThd", length 6, format 1, 4 tracks, and 480 ticks per quarter note written as
        ' the two bytes 1 and &HE0.
        Dim Fil = "MThd" & Lang(6) & ChrW(0) & ChrW(1) & ChrW(0) & ChrW(4) & ChrW(1) & ChrW(&HE0) &
                  Spor(Spor0) & Spor(Spor1) & Spor(Spor2) & Spor(Spor3)
        ' Every character is below 256, so CByte(AscW(C)) writes each one as a single byte.
        Dim Filnavn = Path.GetTempFileName()
        File.WriteAllBytes(Filnavn, Fil.Select(Function(C) CByte(AscW(C))).ToArray())
        Return Filnavn
    End Function

    ''' <summary>
    ''' MIDI variable-length quantity, 7 bits per byte with the high bit set on all but the last.
    ''' For 480, the low 7 bits give 96, and the remaining 3 becomes 3 Or 128 = 131, so the bytes
    ''' are 131, 96.
    ''' </summary>
    Private Shared Function Tid(T As Integer) As String
        Dim S As String = ChrW(T And &H7F)
        T >>= 7
        While T > 0
            S = ChrW((T And &H7F) Or &H80) & S
            T >>= 7
        End While
        Return S
    End Function
    Private Shared Function Meta(T As Integer, Type As Integer, Data As String) As String
        ' Meta event: delta time, &HFF, type, variable-length data length, then the data.
        Return Tid(T) & ChrW(&HFF) & ChrW(Type) & Tid(Data.Length) & Data
    End Function
    Private Shared Function Node(T As Integer, Nr As Integer) As String
        ' Note-on on channel 0 with velocity 100; Slip sends the matching note-off with velocity
        ' 0.
        Return Tid(T) & ChrW(&H90) & ChrW(Nr) & ChrW(100)
    End Function
    Private Shared Function Slip(T As Integer, Nr As Integer) As String
        Return Tid(T) & ChrW(&H80) & ChrW(Nr) & ChrW(0)
    End Function
    Private Shared Function Lang(N As Integer) As String
        ' Big-endian 32-bit length, as chunk headers require.
        Return ChrW((N >> 24) And 255) & ChrW((N >> 16) And 255) & ChrW((N >> 8) And 255) & ChrW(N And 255)
    End Function
    Private Shared Function Spor(Data As String) As String
        ' The end-of-track meta event is appended before measuring, so the chunk length includes
        ' it.
        Data &= Meta(0, &H2F, "")
        Return "MTrk" & Lang(Data.Length) & Data
    End Function

    ' Klokkespillet har noderne 60, 62, 64 og 65 (AN50, AN52, AN54, AN55), ikke 48.
    Public Sub New()
        ' Only these four bell functions exist, each with a duration of 300 ms. That duration is
        ' the "/300" that Noder shows for every note.
        PubData = New ClassMelnovikfil
        PubData.AFunktion = {"AN50", "AN52", "AN54", "AN55"}.Select(Function(F) New StructAFunktion With {.Funktion = F}).ToArray()
        PubData.Funktionsnavn = {"AN50", "AN52", "AN54", "AN55"}.Select(Function(F) New StructFunktionsnavn With {.Funktion = F, .Varighed = 300}).ToArray()
    End Sub

    ' Lukker den dialog, som koden åbner, med Handling, så testen ikke venter på en bruger.
    Private Shared Sub NaarDialog(Handling As Action(Of Form))
        ' The timer stops itself before running Handling, so the action runs once, for the first
        ' modal form found, even if Handling pumps messages.
        Dim Ur As New Timer With {.Interval = 100}
        AddHandler Ur.Tick, Sub()
                                Dim Dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F.Modal)
                                If Dialog Is Nothing Then Return
                                Ur.Stop()
                                Handling(Dialog)
                            End Sub
        Ur.Start()
    End Sub

    Private Shared Function Noder() As String()
        ' Each note is rendered as "function@start ms/duration ms" so a whole result can be
        ' compared as one array.
        Return PubMIDIInfo.KlokkespilFunktion.Select(Function(N) N.Funktion & "@" & N.RelativStarttid & "/" & N.VarighedBeregnet).ToArray()
    End Function

    <Fact>
    Public Sub Vis_LaeserTeksterSporOgNoderEfterTempo()
        Dim Filnavn = DanMIDIfil()

        ' At tempo 120, 480 ticks are 500 ms, so notes fall at 0, 500 and 1000 ms. From tick 960
        ' the tempo is 60, so 480 ticks are 1000 ms: note 65 at tick 1440 lands at 2000 ms, and
        ' its note-off at tick 1920 gives the total of 3000 ms.
        Assert.True(IndlaesMIDIfil(Filnavn, True))

        Assert.Equal("Test melodi", PubMIDIInfo.Tekst1)
        Assert.Equal("En tekst", PubMIDIInfo.Tekst)
        Assert.Equal("(c) Test", PubMIDIInfo.Copyright)
        ' The name of track 0 is the sequence name. Note counts are per track and count every
        ' note-on, including 48 and the duplicate 64.
        Assert.Equal({"Test melodi", "Melodi", "Bas", "Tom"}, PubMIDIInfo.MIDISpor.Select(Function(S) S.Spornavn).ToArray())
        Assert.Equal({0, 4, 2, 0}, PubMIDIInfo.MIDISpor.Select(Function(S) S.AntalNoder).ToArray())
        ' 48 findes ikke i klokkespillet, og 64 ved 1000 ms fra basen er dobbelt.
        Assert.Equal({"AN50@0/300", "AN52@500/300", "AN54@1000/300", "AN55@2000/300"}, Noder())
        Assert.Equal(4, PubMIDIInfo.AntalNoder)
        Assert.Equal(3000, PubMIDIInfo.Varighed)
        Assert.Contains(Melnovik.My.Resources.midiNodenFindesIkke, PubMIDIInfo.Visning)
        Assert.Contains(String.Format(Melnovik.My.Resources.midiAntalNoderIaltDobbelt, 1), PubMIDIInfo.Visning)
    End Sub

    <Fact>
    Public Sub Import_SporvalgBrugerKunDeValgteSpor_AnnullerGiverFalse()
        Dim Filnavn = DanMIDIfil()

        ' The action deselects item 1 and confirms. Only track 2 is then used, and only its 64 at
        ' 1000 ms becomes a bell note, while Varighed stays 3000.
        NaarDialog(Sub(F)
                       CType(F, frmMIDISpor).livSpor.Items(1).Selected = False
                       CType(F, frmMIDISpor).OK_Button.PerformClick()
                   End Sub)
        Assert.True(IndlaesMIDIfil(Filnavn, False))
        Assert.Equal({False, False, True, False}, PubMIDIInfo.MIDISpor.Select(Function(S) S.BrugesIProgram).ToArray())
        Assert.Equal({"AN54@1000/300"}, Noder())
        Assert.Equal(3000, PubMIDIInfo.Varighed)

        ' Cancel makes IndlaesMIDIfil return False and leaves the notes from the previous import
        ' in place.
        NaarDialog(Sub(F) CType(F, frmMIDISpor).Cancel_Button.PerformClick())
        Assert.False(IndlaesMIDIfil(Filnavn, False))
        Assert.Equal({"AN54@1000/300"}, Noder())
    End Sub

    <Fact>
    Public Sub FilDerIkkeErMIDI_GiverFalse()
        Dim Filnavn = Path.GetTempFileName()
        File.WriteAllText(Filnavn, "Ingen MIDI her")
        ' PubMIDIInfo is reset so that a Null result can only come from this call, not from an
        ' earlier test.
        PubMIDIInfo = New StructMIDIInfo

        ' The dialog shown for the bad file is simply closed, and the import returns False without
        ' creating bell functions.
        NaarDialog(Sub(F) F.Close())
        Assert.False(IndlaesMIDIfil(Filnavn, False))
        Assert.Null(PubMIDIInfo.KlokkespilFunktion)
    End Sub

End Class
