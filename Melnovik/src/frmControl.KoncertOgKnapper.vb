' Handles the control window's menus, buttons and list double-clicks, and the TimerTid tick. Most
' command handlers follow one path: ProevStartForbindelse must succeed, the selection or the
' received status is checked, a Skrivlog entry is written, and then a six-letter command is queued
' with IndlaegKommando. The comm log and connection trace toggles keep a shared Pub flag and the
' menu check mark in step. TimerTid_Tick refreshes the clock, reports Windows clock changes, keeps
' PubSenestKendteTidspunktUTC close behind the current time, and rebuilds a pulse schedule
' whenever the current function changes. Its Static locals carry state from one tick to the next.
Partial Public Class frmControl
  Inherits System.Windows.Forms.Form

#Region "Deklarationer"

  'Tidspunkter før og efter ændring af Windows-uret

#End Region

  Private Sub DP2000TestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP2000TestToolStripMenuItem.Click

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    'Vis en inputbox og send kommando til serieporten
    Dim XInput As String = "0"

    ' The box shows the previous entry again until the user enters exactly one digit, which is
    ' sent before leaving the loop, or returns an empty string, which InputBox also gives on
    ' Cancel.
    Do
      XInput = InputBox(My.Resources.controlDP2000test, "Melnovik", XInput)

      If Not XInput = "" Then
        'Er der nøjagtig 1 ciffer?
        If XInput.Length = 1 And IsCifre(XInput) Then
          IndlaegKommando("DPTST1", False, XInput)
          Exit Do
        End If
      End If

    Loop Until XInput = ""

  End Sub

  Private Sub CommLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommLogToolStripMenuItem.Click
    Dim XSkrevetAF As String = ""

    If PubCommlogAktiveret Then
      'Sluk for CommLog
      CommLogToolStripMenuItem.Checked = False
      PubCommlogAktiveret = False 'Skal stå her for at forhindre log i log-afslutningen.
      Skrivlog(63, "I", My.Resources.medd0063)
    Else
      ' When the log is being switched on and an old log file exists, the user is asked whether to
      ' delete it. On No the old file is kept.
      If My.Computer.FileSystem.FileExists(PubAktuelBellCommFilnavn) Then
        Dim XSvar As DialogResult = SkrivSpg(702, "N", My.Resources.medd0702, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1)

        If XSvar = System.Windows.Forms.DialogResult.Yes Then
          My.Computer.FileSystem.DeleteFile(PubAktuelBellCommFilnavn)
          ' The extra text is passed to the log entry below only when the file was actually
          ' deleted.
          XSkrevetAF = My.Resources.medd0064b
        End If
      End If

      'Tænd for commlog
      CommLogToolStripMenuItem.Checked = True
      PubCommlogAktiveret = True 'Skal stå her for at forhindre log i log-afslutningen.
      Skrivlog(64, "I", My.Resources.medd0064a, XSkrevetAF)
    End If

  End Sub

  Private Sub ForbindelsestraceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForbindelsestraceToolStripMenuItem.Click

    If PubCommTraceAktiveret Then
      'Sluk for forbindelsestrace
      ForbindelsestraceToolStripMenuItem.Checked = False
      PubCommTraceAktiveret = False
      ' The trace text is cleared both when closing and when showing, so a reopened trace window
      ' always starts empty.
      frmLineTrace.rtxTrace.Clear()
      frmLineTrace.Close()
    Else
      'Tænd for forbindelsestrace
      ForbindelsestraceToolStripMenuItem.Checked = True
      PubCommTraceAktiveret = True
      frmLineTrace.rtxTrace.Clear()
      frmLineTrace.Show()
    End If

  End Sub

  ''' <summary>
  ''' All four concert items send PLSTRT. The plain start and the start without open hatches both
  ''' send "1" and differ only in their log message, the start with open hatches sends "2", and stop
  ''' sends "0".
  ''' </summary>
  Private Sub KoncertStartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertStartToolStripMenuItem.Click
    Skrivlog(528, "I", My.Resources.medd0528)
    IndlaegKommando("PLSTRT", False, "1")
  End Sub

  Private Sub KoncertStartUdenÅbenLugerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertStartUdenÅbenLugerToolStripMenuItem.Click
    Skrivlog(529, "I", My.Resources.medd0529)
    IndlaegKommando("PLSTRT", False, "1")
  End Sub

  Private Sub KoncertStartmedÅbenLugerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertStartmedÅbenLugerToolStripMenuItem.Click
    Skrivlog(530, "I", My.Resources.medd0530)
    IndlaegKommando("PLSTRT", False, "2")
  End Sub

  Private Sub KoncertStopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertStopToolStripMenuItem.Click
    Skrivlog(531, "I", My.Resources.medd0531)
    IndlaegKommando("PLSTRT", False, "0")
  End Sub

  ''' <summary>
  ''' Both timer intervals are read before the modal dialog and written back once ShowDialog
  ''' returns, so any interval the dialog leaves on TimerKommando or TimerTid is undone.
  ''' </summary>
  Private Sub KoncertSpilFraMIDIToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertSpilFraMIDIToolStripMenuItem.Click
    'Gem timernes intervaller under frmKoncertMIDI
    Dim iTimerKommando As Integer = TimerKommando.Interval
    Dim iTimerTid As Integer = TimerTid.Interval

    Resultat = frmKoncertMIDI.ShowDialog()

    'Gendan timernes intervaller
    TimerKommando.Interval = iTimerKommando
    TimerTid.Interval = iTimerTid

  End Sub

  ''' <summary>
  ''' Same save and restore of the timer intervals as for the MIDI dialog.
  ''' </summary>
  Private Sub KoncertSpilFrakeyboardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KoncertSpilFrakeyboardToolStripMenuItem.Click
    'Gem timernes intervaller under frmKoncertKeyboard
    Dim iTimerKommando As Integer = TimerKommando.Interval
    Dim iTimerTid As Integer = TimerTid.Interval

    Resultat = frmKoncertKeyboard.ShowDialog()

    'Gendan timernes intervaller
    TimerKommando.Interval = iTimerKommando
    TimerTid.Interval = iTimerTid

  End Sub

  Private Sub MelnovikHjælpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MelnovikHjælpToolStripMenuItem.Click
    VisHjaelp(Me, bmHjaelp.frmControl) 'Kontrolvinduet
  End Sub

  Private Sub IndholdsfortegnelseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndholdsfortegnelseToolStripMenuItem.Click
    ' The help file is opened only when FindesHjælp returns True. Here it opens at the table of
    ' contents, and the next handler opens it at the index.
    If FindesHjælp() Then Help.ShowHelp(Me, PubAktuelHelpFilnavn, HelpNavigator.TableOfContents)

  End Sub

  Private Sub IndeksToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndeksToolStripMenuItem.Click
    If FindesHjælp() Then Help.ShowHelp(Me, PubAktuelHelpFilnavn, HelpNavigator.Index)

  End Sub

  Private Sub KontrollerForOpdatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KontrollerForOpdatToolStripMenuItem.Click
    Dim XMedd1 As String = My.Resources.Opdatermsg1
    Dim XMedd2 As String = My.Resources.Opdatermsg2
    Dim XMedd3 As String = My.Resources.Opdatermsg3
    ' The assembly name and full version are placed between two resource texts, with blank lines,
    ' in a Yes/No box.
    Dim XProgramName = $"{My.Application.Info.AssemblyName}   {My.Application.Info.Version.ToString}"

    Select Case MsgBox(XMedd1 & vbNewLine & vbNewLine & " " & XMedd2 & " " & XProgramName & vbNewLine & vbNewLine & XMedd3, MsgBoxStyle.YesNo)
      ' Yes opens the update web page through Process.Start. No does nothing.
      Case MsgBoxResult.Yes
        'Internetadressen bliver åbnet
        System.Diagnostics.Process.Start("http://www.churchchimes.example/wordpress/?page_id=771")

      Case MsgBoxResult.No

    End Select

  End Sub

  ''' <summary>
  ''' Starts the file directly without the shell, with its own folder as working directory so
  ''' relative paths resolve there. Returns True once Start has not thrown. On any exception, error
  ''' 359 is written with the file name and False is returned. Finally disposes the Process object
  ''' in both cases, which releases the object but does not end a started process.
  ''' </summary>
  Private Function StartExe(ByVal FileName As String) As Boolean
    'Starter eksterne Exe-filer.
    Dim XProcess As New System.Diagnostics.Process

    Try
      XProcess.StartInfo.FileName = FileName
      XProcess.StartInfo.UseShellExecute = False
      XProcess.StartInfo.RedirectStandardOutput = False
      XProcess.StartInfo.WorkingDirectory = My.Computer.FileSystem.GetParentPath(FileName)
      XProcess.Start()

    Catch exp As Exception
      SkrivFejl(359, "E", String.Format(My.Resources.medd0359a, FileName) & vbNewLine & My.Resources.medd0359b & vbNewLine & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description)
      Return False

    Finally
      XProcess.Dispose()

    End Try

    Return True

  End Function

  Private Sub KontrollerForForhandlerhjælpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KontrollerForForhandlerhjælpToolStripMenuItem.Click

    Resultat = frmKontrollerForhandlerHjælp.ShowDialog()

  End Sub

  Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
    Resultat = frmAbout.ShowDialog()
  End Sub

  Private Sub TimerTid_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTid.Tick
    ' iUdgangde and bUdgangde form a counter that bounces once per tick: 1, 2 … 9, then 8 … 0,
    ' then 1 again, for a period of 18 ticks.
    Static iUdgangde As Integer = 0
    Static bUdgangde As Boolean = True

    'Bruges til pulsudgange
    Static iUdgang As Integer
    Static iPulsTeller As Integer
    Static strAktuelFunktion As String = ""
    Static ManMS(-1) As Integer
    Static iMsTæller As Integer = -1
    Static iIndex As Integer
    Static iI As Integer
    Static jJ As Integer
    Static iAntalSkiftet As Integer = 0
    Static bSenestudskrevetSystemfejlNr As Boolean = False
    ' Static locals in an instance method keep their values between ticks for this form instance.
    Static dtLeveranceStartetDT As Date = HentNuUTC()

    'Til visning af uret
    lblCurrentDateTime.Text = String.Format("{0:" & PubShortDatePattern & " " & PubLongTimePattern & "}", Now)

    'Skriv i loggen, at Windows-uret er blevet ændret
    If PubWindowsTimeChangedMakeLog Then
      ' The old and new clock times are logged in local time. The last known time is then set 10
      ' seconds behind now, and the flag is cleared so each change is logged once.
      Skrivlog(215, "I", My.Resources.medd0215, Dato2LongDateTimeString(SenestTidFoerWindowsChange.ToLocalTime()), Dato2LongDateTimeString(SenestTidEfterWindowsChange.ToLocalTime()))
      PubSenestKendteTidspunktUTC = HentNuUTC().AddSeconds((-1) * 10)
      PubWindowsTimeChangedMakeLog = False
    End If

    'Ændringen af Windows-uret skal skrives i Fejlloggen.
    If PubWindowsTimeChanged Then
      ' bSenestudskrevetSystemfejlNr is never reset, so warning 213 is written only on the first
      ' tick that sees PubWindowsTimeChanged.
      If Not bSenestudskrevetSystemfejlNr Then
        bSenestudskrevetSystemfejlNr = True
        SkrivFejl(213, "W", My.Resources.medd0213a & vbNewLine & vbNewLine & My.Resources.medd0213b & vbNewLine & vbNewLine & My.Resources.medd0213c)
      End If
    End If

    If Not PubStarterDvale Then
      dtLeveranceStartetDT = HentNuUTC()

      'Er tiden mere end 10 sekunder foran det senest kendte tidspunkt, så flyt det senest kendte tidspunkt frem.
      If DateTime.Compare(dtLeveranceStartetDT.AddSeconds((-1) * 10), PubSenestKendteTidspunktUTC) > 0 Then
        ' The last known time moves forward only when it lags more than 10 seconds behind now. It
        ' then trails by 5 seconds. Example: last known 12:00:00 and now 12:00:15 gives 12:00:10;
        ' now 12:00:08 leaves it unchanged.
        PubSenestKendteTidspunktUTC = dtLeveranceStartetDT.AddSeconds((-1) * 5)
      End If
    End If

    'Tæller frem og tilbage mellem 0 og 9
    If bUdgangde Then
      iUdgangde += 1
    Else
      iUdgangde -= 1
    End If

    If iUdgangde >= 9 Then
      bUdgangde = False
    ElseIf iUdgangde <= 0 Then
      bUdgangde = True
    End If

    'Er programkoden "C", så returner
    If Mid(PubAktuelStatus.AktuelProgramkode, 1, 1) = "C" Then
      ' With a program code starting with "C", the output handling below is skipped, but the clock
      ' and the bouncing counter above have already been updated.
      Exit Sub
    End If

    'Hvis der ingen aktuel funktion er, så nulstil
    If Not PubAktuelStatus.AktuelFunktion.GetLength(0) > 0 Then
      ' Clearing the remembered function makes the next non-empty function count as a change and
      ' rebuild the schedule.
      strAktuelFunktion = ""
    Else
      'Hvis linien nu har en anden værdi end den sidste
      If Not PubAktuelStatus.AktuelFunktion(0) = strAktuelFunktion Then
        strAktuelFunktion = PubAktuelStatus.AktuelFunktion(0)
        ReDim ManMS(-1)
        ' Starting one interval below zero means the first tick after a change brings iMsTæller to
        ' 0.
        iMsTæller = 0 - TimerTid.Interval

        If Mid(PubAktuelStatus.AktuelFunktion(0), 1, 1) = "A" Then
          'Funktion for mister, indbyrdes skiftende puls/pause
          jJ = 0
          iIndex = -1
          iI = PubData.GetAFunktionIndex(PubAktuelStatus.AktuelFunktion(0))
          ' One slot for each stroke in each repetition. A Gentagelsesantal of 0 gives an empty
          ' array.
          ReDim ManMS(((PubData.AFunktion(iI).Slag.GetUpperBound(0) + 1) * PubData.AFunktion(iI).Gentagelsesantal) - 1)

          For iUdgang = 0 To (PubData.AFunktion(iI).Gentagelsesantal - 1)
            For iPulsTeller = PubData.AFunktion(iI).Slag.GetLowerBound(0) To PubData.AFunktion(iI).Slag.GetUpperBound(0)
              iIndex += 1
              ' Each slot holds a pulse start in milliseconds from the function change. Example:
              ' strokes (Forsinkelse 0, Puls 100, Pause 400) and (50, 100, 350) repeated twice
              ' give 0, 550, 1000, 1550.
              ManMS(iIndex) = jJ + PubData.AFunktion(iI).Slag(iPulsTeller).Forsinkelse
              jJ += PubData.AFunktion(iI).Slag(iPulsTeller).Forsinkelse + PubData.AFunktion(iI).Slag(iPulsTeller).Puls + PubData.AFunktion(iI).Slag(iPulsTeller).Pause 'Fra puls til næste puls
            Next iPulsTeller
          Next iUdgang
        End If

      End If
    End If

    'Gennemløb udgangene
    Dim bMsTalt As Boolean = False
    ' bMsTalt makes the millisecond counter advance once per tick, however many outputs qualify.
    For iUdgang = UdgangeVist.GetLowerBound(0) To UdgangeVist.GetUpperBound(0)

      If UdgangeVist(iUdgang).Aktiv = 1 Then
        'Hvis udgangen er aktiv
        If UdgangeVist(iUdgang).UdgangType = 0 Or UdgangeVist(iUdgang).UdgangType = 4 Then
          Try

            ' An empty AktuelFunktion makes this index throw, and the Catch moves on to the next
            ' output.
            Select Case Strings.Left(PubAktuelStatus.AktuelFunktion(0), 1)
              Case "A"
                'Mister
                If Not bMsTalt Then
                  iMsTæller += TimerTid.Interval
                  bMsTalt = True
                End If
                ' A schedule time matches only when it equals the counter exactly, that is a whole
                ' number of intervals after the change. With a 50 ms interval, 550 is reached on
                ' the twelfth tick.
                For iPulsTeller = ManMS.GetLowerBound(0) To ManMS.GetUpperBound(0)
                  If iMsTæller = ManMS(iPulsTeller) Then
                  End If
                Next iPulsTeller
              ' The condition holds only while counting up, when iUdgangde is 2, 5 or 8 for
              ' outputs whose index mod 3 is 0, 1 or 2.
              Case "B"
                'Akt/de automatik
                If bUdgangde And iUdgangde + 1 = ((iUdgang Mod 3) + 1) * 3 Then
                End If
            End Select

          Catch exp As Exception

          End Try
        End If
      End If

    Next iUdgang

  End Sub

  Private Sub BtnProgramStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgramStop.Click

    ProgramStop()

  End Sub

  ''' <summary>
  ''' Public so it can be called from outside this form as well as from the button. The confirmation
  ''' defaults to No, and PRESET is sent with no argument.
  ''' </summary>
  Public Sub ProgramStop()
    Dim XSvar As System.Windows.Forms.DialogResult

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    XSvar = SkrivSpg(703, "N", My.Resources.medd0703, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2)

    If XSvar = System.Windows.Forms.DialogResult.Yes Then
      Skrivlog(501, "I", My.Resources.medd0501)
      IndlaegKommando("PRESET", False)
    End If

  End Sub

  Private Sub BtnBlokerTimeslag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlokerTimeslag.Click

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    If Not PubAktuelStatus.ErStatusModtaget Then
      SkrivFejl(90, "N", My.Resources.medd0090a & vbNewLine & My.Resources.medd0090b)
      Exit Sub
    End If

    ' The argument depends on the last received status, so the button toggles the blocking state:
    ' "1" while blocked, "0" otherwise. Without a received status, nothing is sent.
    If PubAktuelStatus.TimeslagBlokeret Then
      Skrivlog(504, "I", My.Resources.medd0504)
      IndlaegKommando("HURBLK", False, "1")
    Else
      Skrivlog(505, "I", My.Resources.medd0505)
      IndlaegKommando("HURBLK", False, "0")
    End If

  End Sub

  Private Sub BtnBlokerAutomatik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlokerAutomatik.Click

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    If Not PubAktuelStatus.ErStatusModtaget Then
      SkrivFejl(90, "N", My.Resources.medd0090a & vbNewLine & My.Resources.medd0090b)
      Exit Sub
    End If

    ' Same toggle as the hour-strike block, using AutomatikBlokeret and the ARESET command.
    If PubAktuelStatus.AutomatikBlokeret Then
      Skrivlog(506, "I", My.Resources.medd0506)
      IndlaegKommando("ARESET", False, "1")
    Else
      Skrivlog(507, "I", My.Resources.medd0507)
      IndlaegKommando("ARESET", False, "0")
    End If

  End Sub

  Private Sub BtnUdgange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUdgange.Click

    BlokerUdgang()

  End Sub

  Private Sub LivUdgangStatus_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livUdgangStatus.DoubleClick

    BlokerUdgang()

  End Sub

  ''' <summary>
  ''' Each selected list index is used directly as an UdgangeVist index, so the list rows must be in
  ''' the same order as UdgangeVist.
  ''' </summary>
  Public Sub BlokerUdgang()
    Dim iItem As Object

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    If livUdgangStatus.SelectedIndices.Count = 0 Then
      SkrivFejl(92, "N", My.Resources.medd0092)
    Else

      If Not PubAktuelStatus.ErStatusModtaget Then
        SkrivFejl(90, "N", My.Resources.medd0090a & vbNewLine & My.Resources.medd0090b)
      Else
        For Each iItem In livUdgangStatus.SelectedIndices
          'Bloker udgang og opdater liste
          If UdgangeVist(iItem).Aktiv = 2 Then
            'Forsøg at ophæve blokeringen af udgangen
            Skrivlog(502, "I", My.Resources.medd0502, Format(UdgangeVist(iItem).Nr, "00"))
            ' Outputs with Aktiv 2 get ";1" and all others get ";0", after the number padded to
            ' two digits. Example: Nr 7 gives "07;1".
            IndlaegKommando("OUTBLK", False, Format(UdgangeVist(iItem).Nr, "00") & ";1")
          Else
            'Forsøg at spærre udgangen
            Skrivlog(503, "I", My.Resources.medd0503, Format(UdgangeVist(iItem).Nr, "00"))
            IndlaegKommando("OUTBLK", False, Format(UdgangeVist(iItem).Nr, "00") & ";0")
          End If
        Next

        ' The selection is cleared so that a second click does not send the same toggles again
        ' without a new choice.
        livUdgangStatus.SelectedIndices.Clear()
      End If
    End If

  End Sub

  Private Sub BtnProgramStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgramStart.Click

    StartProgram()

  End Sub

  Private Sub LivProgrammer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livProgrammer.DoubleClick

    StartProgram()

  End Sub

  ''' <summary>
  ''' Public entry point shared by the button and the list double-click.
  ''' </summary>
  Public Sub StartProgram()
    'Start det valgte program
    Dim iItem As Object

    'Forsøg at starte aktuel seriel forbindelse
    If Not ProevStartForbindelse() Then Exit Sub

    If livProgrammer.SelectedIndices.Count = 0 Then
      SkrivFejl(94, "N", My.Resources.medd0094)
    Else
      For Each iItem In livProgrammer.SelectedIndices
        Skrivlog(500, "I", My.Resources.medd0500, livProgrammer.Items.Item(iItem).subitems(0).text, livProgrammer.Items.Item(iItem).subitems(1).text)

        'Send kommando om at starte programmet
        IndlaegKommando("RUNPGM", False, livProgrammer.Items.Item(iItem).subitems(0).text)
        ' Only the first selected program is logged and started, using subitem 0 as the RUNPGM
        ' argument. Any further selected programs are ignored.
        Exit For
      Next

      livProgrammer.SelectedIndices.Clear()
    End If

  End Sub

End Class
