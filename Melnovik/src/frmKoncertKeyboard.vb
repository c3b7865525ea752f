Public Class frmKoncertKeyboard
#Region "Deklarations"
    'Timer variable
    Dim glTimerKommandoInterval As Integer              'Gemmer frmControl's timer intervaller, fordi de ændres undervejs.
    Dim glTimerTidInterval As Integer
    Structure structKeyboard                            'opret struktur til lagring af node info.
        Dim Nodekode As String                          'Nodekode
        Dim NodeFunktion As String                      'Den samlede klokkespil kode der skal sendes til BM14000
        Dim NodeFarve As Brush                          'Nodefarve
        Dim NodeFarveNedtrykt As Brush
        Dim Nedtrykt As Boolean
        Dim Aktiv As Boolean                            'Funktion aktiv (i kapitlet)
        Dim Punkt() As PointF                           'Punkter der skal bruges til at tegne
        Dim PCTegn As String                            'Hvilket tegn der skal trykkes på PC tastaturet for at spille noden
        Dim PCTegnFarve As Brush                        'Hvilken farve skal tegnet være
        Dim PCTegnPunkt As PointF                       'Koordinater til tegnets placering
    End Structure
    ''' <summary>
    ''' Indexed by MIDI note number.
    ''' </summary>
    Dim Noder(132) As structKeyboard
    Dim g As Graphics
    Dim MinNodenr As Integer
    Dim MaxNodenr As Integer
    Dim MinNodenrAktiv As Integer
    Dim PCKeyValues() As Integer
    Dim NodeBuffer(99) As Integer                       'Indeholder nodenumre der skal udskrives til BM14000
    Dim SenestIndlagtIndex As Integer
    Dim SenestUdtagetIndx As Integer
    Dim Kommando As String
    Enum bmSpiltype
        bmSpilStoppet
        bmInstrumentspil
        bmPCTastaturspil
    End Enum
    Dim SpilType As bmSpiltype

    'Konstanter
    'Konstant til at udregne MIDI frekvenser
    Dim MIDIFrekvenser(127) As Double                   'MIDI frekvens for hver node

    Dim WithEvents Instrument As ClassInstrument

    Dim TangentFont As New Font("Arial", 8, FontStyle.Regular)

    Dim BlokerDvaleTaeller As Integer = 0               'Tæller timer ticks mellem blokering af dvale
#End Region

#Region "Buttons"
    Private Sub btnLuk_Click(sender As Object, e As EventArgs) Handles btnLuk.Click
        If btnLuk.Text = My.Resources.genLuk Then               'Vi er i normal tilstand og knappen skal lukke
            Me.Close()
        Else                                                    'Vi kører og knappen skal være Stop
            StopSpil()
        End If
    End Sub

    Public Sub StopSpil()
        Dim bmEcoSpiltype As bmSpiltype
        ' The play type is read before it is reset, because the instrument is only opened for
        ' instrument play. Close is still tried in every other state, including when already
        ' stopped. Failures are only logged as warning 3321.
        bmEcoSpiltype = SpilType
        frmControl.TimerKommando.Interval = glTimerKommandoInterval     'Gendan Timer kommando intervallet
        Timer1.Enabled = False
        SpilType = bmSpiltype.bmSpilStoppet
        lbLydenheder.Enabled = True
        gbVisning.Enabled = True
        SaetBtnSpil()
        If bmEcoSpiltype <> bmSpiltype.bmPCTastaturspil Then
            Try
                Instrument.Close()
            Catch ex As Exception
                GenerelleFunktionerFiler.SkrivFejl(3321, "W", My.Resources.medd3321a & vbCrLf &
                                                 My.Resources.medd3321b & vbCrLf & vbCrLf &
                                                 My.Resources.medd3321c & vbCrLf & vbCrLf &
                                                 My.Resources.medd3321d & vbCrLf &
                                                 ex.Message, "", "", "")
            End Try
        End If
        btnLuk.Enabled = True
        btnLuk.Text = My.Resources.genLuk
        btnLuk.Select()
    End Sub

    Private Sub btnSpil_Click(sender As Object, e As EventArgs) Handles btnSpil.Click   'Start spil
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard btnSpil_Click", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        ' Resetting both indexes empties the buffer, so notes left from an earlier run are never
        ' sent.
        SenestIndlagtIndex = 0
        SenestUdtagetIndx = 0
        lbLydenheder.Enabled = False
        gbVisning.Enabled = False
        btnSpil.Enabled = False
        btnLuk.Enabled = True
        btnLuk.Text = My.Resources.genAfbryd
        btnLuk.Select()
        GenerelleFunktionerThreadExecution.BlokerDvaleStart()
        frmControl.TimerKommando.Interval = 1
        Timer1.Interval = 1
        Timer1.Enabled = True                                               'Start afsendelse af noder
        ' The PC keyboard entry is always the last item in the list, because Load adds it after
        ' the device names.
        If lbLydenheder.SelectedIndex = lbLydenheder.Items.Count - 1 Then   'PCTastatur
            SpilType = bmSpiltype.bmPCTastaturspil
            lblKeyboard.Refresh()
        Else
            SpilType = bmSpiltype.bmInstrumentspil
            Try
                With Instrument
                    .InputDeviceName = lbLydenheder.Text
                    .InputChannel = 0
                End With
                Instrument.Open()
            Catch ex As Exception
                GenerelleFunktionerFiler.SkrivFejl(3320, "W", My.Resources.medd3320a & vbCrLf &
                                                 My.Resources.medd3320b & vbCrLf & vbCrLf &
                                                 My.Resources.medd3320c & vbCrLf &
                                                 ex.Message, "", "", "")
            End Try
        End If
    End Sub

    Public Sub SaetBtnSpil()
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard SaetBtnSpil", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        If rbKunKeyboard.Checked Then
            btnSpil.Enabled = True
        Else
            ' The bell modes need the controller online and in concert substatus. Keyboard-only
            ' play is always allowed.
            If (PubOnline And (PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert)) Then
                btnSpil.Enabled = True
            Else
                btnSpil.Enabled = False
            End If
        End If

        If (PubOnline And (PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert)) Then
            lblKoncertStartet.Text = ""
        Else
            lblKoncertStartet.Text = My.Resources.konKoncertIkkeStartet
        End If
        If PubData.HW.Simulation = 0 Then
            lblDemoLyd.Text = ""
        Else
            lblDemoLyd.Text = My.Resources.konIngenLydIDemo
        End If

    End Sub

#End Region

    Private Sub frmKoncertKeyboard_Load(sender As Object, e As EventArgs) Handles Me.Load
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard frmKoncertKeyboard_Load", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        Timer1.Enabled = False
        ' When not online in concert mode, a manual connection is started and the dialog waits 1.5
        ' s on the UI thread before sending PLSTRT.
        If (PubOnline And (PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert)) Then
            frmControl.IndlaegKommando("PLSTRT", False, "1")
        Else
            frmControl.StartCOMVER("MANUEL")
            GenerelleFunktionerFiler.SkrivFejl(361, "E", My.Resources.medd0361, "", "", "")
            Threading.Thread.Sleep(1500)
            frmControl.IndlaegKommando("PLSTRT", False, "1")
        End If
        ' The intervals must be saved before any play starts, because btnSpil_Click sets
        ' TimerKommando to 1. StopSpil and FormClosing restore them from these fields.
        glTimerKommandoInterval = frmControl.TimerKommando.Interval     'Gemmer Timer kommando intervallet for frmControl
        glTimerTidInterval = frmControl.TimerTid.Interval
        lbLydenheder.Enabled = True
        gbVisning.Enabled = True
        rbKunKeyboard.Checked = True
        btnLuk.Text = My.Resources.genLuk
        btnLuk.Enabled = True
        SaetBtnSpil()
        SpilType = bmSpiltype.bmSpilStoppet
        ' The handlers are attached with AddHandler, not Handles clauses, so they only apply to
        ' this instance. A new ClassInstrument would need them attached again.
        Instrument = New ClassInstrument

        'Node on (aktivering) fra lydenheden
        AddHandler Instrument.NoteOn, AddressOf Instrument_NoteOn
        'Node off (deaktivering) fra lydenheden
        AddHandler Instrument.NoteOff, AddressOf Instrument_NoteOff

        ' With no note functions the dialog closes from inside Load.
        If Not DanKeyboard() Then       'Der findes ingen funktioner i kapitlet
            GenerelleFunktionerFiler.SkrivFejl(3322, "I", My.Resources.medd3322, "", "", "")
            Me.Close()
            Exit Sub
        Else                            'Der findes funktioner i kapitlet
            'Udregn frekvens for alle 128 midi noder
            Dim Kammertonesleje As Double = 440
            ' Each semitone is 2^(1/12) ≈ 1.05946 times the one below. With 440 at index 57, index
            ' 69 is 880 and index 45 is 220.
            MIDIFrekvenser(57) = Kammertonesleje
            For i As Integer = 58 To 127            'Udregn frekvensen for 58 til 127
                MIDIFrekvenser(i) = MIDIFrekvenser(i - 1) * 1.0594630943592953
            Next
            Kammertonesleje = 440
            For i As Integer = 56 To 0 Step -1      'Udregn frekvensen for 56 til 0
                MIDIFrekvenser(i) = MIDIFrekvenser(i + 1) / 1.0594630943592953
            Next
            lbLydenheder.Items.Clear()
            Try
                lbLydenheder.Items.AddRange(ClassInstrument.InDeviceNames())
            Catch ex As Exception
            End Try
            lbLydenheder.Items.Add(My.Resources.konkPCTastatur)
            If PubData.HW.PLNOTE Then
                Kommando = "PLNOTE" : Debug.Print(String.Format("Line {0} frmKoncertKeyboard kommando = PLNOTE", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
            Else
                Kommando = "PLNOTN"
            End If
            If lbLydenheder.Items.Count > 0 Then lbLydenheder.SelectedIndex = 0
            lbLydenheder.Select()
        End If
    End Sub

#Region "Eventhandler"
    Private Sub Instrument_NoteOn(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard Instrument_NoteOn started", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        ' Note is a Byte and can reach 255, while Noder only goes to 132.
        If Note < 0 Or Note > Noder.GetUpperBound(0) Then
            Exit Sub
        End If
        ' A NoteOn with velocity 0 queues nothing. It only clears the pressed look, like a
        ' NoteOff.
        If Velocity Then
            'Node on
            IndlaegNodetryk(Note)
        End If

        ' In the mode without display the pressed state is never set, so the keyboard is drawn
        ' unchanged.
        If rbSpilKlokkerUdenVisning.Checked Then        'Der skal ikke vises om der er Nodetryk på lydenheden.
        Else
            If Noder(Note).Aktiv Then
                If Velocity = 0 Then
                    Noder(Note).Nedtrykt = False
                Else
                    Noder(Note).Nedtrykt = True
                End If
            End If
        End If
    End Sub

    Private Sub Instrument_NoteOff(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)
        If Note < 0 Or Note > Noder.GetUpperBound(0) Then
            Exit Sub
        End If
        If rbSpilKlokkerUdenVisning.Checked Then        'Der skal ikke vises om der er Nodetryk på lydenheden.
        Else
            If Noder(Note).Aktiv Then
                Noder(Note).Nedtrykt = False
            End If
        End If
    End Sub

    Private Sub rbKunKeyboard_CheckedChanged(sender As Object, e As EventArgs) Handles rbKunKeyboard.CheckedChanged
        SaetBtnSpil()
    End Sub

    Private Sub rbSpilKlokkerUdenVisning_CheckedChanged(sender As Object, e As EventArgs) Handles rbSpilKlokkerUdenVisning.CheckedChanged
        SaetBtnSpil()
    End Sub

    Private Sub rbSpilKlokkermedVisning_CheckedChanged(sender As Object, e As EventArgs) Handles rbSpilKlokkermedVisning.CheckedChanged
        SaetBtnSpil()
    End Sub
#End Region

    Function DanKeyboard() As Boolean
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard DanKeyboard", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        Dim i As Integer, j As Integer          'Variable til loop
        Dim VC As Integer                       'Vinduesbredde
        Dim VH As Integer                       'Vindueshøjde
        Dim NH As Double                        'Højde af hvid node
        Dim NHS As Double                       'Højde af sort node
        Dim NWS As Double                       'Bredde af hvid node
        Dim lf As Double                        'Left
        Dim lastlp As Double                    'Højre kant af forrige sorte node
        Dim bw As Double                        'Bredde af sort node
        Dim VWC As Integer                      'Vinduesbredde i hvide celler
        Dim NrC As Integer                      'Nodens placering i oktaven for højeste node
        Dim PCKeyNr As Integer                  'Nummer i PCKeyValues, 0 til 23
        Dim Node As Double                      'Venstre kant af næste sorte node
        Dim NodeIOktav As Integer               'Nodens placering i oktaven

        If PubData.AFunktion Is Nothing Then Return False
        If PubData.AFunktion.Length = 0 Then Return False
        If Application.CurrentInputLanguage.Culture.KeyboardLayoutId = 1031 Then   'Tysk tastatur, Y og Z er byttet om
            ' The two tables differ only at index 0 and index 21. Index i must match the note
            ' MinNodenr + i in both KeyDown and KeyUp.
            PCKeyValues = New Integer() {89, 83, 88, 68, 67, 86, 71, 66, 72, 78, 74, 77, 81, 50, 87, 51, 69, 82, 53, 84, 54, 90, 55, 85}
        Else
            PCKeyValues = New Integer() {90, 83, 88, 68, 67, 86, 71, 66, 72, 78, 74, 77, 81, 50, 87, 51, 69, 82, 53, 84, 54, 89, 55, 85}
        End If

        'Nulstil alle noder og mærk dem inaktive
        For i = 0 To Noder.GetUpperBound(0)
            Noder(i).Nodekode = ""
            Noder(i).Aktiv = False
        Next
        MinNodenrAktiv = -1                     'Sæt til -1. Ved første aktive node sættes MinNodenrAktiv

        'Mærk objekter som enten aktive eller inaktive
        For i = 0 To PubData.AFunktion.GetUpperBound(0)
            If Mid(PubData.AFunktion(i).Funktion, 1, 2) = "AN" Then
                ' The two characters after "AN" are the note code. Its converted number is used
                ' directly as the index into Noder, which must stay within 0 to 132.
                j = GenerelleFunktionerKlokkespil.Nodekode2NodeMidinr(Mid(PubData.AFunktion(i).Funktion, 3, 2))   'Find node midi nr
                Noder(j).Nodekode = Mid(PubData.AFunktion(i).Funktion, 3, 2)                    'Nodekode
                Noder(j).NodeFunktion = PubData.AFunktion(i).Funktion               'Kommando til BM14000
                Noder(j).Aktiv = True                                    'Sæt nodens aktive status
                ' Takes the first "AN" entry as the lowest note and the last one as the highest.
                ' This only holds when PubData.AFunktion lists the notes in rising order.
                If MinNodenrAktiv = -1 Then Me.MinNodenrAktiv = j             'Den første node må have været den laveste
                MaxNodenr = j                                           'Sidste aktive node er den højeste
            End If
        Next
        If MinNodenrAktiv = -1 Then Return False

        'Nu kender vi højeste og laveste nodenummer. Tastaturet starter på C'et under den laveste node
        MinNodenr = MinNodenrAktiv - MinNodenrAktiv Mod 12
        NrC = MaxNodenr Mod 12                  'Tastaturet slutter på et C
        If NrC <> 0 Then MaxNodenr = MaxNodenr + 12 - NrC

        VC = lblKeyboard.ClientSize.Width - 2   'Hvor bred er klienten
        VH = lblKeyboard.ClientSize.Height - 2  'Hvor høj er klienten
        VWC = Fix((MaxNodenr - MinNodenr) / 12) * 7 + 1 'Vinduesbredde i hvide celler
        NWS = VC / (Fix((MaxNodenr - MinNodenr) / 12) * 7 + 1) 'Bredde af hvid node
        ' The white width divides the width by the white keys. The black width divides it by every
        ' semitone. With VC = 660 and the range above, NWS = 660 / 22 = 30 and bw = 660 / 37 ≈
        ' 17.8.
        bw = VC / (MaxNodenr - MinNodenr + 1)   'Bredde af sort node
        'Sikring så noderne ikke bliver for brede
        If NWS > 30 Then
            bw *= 30 / NWS                      'Nødvendig for at tastaturet ikke bliver for bredt
            NWS = 30
        End If
        ' Key height follows the black width (ten times bw), limited by the label height. Black
        ' keys are 60 % of that.
        NH = GenerelleFunktionerFelter.Min(VH, CInt(bw * 10))   'Højde af hvide noder
        NHS = NH * 0.6                          'Højde af sorte noder
        ' Centres the keyboard in the label. lf is then the running left edge of the current white
        ' key.
        lf = (VC - (NWS * VWC)) / 2             'Venstrekant af tastaturet
        If lf < 0 Then lf = 0
        Node = lf
        'Placer punkter for alle noder
        PCKeyNr = 0
        For i = MinNodenr To MaxNodenr
            NodeIOktav = i Mod 12
            Select Case NodeIOktav
                Case 0, 5                                       'Hvid node med sort node til højre
                    If NodeIOktav = 0 Then
                        ' Left edge of the black key after C or F, at 13/22 or 12/22 of a white
                        ' key. Node carries this edge forward to the white key that follows.
                        Node = lf + NWS / 22 * 13
                    Else
                        Node = lf + NWS / 22 * 12
                    End If
                    ' MaxNodenr is always a C after the rounding, so the last key is a plain
                    ' rectangle with no notch for a black key.
                    If (i = MaxNodenr) Then            'Sidste node
                        ReDim Noder(i).Punkt(3)
                        Noder(i).Punkt(0) = New PointF(lf, 0)
                        Noder(i).Punkt(1) = New PointF(lf + NWS, 0)
                        Noder(i).Punkt(2) = New PointF(lf + NWS, NH)
                        Noder(i).Punkt(3) = New PointF(lf, NH)
                    Else
                        ReDim Noder(i).Punkt(5)
                        Noder(i).Punkt(0) = New PointF(lf, 0)
                        Noder(i).Punkt(1) = New PointF(Node, 0)
                        Noder(i).Punkt(2) = New PointF(Node, NHS)
                        Noder(i).Punkt(3) = New PointF(lf + NWS, NHS)
                        Noder(i).Punkt(4) = New PointF(lf + NWS, NH)
                        Noder(i).Punkt(5) = New PointF(lf, NH)
                    End If
                    If Noder(i).Aktiv Then                   'Node er aktiv
                        Noder(i).NodeFarve = Brushes.White
                        Noder(i).PCTegnFarve = Brushes.Black
                        Noder(i).PCTegnPunkt = New PointF(lf + NWS / 2, NH * 0.8)
                    Else
                        Noder(i).NodeFarve = Brushes.LightGray
                    End If
                    Noder(i).NodeFarveNedtrykt = Brushes.Green
                    Noder(i).Nedtrykt = False
                    lf = lf + NWS       'Venstrekant af næste node
                Case 2, 7, 9                                    'Hvid node med sorte noder på begge sider
                    ReDim Noder(i).Punkt(7)
                    ' Right edge of the black key to the left. The white key outline is notched
                    ' around both neighbouring black keys.
                    lastlp = Node + bw
                    Select Case NodeIOktav
                        Case 2
                            Node = lf + 2 * NWS - NWS / 22 * 13 - bw
                        Case 7
                            Node = lf + NWS - bw / 2
                        Case 9
                            Node = lf + 2 * NWS - NWS / 22 * 12 - bw
                    End Select
                    Noder(i).Punkt(0) = New PointF(lastlp, 0)
                    Noder(i).Punkt(1) = New PointF(Node, 0)
                    Noder(i).Punkt(2) = New PointF(Node, NHS)
                    Noder(i).Punkt(3) = New PointF(lf + NWS, NHS)
                    Noder(i).Punkt(4) = New PointF(lf + NWS, NH)
                    Noder(i).Punkt(5) = New PointF(lf, NH)
                    Noder(i).Punkt(6) = New PointF(lf, NHS)
                    Noder(i).Punkt(7) = New PointF(lastlp, NHS)
                    If Noder(i).Aktiv Then                   'Node er aktiv
                        Noder(i).NodeFarve = Brushes.White
                        Noder(i).PCTegnFarve = Brushes.Black
                        Noder(i).PCTegnPunkt = New PointF(lf + NWS / 2, NH * 0.8)
                    Else
                        Noder(i).NodeFarve = Brushes.LightGray
                    End If
                    Noder(i).NodeFarveNedtrykt = Brushes.Green
                    Noder(i).Nedtrykt = False
                    lf = lf + NWS       'Venstrekant af næste node
                Case 4, 11                                      'Hvid node med sort node til venstre
                    lastlp = Node + bw
                    ReDim Noder(i).Punkt(5)
                    Noder(i).Punkt(0) = New PointF(lastlp, 0)
                    Noder(i).Punkt(1) = New PointF(lf + NWS, 0)
                    Noder(i).Punkt(2) = New PointF(lf + NWS, NH)
                    Noder(i).Punkt(3) = New PointF(lf, NH)
                    Noder(i).Punkt(4) = New PointF(lf, NHS)
                    Noder(i).Punkt(5) = New PointF(lastlp, NHS)
                    If Noder(i).Aktiv Then                   'Node er aktiv
                        Noder(i).NodeFarve = Brushes.White
                        Noder(i).PCTegnFarve = Brushes.Black
                        Noder(i).PCTegnPunkt = New PointF(lf + NWS / 2, NH * 0.8)
                    Else
                        Noder(i).NodeFarve = Brushes.LightGray
                    End If
                    Noder(i).NodeFarveNedtrykt = Brushes.Green
                    Noder(i).Nedtrykt = False
                    lf = lf + NWS       'Venstrekant af næste node
                Case 1, 3, 6, 8, 10                             'Sorte node
                    ReDim Noder(i).Punkt(3)
                    Noder(i).Punkt(0) = New PointF(Node, 0)
                    Noder(i).Punkt(1) = New PointF(Node + bw, 0)
                    Noder(i).Punkt(2) = New PointF(Node + bw, NHS)
                    Noder(i).Punkt(3) = New PointF(Node, NHS)
                    If Noder(i).Aktiv Then                   'Node er aktiv
                        Noder(i).NodeFarve = Brushes.Black
                        Noder(i).PCTegnFarve = Brushes.White
                        Noder(i).PCTegnPunkt = New PointF(Node + bw / 2, NHS * 0.8)
                    Else
                        Noder(i).NodeFarve = Brushes.DarkGray
                    End If
                    Noder(i).NodeFarveNedtrykt = Brushes.Green
                    Noder(i).Nedtrykt = False
            End Select
            ' PC keys are handed out in order from MinNodenr, counting black and inactive keys
            ' too. So only the first 24 semitones of the drawn range get a key, and key i always
            ' plays MinNodenr + i.
            If PCKeyNr <= PCKeyValues.GetUpperBound(0) Then
                Noder(i).PCTegn = CStr(Chr(PCKeyValues(PCKeyNr)))
                PCKeyNr = PCKeyNr + 1
            Else
                Noder(i).PCTegn = ""
            End If
        Next
        lblKeyboard.Refresh()
        Return True
    End Function

    Private Sub lblKeyboard_Paint(sender As Object, e As PaintEventArgs) Handles lblKeyboard.Paint
        ' Draws only the rounded range. The Punkt arrays are set by DanKeyboard.
        For j As Integer = MinNodenr To MaxNodenr
            If Noder(j).Nedtrykt Then
                e.Graphics.FillPolygon(Noder(j).NodeFarveNedtrykt, Noder(j).Punkt)
            Else
                e.Graphics.FillPolygon(Noder(j).NodeFarve, Noder(j).Punkt)
            End If
            e.Graphics.DrawPolygon(Pens.Black, Noder(j).Punkt)
            If SpilType = bmSpiltype.bmPCTastaturspil Then
                If Noder(j).Aktiv And Noder(j).PCTegn <> "" Then
                    Dim PixelStrL As SizeF = e.Graphics.MeasureString(Noder(j).PCTegn, TangentFont, 30)
                    e.Graphics.DrawString(Noder(j).PCTegn, TangentFont, Noder(j).PCTegnFarve, Noder(j).PCTegnPunkt.X - PixelStrL.Width / 2, Noder(j).PCTegnPunkt.Y)
                End If
            End If
        Next
    End Sub

#Region "Udskriv til controlkanalen"

#Region "Udskriv til Controlkanalen"
    Public Sub IndlaegNodetryk(Nodenr As Integer)           'Indlægger node der skal udskrives når det bliver deres tur
        Static NrCNN As Integer
        Debug.Print(String.Format("Line {1} frmKoncertKeyboard Indlæg node = {0}", Nodenr, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        ' In keyboard-only mode nothing is queued. Inactive notes only play the exclamation sound.
        If rbKunKeyboard.Checked Then       'Der skal ikke udskrives
            Exit Sub
        End If
        If Not Noder(Nodenr).Aktiv Then                          'Noden er ikke aktiv
            System.Media.SystemSounds.Exclamation.Play()
        Else                                                        'Noden er aktiv, indlæg den.
            ' NodeBuffer is a ring of 100 slots. Both indexes point at the slot last written or
            ' last read, so equal indexes mean empty. One slot is always left unused to tell full
            ' from empty, so at most 99 notes can wait.
            NrCNN = SenestIndlagtIndex + 1
            If NrCNN > NodeBuffer.GetUpperBound(0) Then NrCNN = 0
            ' When the buffer is full, the note is dropped and only a beep is played.
            If NrCNN = SenestUdtagetIndx Then                    'Bufferen er fyldt
                System.Media.SystemSounds.Beep.Play()
            Else
                NodeBuffer(NrCNN) = Nodenr
                SenestIndlagtIndex = NrCNN
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Static NrCFN As Integer
        Static ReturVaerdi As Integer
        Static strKommando As String
        ' The timer is stopped while a tick runs, so slow command handling cannot make ticks
        ' overlap. Every exit re-enables it, except the stop on return value 9.
        Timer1.Enabled = False                              'Så de ikke lægges i kø.
        If rbSpilKlokkerUdenVisning.Checked Then
        Else
            ' The keyboard is redrawn every tick to show the pressed states set by the note and
            ' key handlers.
            lblKeyboard.Refresh()
        End If
        BlokerDvaleTaeller += 1
        ' The counter must pass 1000, so sleep is blocked again every 1001 ticks.
        If BlokerDvaleTaeller > 1000 Then                   'Bloker dvale for hver 1000 ticks
            GenerelleFunktionerThreadExecution.BlokerDvale()
            BlokerDvaleTaeller = 0
        End If

        If SenestUdtagetIndx = SenestIndlagtIndex Then      'Alle noder er udtaget og buffer er tom
            Timer1.Enabled = True                           'Aktiver Timer1
            Exit Sub                                        'Vend tilbage til Windows
        Else                                                'Der er noder der skal udsendes
            NrCFN = SenestUdtagetIndx + 1
            If NrCFN > NodeBuffer.GetUpperBound(0) Then NrCFN = 0
            strKommando = Noder(NodeBuffer(NrCFN)).NodeFunktion
            ' Collects every note between the last sent slot and the last stored slot into one
            ' command, separated by ";", so a burst of notes goes out as a single IndlaegKommando
            ' call.
            While NrCFN <> SenestIndlagtIndex               'Behandl alle objekter i bufferen
                NrCFN += 1
                If NrCFN > NodeBuffer.GetUpperBound(0) Then NrCFN = 0
                strKommando &= ";" & Noder(NodeBuffer(NrCFN)).NodeFunktion
            End While
            ReturVaerdi = frmControl.IndlaegKommando(Kommando, False, strKommando)   'Sæt kommandoerne i udskrivnings kø
            ' The read index only moves on a return of 0. For any other value except 9, the notes
            ' stay in the buffer and the whole batch is built again on the next tick, together
            ' with anything added since.
            If ReturVaerdi = 0 Then                         'Kommando udføres
                SenestUdtagetIndx = NrCFN
            ElseIf ReturVaerdi = 9 Then         'En fejl som betyder at vi skal STOPPE og ikke fortsætte.
                StopSpil()
                Exit Sub
            End If
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub frmKoncertKeyboard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        StopSpil()
        ' Restores both saved intervals after StopSpil.
        frmControl.TimerKommando.Interval = glTimerKommandoInterval
        frmControl.TimerTid.Interval = glTimerTidInterval
    End Sub

#End Region

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Static ValueNr As Integer              'Index i PCKeyValues for Windows KeyValue
        ' PrintScreen is handled before the play check, so a printout works also when play is
        ' stopped.
        If e.KeyCode = Keys.PrintScreen Then
            If e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
                jpPrtForm.Print(Me)
                e.Handled = True
            End If
        End If
        Debug.Print(String.Format("Line {0} frmKoncertKeyboard frmControl_KeyUp", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        If SpilType <> bmSpiltype.bmPCTastaturspil Then Exit Sub
        ValueNr = System.Array.IndexOf(PCKeyValues, e.KeyValue)
        If ValueNr < 0 Then         'Nummer ikke fundet i liste
            Exit Sub
        End If
        If Noder(MinNodenr + ValueNr).Aktiv Then
            If Not rbSpilKlokkerUdenVisning.Checked Then
                ' Releasing a PC key only clears the pressed look. No command is sent.
                Noder(MinNodenr + ValueNr).Nedtrykt = False
            End If
        End If
        e.Handled = True
    End Sub


    Private Sub frmControl_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Static ValueNr As Integer
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' F1 and Help open help topic 2120, and play is not checked for them.
            GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmKoncertKeyboard)
            e.Handled = True
        Else
            Debug.Print(String.Format("Line {1} frmKoncertKeyboard KeyCode = {0} ", e.KeyCode, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
            If SpilType <> bmSpiltype.bmPCTastaturspil Then Exit Sub
            ValueNr = System.Array.IndexOf(PCKeyValues, e.KeyValue)
            If ValueNr < 0 Then
                Exit Sub
            End If
            If Noder(MinNodenr + ValueNr).Aktiv Then
                IndlaegNodetryk(MinNodenr + ValueNr)
                If Not rbSpilKlokkerUdenVisning.Checked Then Noder(MinNodenr + ValueNr).Nedtrykt = True
            End If
            e.Handled = True
            Debug.Print(String.Format("Line {1} frmKoncertKeyboard MinNodenr = {0} ", MinNodenr, New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber()))
        End If

    End Sub

#End Region

End Class
