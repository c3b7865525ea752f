Imports System.Media     'For at kunne tilgå beep
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Threading
Imports Melnovik.GenerelleFunktionerFelter
Imports Melnovik.GenerelleFunktionerThreadExecution
Imports Melnovik.GenerelleFunktionerHjaelp
Imports Melnovik.ClassInstrument
Imports Melnovik.GenerelleFunktionerFiler


Public Class frmUdgangstestIndspil

   Private glTimerKommandoInterval As Integer
   Private glTimerTidInterval As Integer

   Structure structNodeBuffer
      Dim Udgang1 As Integer
      Dim Nedtrykt As Boolean
      Dim Tid As DateTime
   End Structure

   Structure structUdgang
      Dim Nodekode As String           'xx
      Dim Udgang As String             'xx
      Dim Navn As String                'Udgangens kort navn
      Dim NavnGraphics As Graphics      'Findes ved bestemmelse af fontstørrelse og bruges til udskrivning af navn

      Dim AabenTid As DateTime   'Seneste åbne ur tid for udgangen
      Dim LukTid As DateTime     'Seneste luk-tid for udgangen
      Dim AabenTidDP2000 As String  'Seneste tid udsendt til DP2000 (for åben node). Bruges til log
      '                           ' Svarer stort set til AabenTid (for at tjekke beregning).
      '                           ' Er tom hvis tid ikke løbende sendes til DP2000
      Dim NodeFunktion As String       'v
      Dim NodeFarve As Brush           'v
      Dim NodeFarveNedtryktAktiv As Brush       'Node er nedtrykt og udgang er aktiv
      Dim NodeFarveNedtryktIkkeAktiv As Brush   'Node er nedtrykt men udgang er ikke aktiv
      Dim Nedtrykt As Boolean          'v       'Node nedtrykt. Udgang kan være aktiv eller ikke.
      Dim Aktiv As Boolean          'v          'Udgangen er i brug (fra input filens States section)
      Dim Punkt() As PointF            'Punkter til at tegne rektangel
      Dim PCTegn As String               'Nummer på node som det fremgår af tangenten
      Dim PCTegnFarve As Brush               'Tegn farve
      Dim PCTegnPunkt As PointF               'Tegn punktets venstre ende
      Dim NavnPunkt As PointF               'Tegn punktets venstre ende
   End Structure
   Dim Udgange(69) As structUdgang     'Skal altid være mindst 1

   Dim NodenrPåUdgang01 As Integer = 36        'Nodenr der svarer til udgang 01
   Dim NodenrPåUdgang07 As Integer = 42        'Nodenr der svarer til udgang 07

   Dim NodeBuffer(99) As structNodeBuffer

   Dim SenestIndlagtIndex As Integer
   Dim SenestUdtagetIndx As Integer
   Dim BlokerDvaleTaeller As Integer = 0          'Antal i timer-interval uden at der sker noget. Sættes først til X + 1 når angivent værdi er nået.
   Private WithEvents Instrument As ClassInstrument

   Private TangentFont As New Font("Arial", 6, FontStyle.Regular)

   Dim AktuelUdgangstestFilnavn As String
   Dim Logningsnr As Integer        'Løbende tæller
   Dim Starttid As DateTime
   Dim StartElapsed As Long      'Stopurst værdi

   Private Sub frmUdgangstestIndspil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Dim YesNo As Integer

      glTimerKommandoInterval = frmControl.TimerKommando.Interval
      glTimerTidInterval = frmControl.TimerTid.Interval

      ' In simulation mode the form closes before Instrument is created.
      If PubData.HW.Simulation Then
         YesNo = SkrivFejl(3540, "I", My.Resources.medd3540, "", "", "")
         ' Der kan ikke udføres udgangstest i simulations mode. 
         Me.Close()             'Luk formen igen. Der vil automatisk ske et tilbage.
         Exit Sub
      End If


      Timer1.Enabled = False
      '
      '----  Lydinput enhedsnavn     --
      '
      lbLydenheder.Enabled = True
      If My.Settings.UdgangstestIndspilUdg1 <> "" Then
         txtUdgang1.Text = My.Settings.UdgangstestIndspilUdg1
      Else                    'Ellers sæt til standardværdien
         txtUdgang1.Text = CStr(NodenrPåUdgang01)
      End If

      If My.Settings.UdgangstestIndspilUdg7 <> "" Then
         txtUdgang7.Text = My.Settings.UdgangstestIndspilUdg7
      Else                    'Ellers sæt til standardværdien
         txtUdgang7.Text = CStr(NodenrPåUdgang07)
      End If

      btnLuk.Text = My.Resources.genLuk
      btnLuk.Enabled = True
      btnStart.Enabled = True


      rtxData.Text = ""       '      Alt text der stå her i designet slettes.

      '
      '----  Init. tangentur enheden --
      '
      Instrument = New ClassInstrument
      AddHandler Instrument.NoteOn, AddressOf Instrument_NoteOn
      AddHandler Instrument.NoteOff, AddressOf Instrument_NoteOff
      '
      '   Vis alle noder
      '
      If Not DanDisplay() Then
         YesNo = SkrivFejl(3541, "I", My.Resources.medd3541, "", "", "")
         'Der kunne ikke tegnes displayudgangene. Programmet afbrydes.
         Me.Close()             'Luk formen igen. Der vil automatisk ske et tilbage.
         Exit Sub
      End If
      '
      lbLydenheder.Items.Clear()
      Try
         lbLydenheder.Items.AddRange(ClassInstrument.InDeviceNames)
      Catch ex As Exception

      End Try

      If lbLydenheder.Items.Count > 0 Then
         If My.Settings.UdgangstestIndspilLydenhed <> "" Then
            For i As Integer = 0 To lbLydenheder.Items.Count - 1
               ' When the saved device is not in the list, nothing is selected. The first device
               ' is chosen only when no name is saved.
               If lbLydenheder.Items(i) = My.Settings.UdgangstestIndspilLydenhed Then
                  lbLydenheder.SelectedIndex = i
                  Exit For
               End If
            Next
         Else
            lbLydenheder.SelectedIndex = 0      'Ellers vælg den første i rækken hvis den er der.
         End If
      End If
      '
      lbLydenheder.Select()
      '

   End Sub

   Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
      Dim YesNo As Integer

      '
      '-----  Start lydafspilning   -----
      '
      If Not IsValidTal(txtUdgang1.Text, 0, 0, 122, lblUdgang1.Text) Then
         txtUdgang1.Select()
         Exit Sub
      End If

      If Not IsValidTal(txtUdgang7.Text, 0, 0, 120, lblUdgang7.Text) Then
         txtUdgang7.Select()
         Exit Sub
      End If

      NodenrPåUdgang01 = Str2Tal(txtUdgang1.Text)
      NodenrPåUdgang07 = Str2Tal(txtUdgang7.Text)

      My.Settings.UdgangstestIndspilUdg1 = txtUdgang1.Text
      My.Settings.UdgangstestIndspilUdg7 = txtUdgang7.Text
      '
      My.Settings.UdgangstestIndspilLydenhed = lbLydenheder.Text
      '
      AktuelUdgangstestFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "Bellexit" & Date2FilStr(HentNu) & ".log")
      Try
         ' The file name comes from the current time. Append False replaces any file of that name
         ' and writes the nine-column header.
         My.Computer.FileSystem.WriteAllText(AktuelUdgangstestFilnavn, """Nr"",""Udgang"",""Åben/luk"",""PC åbentid"",""PC luktid"",""Msek åben"",""Msek siden sidst"",""DP2000 åbentid"",""DP2000 luktid""" & vbCrLf, False, PubFileEncoding)
      Catch ex As Exception
         MsgBox("Fejl ved start på udgangstestfil")
      End Try

      ' Equal indexes start the buffer empty, so entries left from an earlier run are not
      ' replayed.
      Logningsnr = 0
      SenestIndlagtIndex = 0
      SenestUdtagetIndx = 0

      '
      '----------------
      '
      lbLydenheder.Enabled = False
      btnStart.Enabled = False
      btnLuk.Enabled = True                  'Skal være med dette sted, fordi det bliver disabled af især Klokkespil.
      btnLuk.Text = My.Resources.genAfbryd ' "Afbryd"
      btnLuk.Select()
      '
      rtxData.Text = ""
      '
      BlokerDvaleStart()              'Frigiver evt. blokering af hvile ved forhindring af, at systemet går i dvale
      ' Restored from glTimerKommandoInterval in StopSpil. Both intervals are saved in the load
      ' handler before any change.
      frmControl.TimerKommando.Interval = 1
      Timer1.Interval = 1
      '

      Starttid = HentNu()
      StartElapsed = PubStopUr.ElapsedMilliseconds
      Timer1.Enabled = True
      '

      Try

         With Instrument
            .InputDeviceName = lbLydenheder.Text
            .InputChannel = 0                 'Kanalen er ikke det samme som buttons. De er delt op i grupper og derinde en nr.
         End With

         Instrument.Open()

      Catch ex As Exception
         YesNo = SkrivFejl(3542, "W", My.Resources.medd3542a & vbCrLf & My.Resources.medd3542b & vbCrLf & vbCrLf & My.Resources.medd3542c & vbCrLf & ex.Message, "", "", "")
         'Der kunne ikke åbnes for MIDI generatoren. Det skyldes som regel, at enheden ikke er aktiv eller havde en fejl.
         'Genstart evt. computeren eller koble evt. instrumentet fra og ti.
         'Fejlmeldingen fra systemet er som følger:
         '<blank line>
         'xxxxx
         Exit Sub
      End Try

   End Sub

   Private Sub btnLuk_Click(sender As Object, e As EventArgs) Handles btnLuk.Click

      If btnLuk.Text = My.Resources.genLuk Then 'OK
         Me.Close()             'Luk formen igen
      Else
         StopSpil()
      End If

   End Sub

   Public Sub StopSpil()

      frmControl.TimerKommando.Interval = glTimerKommandoInterval
      Timer1.Enabled = False
      lbLydenheder.Enabled = True
      btnStart.Enabled = True
      Try
         Instrument.Close()
      Catch ex As Exception
         Dim YesNo = SkrivFejl(3543, "W", My.Resources.medd3543a & vbCrLf & My.Resources.medd3543b & vbCrLf & vbCrLf & My.Resources.medd3543c & vbCrLf & vbCrLf & My.Resources.medd3543d & vbCrLf & ex.Message, "", "", "")
         'Der kunne ikke lukkes for lydafspilningen. Mulige årsager kan være:
         '   - Enheden er allerede slukket eller er defekt
         '   - Enheden er blevet taget ud under afspilningen.
         'Genstart evt. computeren mellem hver kørsel, eller koble evt. enheden fra og til mellem hver kørsel.
         'Fejlmelding fra systemet er som følger:
         '<variabel>
      End Try
      btnLuk.Enabled = True
      btnLuk.Text = My.Resources.genLuk 'OK
      btnLuk.Select()

   End Sub

   Public Function DanDisplay() As Boolean

      Dim u, j, w, z As Integer
      Dim Bredde As Integer
      Dim Højde As Integer
      Dim SidelængdeX As Double
      Dim SidelængdeY As Double
      Dim SegStartX As Double


      ' Output u+1 is active when some PubData.HW.Udgang entry has Nr = u+1. With duplicates the
      ' last name wins, and entries outside 1-70 are ignored.
      For u = 0 To Udgange.Length - 1
         With Udgange(u)

            .Udgang = (u + 1).ToString.PadLeft(2, "0"c)      'Start med først display nr (kaldet udgang, men er beregnet internt udgang nr)
            Udgange(u).Aktiv = False
            Udgange(u).Navn = ""

            For j = 0 To PubData.HW.Udgang.Length - 1
               If PubData.HW.Udgang(j).Nr = u + 1 Then
                  Udgange(u).Aktiv = True
                  Udgange(u).Navn = PubData.HW.Udgang(j).Navn
               End If
            Next
         End With
      Next
      '
      ' Udregn antal pixel i alt rådighed
      '
      Bredde = lblKeyboard.ClientSize.Width - 2      '  Eksempel  - Bredden af display = 568
      Højde = lblKeyboard.ClientSize.Height - 2     '  Eksempel  - Bredden af display = 88

      ' The 70 boxes plus the 8 gaps that fall before the last box take 78 box widths. For
      ' example, a width of 568 gives about 7.28 px per box, capped at 30.
      SidelængdeX = Bredde / 78 'Bredden af displayet
      If SidelængdeX > 30 Then SidelængdeX = 30         'Vis ikke mere end denne længde
      SidelængdeY = Højde
      SegStartX = 0

      ' Indexes 0-69 are fixed here and in lblKeyboard_Paint, so Udgange must have exactly 70
      ' entries.
      For u = 0 To 69
         Udgange(u).Punkt = {New PointF(CSng(SegStartX), 0),
                           New PointF(CSng(SegStartX + SidelængdeX), 0),
                           New PointF(CSng(SegStartX + SidelængdeX), CSng(SidelængdeY)),
                           New PointF(CSng(SegStartX), CSng(SidelængdeY))}


         If Udgange(u).Aktiv Then
            Udgange(u).NodeFarve = Brushes.White
         Else
            Udgange(u).NodeFarve = Brushes.LightGray
         End If

         Udgange(u).PCTegnFarve = Brushes.Black
         Udgange(u).PCTegnPunkt = New PointF(CSng(SegStartX + SidelængdeX / 2), CSng(SidelængdeY * 0.8))
         Udgange(u).NodeFarveNedtryktAktiv = Brushes.Green
         Udgange(u).NodeFarveNedtryktIkkeAktiv = Brushes.Red
         ' Rebuilding clears every pressed state, so a resize drops the green and red colours
         ' until the next key event.
         Udgange(u).Nedtrykt = False

         Udgange(u).PCTegn = (u + 1).ToString


         ' Adds a blank box width after outputs 6, 14, 22 … 62, and after 70, which moves nothing.
         ' This draws outputs 7 onwards in groups of eight.
         If u = 5 Or (u > 8 And (u + 3) Mod 8 = 0) Then
            SegStartX += SidelængdeX           'Flyt lidt til højre
         End If
         SegStartX += SidelængdeX

      Next

      lblKeyboard.Refresh()

      Return True

   End Function

   Private Sub lblKeyboard_Paint(sender As Object, e As PaintEventArgs) Handles lblKeyboard.Paint
      'Display nummeret på alle noder
      Dim u As Integer
      Dim l As SizeF

      e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias  'Udjævner tegnet så man næsten kan læse det på et kamera

      For u = 0 To 69
         With Udgange(u)
            '
            ' Udfyld nodeboks med farve
            '
            If .Nedtrykt Then        'Grøn eller rød
               If .Aktiv Then
                  e.Graphics.FillPolygon(.NodeFarveNedtryktAktiv, .Punkt)
               Else
                  e.Graphics.FillPolygon(.NodeFarveNedtryktIkkeAktiv, .Punkt)
               End If
            Else
               e.Graphics.FillPolygon(.NodeFarve, .Punkt)               'Tegn Nodeboksen
            End If
            '
            ' Tegn boksens kant
            '
            e.Graphics.DrawPolygon(Pens.Black, .Punkt)               'Tegn Nodeboksen
            '
            ' PC Tegn
            '
            l = e.Graphics.MeasureString(.PCTegn, TangentFont, 30)
            e.Graphics.DrawString(.PCTegn, TangentFont, .PCTegnFarve, .PCTegnPunkt.X - l.Width / 2, .PCTegnPunkt.Y)
            '
            ' Tegn navn (kun aktive udgange)
            ' 
            If Udgange(u).Aktiv Then      'Skriv navn lodret
               ' The name runs downwards from just below the top edge, centred in the box using
               ' the line height of the number measured above.
               e.Graphics.DrawString(.Navn, TangentFont, .PCTegnFarve, (.Punkt(0).X + ((.Punkt(1).X - .Punkt(0).X) - l.Height) / 2), .Punkt(0).Y + l.Height, New StringFormat(StringFormatFlags.DirectionVertical))  'Drej teksten
            End If
            '
         End With
      Next
      '
      '
   End Sub


   Private Sub Instrument_NoteOn(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)
      Static u As Integer

      u = BeregnUdgang(Note)

      ' Notes outside the 70 outputs are ignored: they are neither logged nor drawn.
      If u < 0 Or u > Udgange.GetUpperBound(0) Then      'Vis ikke ikke fundne noder
         Return
      End If

      ' MIDI treats Note On with velocity 0 as a release, so it is buffered as one.
      If Velocity = 0 Then
         IndlaegNodetryk(u, False)
      Else    '>= 127
         IndlaegNodetryk(u, True)
      End If
      ''''
      If Velocity = 0 Then        ' Luk ventil
         Udgange(u).Nedtrykt = False
      Else    '>= 127
         Udgange(u).Nedtrykt = True
      End If
      '
      ''''

   End Sub

   Private Sub Instrument_NoteOff(ByRef Channel As Byte, ByRef Note As Byte, ByRef Velocity As Byte, ByRef Cancel As Boolean)
      Static u As Integer

      u = BeregnUdgang(Note)

      If u < 0 Or u > Udgange.GetUpperBound(0) Then      'Vis ikke ikke fundne noder
         Return
      End If

      IndlaegNodetryk(u, False)
      '''''
      Udgange(u).Nedtrykt = False
      '''''
   End Sub

   ''' <summary>
   ''' Returns a zero-based index into Udgange, so output 01 is 0 and output 07 is 6. Notes below
   ''' the lower start note give a negative result, which the callers drop. With 36 and 42: note 36
   ''' gives 0, 41 gives 5, 42 gives 6 and 50 gives 14. With 60 and 42: 42 gives 6, 59 gives 23 and
   ''' 60 gives 0.
   ''' </summary>
   Function BeregnUdgang(Note As Byte) As Integer
      'Kan være to slags. Enten er node nr 1 den første eller node nr 7 er nummer 1.
      'Tag hensyn til begge slags ved at bruge globale variable.
      'Eksempel hvis Node1 = 36 og node 7 = 42:
      'Det samme gør sig gældende over node 7. Hvis det er node 42, uanset oktav er altid 1, 43 er 2, 44 er 3 osv.


      If NodenrPåUdgang01 > NodenrPåUdgang07 Then
         If Note >= NodenrPåUdgang01 Then       'Hvis node 1 er stor
            Return Note - NodenrPåUdgang01
         Else
            Return Note + 6 - NodenrPåUdgang07     ' "+6" fordi udgang 7 svarer til indeks 6
         End If
      Else
         If Note >= NodenrPåUdgang07 Then       'Hvis node 7 er stor
            Return Note + 6 - NodenrPåUdgang07     '
         Else
            Return Note - NodenrPåUdgang01
         End If
      End If

   End Function

   ''' <summary>
   ''' This ring buffer is read by Timer1_Tick. The writer advances SenestIndlagtIndex and the
   ''' reader advances SenestUdtagetIndx, and equal indexes mean empty. One slot always stays free,
   ''' so at most 99 of the 100 entries are pending. When the buffer is full the event is dropped
   ''' with a beep, but the box colour set by the caller still changes.
   ''' </summary>
   Sub IndlaegNodetryk(Udgang1 As Integer, Nedtrykt As Boolean)

      ' A press of an inactive output is still buffered and logged; the sound is only a warning.
      If Nedtrykt And Not Udgange(Udgang1).Aktiv Then     'Hvis udgang ikke er aktiv og der forsøges skrevet til den, afspil en lyd
         SystemSounds.Exclamation.Play()
      End If

      Static SenesteIndex As Integer

      SenesteIndex = SenestIndlagtIndex + 1
      If SenesteIndex > NodeBuffer.GetUpperBound(0) Then SenesteIndex = 0
      If SenesteIndex = SenestUdtagetIndx Then
         SystemSounds.Beep.Play()
      Else
         NodeBuffer(SenesteIndex).Udgang1 = Udgang1
         NodeBuffer(SenesteIndex).Nedtrykt = Nedtrykt    '
         ' Stores the start time plus PubStopUr milliseconds since start, so entries advance by
         ' PubStopUr and the clock is not read again.
         NodeBuffer(SenesteIndex).Tid = Starttid.AddMilliseconds(PubStopUr.ElapsedMilliseconds - StartElapsed)    'Opdater tid løbende
         SenestIndlagtIndex = SenesteIndex
      End If

   End Sub

   ''' <summary>
   ''' Handles at most one buffered entry per tick, so a burst is written out over several ticks.
   ''' The timer is stopped during the work and restarted on both exit paths. A Windows Forms timer
   ''' ticks far slower than the 1 ms interval set in btnStart_Click.
   ''' </summary>
   Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

      Static UdtagetIndex As Integer
      Static LogStr As String
      Static Udgang1 As Integer
      Static MsekAaben As Integer
      Static Delta As Integer
      Static Tekst As String
      Static DP2000Streng As String

      Timer1.Enabled = False

      ' The note handlers only change Nedtrykt, so the boxes are redrawn here on every tick.
      lblKeyboard.Refresh()
      ' Counts ticks whether or not anything was played. Every 1001st tick calls BlokerDvale and
      ' starts the count again.
      BlokerDvaleTaeller += 1
      If BlokerDvaleTaeller > 1000 Then
         BlokerDvale()                 'Forhindre pc i at gå i dvale ved ikke at spille noget i mere end lang tid
         BlokerDvaleTaeller = 0
      End If

      If SenestUdtagetIndx = SenestIndlagtIndex Then
         Timer1.Enabled = True
         Exit Sub
      End If

      UdtagetIndex = SenestUdtagetIndx + 1
      If UdtagetIndex > NodeBuffer.GetUpperBound(0) Then UdtagetIndex = 0      'Start forfra hvis nødvendigt
      Udgang1 = NodeBuffer(UdtagetIndex).Udgang1
      '
      '
      Tekst = ""
      DP2000Streng = ""
      '
      If NodeBuffer(UdtagetIndex).Nedtrykt Then 'Der trykkes en tast ned og denne udgang åbnes
         ' Date.MinValue means this output has not been opened since the form was created, so its
         ' first press logs 0.
         If Udgange(Udgang1).AabenTid = Date.MinValue Then
            Delta = 0            'Der er ikke et forudgående åben-tidspunkt
         Else
            Delta = CInt(NodeBuffer(UdtagetIndex).Tid.Subtract(Udgange(Udgang1).AabenTid).TotalMilliseconds)
         End If
         '
         '
         If PubOnline And PubDP2000tidTilUdgangstest <> "" Then
            ' Stored on the output so the release line can repeat it. It is left unchanged when no
            ' conversion is done.
            Udgange(Udgang1).AabenTidDP2000 = OmregnTilDP2000tid(NodeBuffer(UdtagetIndex).Tid)
         End If

         ' The press line has the nine columns of the header, with open/close flag 0 and the
         ' close-time, ms-open and DP2000 close columns left empty.
         LogStr = Logningsnr.ToString & "," & Udgange(Udgang1).Udgang & ",0," & Str2Delstr(Date2FilStr(NodeBuffer(UdtagetIndex).Tid)) & ",,," & Delta.ToString & "," & Str2Delstr(Udgange(Udgang1).AabenTidDP2000) & "," & vbCrLf       'Timeraaben er altid 0

         Udgange(Udgang1).AabenTid = NodeBuffer(UdtagetIndex).Tid        'Gem tiden for når den udgang i systemet er åbnet
      Else
         If Udgange(Udgang1).AabenTid = Date.MinValue Then
            MsekAaben = 0
         Else
            MsekAaben = CInt(NodeBuffer(UdtagetIndex).Tid.Subtract(Udgange(Udgang1).AabenTid).TotalMilliseconds)
         End If
         If Udgange(Udgang1).LukTid = Date.MinValue Then
            Delta = 0
         Else
            Delta = CInt(NodeBuffer(UdtagetIndex).Tid.Subtract(Udgange(Udgang1).LukTid).TotalMilliseconds)
         End If

         If PubOnline And PubDP2000tidTilUdgangstest <> "" Then
            DP2000Streng = OmregnTilDP2000tid(NodeBuffer(UdtagetIndex).Tid)
         End If

         ' The release line has flag 1. It takes the open time and the DP2000 open time from the
         ' last press of this output, and measures Delta from its last release, not its last
         ' press.
         LogStr = Logningsnr.ToString & "," & Udgange(Udgang1).Udgang & ",1," & Str2Delstr(Date2FilStr(Udgange(Udgang1).AabenTid)) & "," & Str2Delstr(Date2FilStr(NodeBuffer(UdtagetIndex).Tid)) & "," & MsekAaben.ToString & "," & Delta.ToString & "," & Str2Delstr(Udgange(Udgang1).AabenTidDP2000) & "," & Str2Delstr(DP2000Streng) & vbCrLf

         Udgange(Udgang1).LukTid = NodeBuffer(UdtagetIndex).Tid      'Gem tiden for når den udgang i systemet er lukket
      End If
      '
      Logningsnr += 1
      '
      Try
         My.Computer.FileSystem.WriteAllText(AktuelUdgangstestFilnavn, LogStr, True, PubFileEncoding)  'Føj til log-fil
      Catch ex As Exception
      End Try

      SenestUdtagetIndx = UdtagetIndex

      ' Keeps the on-screen log to about 1000 characters by starting over with only the current
      ' line.
      If Len(rtxData.Text) > 1000 Then       'Start forfra hvis teksten bliver for lang.
         rtxData.Text = ""
         rtxData.Text = LogStr
      Else
         rtxData.AppendText(LogStr)
      End If
      '
      Timer1.Enabled = True
      '
   End Sub

   ''' <summary>
   ''' Characters 0-16 of PubDP2000tidTilUdgangstest are read as a PC reference time (yyyyMMddHHmmss
   ''' plus three millisecond digits). Characters 17-30 are read as the matching controller time, to
   ''' the second. PCtid is shifted by the difference: a PC reference of 12:00:00.000, a controller
   ''' reference of 12:00:05 and a PCtid of 12:00:01.250 give 12:00:06.250. A string shorter than 31
   ''' characters, or a field that makes an invalid date part, returns "".
   ''' </summary>
   Public Function OmregnTilDP2000tid(PCtid As DateTime) As String
      Dim Starttid As DateTime
      Dim Starttid2 As DateTime

      'PubDP2000tidTilUdgangstest hvis ikke blank indeholder: "20210518152742.966498+000", hvilket udgør den seneste serverstart
      'Tiden skal indsættes i aktuel donelog file responstime nøgleordet.

      Try
         Starttid = New DateTime(Str2Tal(PubDP2000tidTilUdgangstest.Substring(0, 4)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(4, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(6, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(8, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(10, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(12, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(14, 3)))
         Starttid2 = New DateTime(Str2Tal(PubDP2000tidTilUdgangstest.Substring(17, 4)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(21, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(23, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(25, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(27, 2)), Str2Tal(PubDP2000tidTilUdgangstest.Substring(29, 2)))
         Return Date2FilStr(Starttid2 + (PCtid - Starttid))
      Catch ex As Exception
         Return ""
      End Try

   End Function

   Private Sub frmUdgangstestIndspil_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

      StopSpil()

      frmControl.TimerKommando.Interval = glTimerKommandoInterval
      frmControl.TimerTid.Interval = glTimerTidInterval

   End Sub

   Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

      'Grunden til PrtScr er at udskrive skærmbilledet (kan vælges PDF som skriver)
      If e.KeyCode = Keys.PrintScreen AndAlso Not (e.Alt Or e.Control Or e.Shift) Then
         jpPrtForm.Print(Me)
         e.Handled = True
      End If

   End Sub

   Private Sub frmControl_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

      If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then       'Hjælpefunktion
         VisHjaelp(Me, bmHjaelp.frmUdgangstestIndspil)
         e.Handled = True
      Else

      End If

   End Sub

   Private Sub lblKeyboard_Resize(sender As Object, e As EventArgs) Handles lblKeyboard.Resize
      DanDisplay()
   End Sub

   Private Sub txtUdgang1_Leave(sender As Object, e As EventArgs) Handles txtUdgang1.Leave
      txtUdgang1.Text = FormatInputTal(txtUdgang1.Text, 0)
   End Sub

   Private Sub txtUdgang7_Leave(sender As Object, e As EventArgs) Handles txtUdgang7.Leave
      txtUdgang7.Text = FormatInputTal(txtUdgang7.Text, 0)
   End Sub

End Class
