''' <summary>
''' Om Melnovik: programversion, DP2000 (type, firmware, serienr), forbindelse, mapper, styresystem
''' og tællerne for overførslerne. Viser kun; der sættes intet.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' Closing with DialogResult.OK lets a caller that used ShowDialog see that the dialog ended
    ''' normally.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        picLogo.Image = My.Resources.Melnovik_logo
        lblVersion.Text = My.Application.Info.Title & vbCrLf & My.Resources.aboutteknVersion & " " & My.Application.Info.Version.ToString _
            & vbCrLf & My.Application.Info.Copyright

        rtxTekn.Text = ""
        ' Each Linie starts with a tab, so labels line up at the 5-pixel stop and values at the
        ' 200-pixel stop.
        rtxTekn.SelectionTabs = New Integer() {5, 200}

        'DP2000
        Overskrift(My.Resources.aboutteknDP2000)
        ' Online, the values come from the connected controller, including firmware and extra
        ' info. Offline, only the type and serial number stored in PubData.HW are shown, under an
        ' offline line.
        If PubOnline Then
            Linie(My.Resources.aboutteknDP2000Type, PubAktuelDP2000.HWid)
            Linie(My.Resources.aboutteknFirmware, PubAktuelDP2000.FirmwareVersion)
            Linie(My.Resources.aboutteknSerienr, PubAktuelDP2000.SerialNumber)
            Linie(My.Resources.aboutteknEkstraInfo, PubAktuelDP2000.EkstraInfo)
        Else
            Linie(My.Resources.aboutteknOffline, "")
            Linie(My.Resources.aboutteknDP2000Type, PubData.HW.HWid)
            Linie(My.Resources.aboutteknSerienr, PubData.HW.SerialNumber)
        End If
        ' A nonzero Simulation value adds a demo line, whether or not the controller is online.
        If PubData.HW.Simulation <> 0 Then Linie(My.Resources.aboutteknDP2000Demo, "")
        ' The last upload is stored as UTC and is converted to local time before formatting.
        Linie(My.Resources.aboutteknSenestSend, Dato2ShortDateString(PubData.Datoer.SidsteUpload.ToLocalTime))
        ' Forbindelsen: TCP viser adresse og port, ellers COM-porten.
        If Not PubPortErAaben Then
            Linie(My.Resources.aboutteknIngenForbindelse, "")
        ElseIf PubCommunicationmode = 2 Then
            Linie(My.Resources.aboutteknComport, PubData.BellIP.BellIPaddress & ":" & PubData.BellIP.BellIPport)
        Else
            Linie(My.Resources.aboutteknComport, PubComport.PortName)
        End If

        'System
        Overskrift(My.Resources.aboutteknSystemInfo)
        Linie(My.Resources.aboutteknProgramDir, My.Application.Info.DirectoryPath)
        Linie(My.Resources.aboutteknDataDir, PubIni.Datafilsti)
        Linie(My.Resources.aboutteknAktuelKonfig, PubAktuelMelnovikFilnavn)
        Linie(My.Resources.aboutteknHelpFile, PubAktuelHelpFilnavn)
        ' Navn og version af Windows kan mangle (fx uden WMI); så vises FindesIkke-teksten.
        Try
            ' OSFullName can throw, so a failure shows the FindesIkke text instead of stopping the
            ' load.
            Linie(My.Resources.aboutteknNavnOS, My.Computer.Info.OSFullName)
        Catch ex As Exception
            Linie(My.Resources.aboutteknNavnOSFindesIkke, "")
        End Try
        Try
            Linie(My.Resources.aboutteknVersionOS, My.Computer.Info.OSVersion)
        Catch ex As Exception
            Linie(My.Resources.aboutteknVersionOSFindesIkke, "")
        End Try
        ' Date and time come from two separate HentNuUTC calls, so each part reflects its own
        ' call.
        Linie(My.Resources.aboutteknUTC, Dato2ShortDateString(HentNuUTC()) & " " & Dato2LongTimeString(HentNuUTC()))

        'Statistik
        Overskrift(My.Resources.aboutteknStatistik)
        ' These counters are raised by BackgroundWorker1_DoWork: CRC timeouts on send, wrong reply
        ' CRCs, and transfers that failed after every retry. Nothing here resets them.
        Linie(My.Resources.aboutteknAntalKommandoer, CStr(PubAntalTrans))
        Linie(My.Resources.aboutteknAntalCRCTilDP2000, CStr(PubAntalCRCFejlSend))
        Linie(My.Resources.aboutteknAntalCRCFraDP2000, CStr(PubAntalCRCFejlModtag))
        Linie(My.Resources.aboutteknAntalHeleTrans, CStr(PubAntalHeleTransFejlSend))

        ' Focus goes to OK, so Enter closes the dialog and F1 opens the general help topic rather
        ' than the technical one.
        OK_Button.Select()
    End Sub

    ''' <summary>
    ''' A blank line goes before every heading except the first. The font is set before appending,
    ''' so only the heading is bold, and it is then reset for the Linie rows.
    ''' </summary>
    Private Sub Overskrift(Tekst As String)
        If rtxTekn.TextLength > 0 Then rtxTekn.AppendText(vbCrLf)
        rtxTekn.SelectionFont = New Font(rtxTekn.Font, FontStyle.Bold)
        rtxTekn.AppendText(Tekst & vbCrLf)
        rtxTekn.SelectionFont = New Font(rtxTekn.Font, FontStyle.Regular)
    End Sub

    Private Sub Linie(Tekst As String, Vaerdi As String)
        ' An empty value leaves the label alone on its line.
        rtxTekn.AppendText(vbTab & Tekst & vbTab & Vaerdi & vbCrLf)
    End Sub

    ''' <summary>
    ''' Preview and direct print share Udskriv, and only the Preview flag differs between the two
    ''' buttons.
    ''' </summary>
    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        jpPrtRtx.Preview = True
        Udskriv()
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.Preview = False
        Udskriv()
    End Sub

    Sub Udskriv()
        jpPrtRtx.DocumentName = My.Resources.aboutteknDokNavn
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.aboutteknDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxTekn)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Den tekniske del har sit eget hjælpeemne.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' The help topic depends on focus: the technical topic while the text box has it,
            ' otherwise the general one.
            VisHjaelp(Me, If(rtxTekn.Focused, bmHjaelp.frmAboutTekn, bmHjaelp.frmAbout))
            e.Handled = True
        End If
    End Sub

    Private Sub frmAbout_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Print Screen with no modifier prints the whole form; every other key is left unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
