Imports NAudio.Midi

''' <summary>
''' Indlæsning af standard MIDI filer til klokkespil og klokkekoncert. Filen læses af NAudio.Midi;
''' noderne bliver til klokkespilfunktioner "AN" + nodekode (NodeMidinr2Nodekode) med starttid i
''' msek efter filens tempo.
''' </summary>
Module GenerelleFunktionerMIDI

    ''' <summary>
    ''' One entry per track, at the same index as the track in the file. BrugesIProgram starts True
    ''' only for tracks that hold notes, and frmMIDISpor can change it.
    ''' </summary>
    Friend Structure StructMIDISpor
        Friend Spornavn As String
        Friend AntalNoder As Integer
        Friend BrugesIProgram As Boolean
    End Structure

    Friend Structure StructMIDIInfo
        Friend Tekst As String                  ' Første tekst i filen
        Friend Tekst1 As String                 ' Første spornavn, dvs. titlen
        Friend Copyright As String
        Friend AntalNoder As Integer            ' Antal noder i KlokkespilFunktion
        Friend Varighed As Integer              ' Msek til sidste hændelse i de brugte spor
        Friend MIDISpor() As StructMIDISpor
        Friend KlokkespilFunktion() As StructKlokkespilFunktion
        Friend Visning As String                ' Udskrift af filen til frmVisMIDI
    End Structure

    ''' <summary>
    ''' Replaced as a whole by IndlaesMIDIfil after a successful read. It also holds the new,
    ''' half-built info while frmMIDISpor is open, because the dialog reads and edits this variable.
    ''' </summary>
    Friend PubMIDIInfo As StructMIDIInfo

    ''' <summary>
    ''' Fills PubMIDIInfo from the file. Vis = True (for frmVisMIDI) uses every track and writes the
    ''' listing in Visning. Vis = False lets the user choose in frmMIDISpor when more than one track
    ''' has notes; Cancel there returns False and leaves PubMIDIInfo as it was. Notes with no "AN"
    ''' function in the configuration are left out, and so is the same note struck again at the
    ''' same time (e.g. by another used track). A file that cannot be read as MIDI gives message
    ''' 3280 and False.
    ''' </summary>
    Friend Function IndlaesMIDIfil(Filnavn As String, Vis As Boolean) As Boolean
        Dim Fil As MidiFile
        Try
            ' False turns off NAudio's strict checking, so the file is parsed more leniently; any
            ' exception still ends in message 3280.
            Fil = New MidiFile(Filnavn, False)
        Catch ex As Exception
            SkrivFejl(3280, "N", My.Resources.medd3280, Filnavn, ex.Message, "")
            Return False
        End Try

        Dim Info As New StructMIDIInfo With {.Tekst = "", .Tekst1 = "", .Copyright = "", .Visning = ""}
        ' Tempo events are taken from every track, not only the used ones, so a tempo map in a
        ' track without notes still times the notes of the other tracks.
        Dim Tempi As List(Of TempoEvent) = (From Spor In Fil.Events From H In Spor Where TypeOf H Is TempoEvent
                                            Select CType(H, TempoEvent)).OrderBy(Function(T) T.AbsoluteTime).ToList()
        ' Each call walks Tempi from the start, so converting one event costs one pass over the
        ' tempo changes.
        Dim MSek = Function(Tick As Long) Tick2MSek(Tick, Tempi, Fil.DeltaTicksPerQuarterNote)
        Dim MedNoder As Integer = 0

        ReDim Info.MIDISpor(Fil.Tracks - 1)
        For i As Integer = 0 To Fil.Tracks - 1
            Info.MIDISpor(i).Spornavn = ""
            For Each H As MidiEvent In Fil.Events(i)
                ' NAudio's IsNoteOn is False for a note-on with velocity 0, so those are not
                ' counted as notes here or below.
                If MidiEvent.IsNoteOn(H) Then Info.MIDISpor(i).AntalNoder += 1
                If TypeOf H Is TextEvent Then
                    Dim Txt As String = CType(H, TextEvent).Text
                    Select Case CType(H, TextEvent).MetaEventType
                        Case MetaEventType.SequenceTrackName
                            ' The first text of each kind wins, with tracks scanned in file order;
                            ' Tekst1 is therefore the first track name found in any track.
                            If Info.MIDISpor(i).Spornavn = "" Then Info.MIDISpor(i).Spornavn = Txt
                            If Info.Tekst1 = "" Then Info.Tekst1 = Txt
                        Case MetaEventType.TextEvent
                            If Info.Tekst = "" Then Info.Tekst = Txt
                        Case MetaEventType.Copyright
                            If Info.Copyright = "" Then Info.Copyright = Txt
                    End Select
                End If
            Next
            If Info.MIDISpor(i).Spornavn = "" Then Info.MIDISpor(i).Spornavn = String.Format(My.Resources.midiSpor, i + 1)
            ' A track without notes can never be used; the dialog only decides among tracks that
            ' have notes.
            Info.MIDISpor(i).BrugesIProgram = Info.MIDISpor(i).AntalNoder > 0
            If Info.MIDISpor(i).AntalNoder > 0 Then MedNoder += 1
        Next

        ' Sporvalg. frmMIDISpor arbejder på PubMIDIInfo.
        If Not Vis And MedNoder > 1 Then
            ' Assigning the structure copies its fields, but MIDISpor is the same array in Info
            ' and PubMIDIInfo, so edits made in the dialog reach Info either way.
            Dim Forrige As StructMIDIInfo = PubMIDIInfo
            PubMIDIInfo = Info
            If frmMIDISpor.ShowDialog() <> DialogResult.OK Then
                PubMIDIInfo = Forrige
                Return False
            End If
            ' Brings the choices back in case the dialog replaced the array instead of editing it.
            Info.MIDISpor = PubMIDIInfo.MIDISpor
        End If

        ' Noderne fra de brugte spor, sorteret efter starttid
        Dim Noder As New List(Of StructKlokkespilFunktion)
        ' Key is function code, ";" and start in msek, e.g. code & ";1500". A second strike of the
        ' same note at the same rounded millisecond, from any used track, is counted in Dobbelte
        ' and dropped.
        Dim Taget As New HashSet(Of String)
        Dim Dobbelte As Integer = 0
        Dim Udskrift As New System.Text.StringBuilder
        If Vis Then
            Udskrift.AppendLine(String.Format(My.Resources.midiFilnavn, Filnavn))
            Udskrift.AppendLine(String.Format(My.Resources.midiFilformat, Fil.FileFormat, Fil.Tracks, Fil.DeltaTicksPerQuarterNote))
        End If
        For i As Integer = 0 To Fil.Tracks - 1
            If Vis Then
                Udskrift.AppendLine()
                Udskrift.AppendLine(String.Format(My.Resources.midiSpor, i + 1))
                Udskrift.AppendLine(String.Format(My.Resources.midiSporAntalNoder, Info.MIDISpor(i).AntalNoder))
                ' The time of the last event in the track, which is usually its end-of-track
                ' event.
                If Fil.Events(i).Count > 0 Then Udskrift.AppendLine(String.Format(My.Resources.midiSporLængde, MSek(Fil.Events(i)(Fil.Events(i).Count - 1).AbsoluteTime)))
                Udskrift.AppendLine(My.Resources.midiNodeStarttid)
            End If
            ' In display mode unused tracks are still listed event by event, but the checks below
            ' keep their notes out of Noder and Varighed.
            If Not Vis And Not Info.MIDISpor(i).BrugesIProgram Then Continue For
            For Each H As MidiEvent In Fil.Events(i)
                Dim Start As Integer = MSek(H.AbsoluteTime)
                Dim Linie As String = If(Vis, HaendelsesTekst(H), "")
                ' Varighed takes every event of a used track, including end-of-track, so it can be
                ' later than the last note.
                If Info.MIDISpor(i).BrugesIProgram Then Info.Varighed = Math.Max(Info.Varighed, Start)
                If MidiEvent.IsNoteOn(H) And Info.MIDISpor(i).BrugesIProgram Then
                    Dim Node As NoteOnEvent = CType(H, NoteOnEvent)
                    Dim Funktion As String = "AN" & NodeMidinr2Nodekode(Node.NoteNumber)
                    ' A negative index means the configuration has no A function for this note, so
                    ' it cannot be played.
                    If PubData.GetAFunktionIndex(Funktion) < 0 Then
                        Linie &= " " & My.Resources.midiNodenFindesIkke
                    ElseIf Not Taget.Add(Funktion & ";" & Start) Then
                        Dobbelte += 1
                        Linie &= " " & My.Resources.midiNode1
                    Else
                        ' VarighedBeregnet is the configured duration of the function, not the
                        ' length of the note in the file.
                        Noder.Add(New StructKlokkespilFunktion With {.Funktion = Funktion, .RelativStarttid = Start, .Velocity = Node.Velocity,
                                                                    .VarighedBeregnet = PubData.GetFunktionsVarighed(Funktion)})
                    End If
                End If
                If Linie <> "" Then Udskrift.AppendLine(Tal2Str(Start) & vbTab & Linie)
            Next
        Next

        ' OrderBy is stable, so notes with the same start keep their track order.
        Info.KlokkespilFunktion = Noder.OrderBy(Function(N) N.RelativStarttid).ToArray()
        Info.AntalNoder = Noder.Count
        If Vis Then
            Udskrift.AppendLine()
            Udskrift.AppendLine(String.Format(My.Resources.midiFillængde, Info.Varighed))
            Udskrift.AppendLine(String.Format(My.Resources.midiAntalNoderIalt, Info.AntalNoder))
            If Dobbelte > 0 Then Udskrift.AppendLine(String.Format(My.Resources.midiAntalNoderIaltDobbelt, Dobbelte))
            Info.Visning = Udskrift.ToString()
        End If
        ' Reached only on success; the failure paths above leave PubMIDIInfo untouched.
        PubMIDIInfo = Info
        Return True
    End Function

    ''' <summary>Tick til msek efter tempoerne indtil da; 500000 µs pr. kvartnode før det første.</summary>
    Private Function Tick2MSek(Tick As Long, Tempi As List(Of TempoEvent), TicksPrKvart As Integer) As Integer
        ' Example: 480 ticks per quarter, 500000 µs until a tempo of 250000 at tick 960. Tick 1440
        ' gives 960 × 500000 / 480 / 1000 = 1000 ms plus 480 × 250000 / 480 / 1000 = 250 ms, so
        ' 1250.
        Dim Tid As Double = 0
        Dim Fra As Long = 0
        Dim Tempo As Integer = 500000
        For Each T As TempoEvent In Tempi
            ' A tempo change at or after the tick does not affect it; one exactly at the tick
            ' would add a zero-length segment anyway.
            If T.AbsoluteTime >= Tick Then Exit For
            Tid += (T.AbsoluteTime - Fra) * CDbl(Tempo) / TicksPrKvart / 1000
            Fra = T.AbsoluteTime
            Tempo = T.MicrosecondsPerQuarterNote
        Next
        Tid += (Tick - Fra) * CDbl(Tempo) / TicksPrKvart / 1000
        ' Math.Round rounds halves to even by default, so 2.5 ms becomes 2.
        Return CInt(Math.Round(Tid))
    End Function

    ''' <summary>Én linie i udskriften; "" for de kanalhændelser der ikke vises.</summary>
    Private Function HaendelsesTekst(H As MidiEvent) As String
        ' Note-on is tested first because it is a channel event, and every other channel event
        ' returns "" below.
        If MidiEvent.IsNoteOn(H) Then
            Dim Node As NoteOnEvent = CType(H, NoteOnEvent)
            Return String.Format(My.Resources.midiNode, Nodekode2Nodenavn(NodeMidinr2Nodekode(Node.NoteNumber)), Node.NoteNumber, Node.Velocity)
        End If
        If TypeOf H Is SysexEvent Then Return My.Resources.midiSystemExclusiveEvent
        If Not TypeOf H Is MetaEvent Then Return ""
        Dim Meta As MetaEvent = CType(H, MetaEvent)
        Select Case Meta.MetaEventType
            Case MetaEventType.SequenceTrackName : Return String.Format(My.Resources.midiTrackName, CType(H, TextEvent).Text)
            Case MetaEventType.TrackInstrumentName : Return String.Format(My.Resources.midiInstrumentName, CType(H, TextEvent).Text)
            Case MetaEventType.Copyright : Return String.Format(My.Resources.midiCopyright, CType(H, TextEvent).Text)
            Case MetaEventType.Lyric : Return String.Format(My.Resources.midiLyric, CType(H, TextEvent).Text)
            Case MetaEventType.Marker : Return String.Format(My.Resources.midiMarker, CType(H, TextEvent).Text)
            Case MetaEventType.CuePoint : Return String.Format(My.Resources.midiCuePoint, CType(H, TextEvent).Text)
            Case MetaEventType.TrackSequenceNumber : Return String.Format(My.Resources.midiSequenceNo, H.ToString().Split(" "c).Last())   ' Nummeret står kun sidst i ToString
            ' The data byte of the channel prefix is the channel number.
            Case MetaEventType.MidiChannel : Return String.Format(My.Resources.midiChannelprefix, CType(H, RawMetaEvent).Data(0))
            ' Tempo is NAudio's beats-per-minute value, rounded for display.
            Case MetaEventType.SetTempo : Return String.Format(My.Resources.midiSetTempo, CType(H, TempoEvent).MicrosecondsPerQuarterNote, Math.Round(CType(H, TempoEvent).Tempo))
            Case MetaEventType.SmpteOffset
                Dim S As SmpteOffsetEvent = CType(H, SmpteOffsetEvent)
                Return String.Format(My.Resources.midiSMPTEoffset, S.Hours, S.Minutes, S.Seconds, S.Frames, S.SubFrames)
            Case MetaEventType.TimeSignature : Return String.Format(My.Resources.midiTimeSignature, CType(H, TimeSignatureEvent).TimeSignature)
            Case MetaEventType.KeySignature
                Dim K As KeySignatureEvent = CType(H, KeySignatureEvent)
                ' MajorMinor 0 selects the first text; SharpsFlats follows the MIDI rule, positive
                ' for sharps and negative for flats.
                Return String.Format(If(K.MajorMinor = 0, My.Resources.midiKeySignature, My.Resources.midiKeySignature1), K.SharpsFlats)
            Case MetaEventType.SequencerSpecific : Return String.Format(My.Resources.midiSequencerSpecific, CType(H, SequencerSpecificEvent).Data.Length)
            Case MetaEventType.EndTrack : Return My.Resources.midiEndOfTrack
        End Select
        ' Text meta types not named above, such as a plain text event, are shown with the generic
        ' text line.
        If TypeOf H Is TextEvent Then Return String.Format(My.Resources.midiText, CType(H, TextEvent).Text)
        ' Any other meta type is shown by its numeric type code.
        Return String.Format(My.Resources.midiUnknownMetaa, CInt(Meta.MetaEventType)) & " " & My.Resources.midiUnknownMetab
    End Function

End Module
