' Shows the current bell-controller configuration as a formatted, read-only report in
' rtxKonfiguration, and lets the user open editing dialogs, view data files, save, print and
' close. On load and after every editing dialog that is not cancelled, Dan_Konfigurationstekst
' clears the report and calls the Dan_Konfig_* builders in a fixed order, each appending its own
' section from the shared PubData structures. Saving always goes through Gemdata, and closing
' through Luk. Both decide what to do by comparing the edit timestamps in PubAktuelleDatoer with
' the stored ones in PubData.Datoer. Menu visibility comes from SaetMenuerOgKnapper, which asks
' ErFunkTilladt once per item and is re-run after dialogs that can change hardware or clock
' settings.
Imports System.IO

Public Class frmForhandlerMenu
    ''' <summary>
    ''' Receives the result of the modal dialogs opened from this form; Luk reads it to branch on
    ''' the answer to the save question.
    ''' </summary>
    Dim Resultat As DialogResult

#Region "Designunderstøttelse tasterkombinationer oa.  @2_Menupunkter"

    ''' <summary>
    ''' The form closes with OK only when Luk returns True; if the user cancels the save question,
    ''' nothing is set and the form stays open.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If Luk() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the form may close. Unsaved edits are detected when either the dealer or
    ''' the user edit timestamp in PubAktuelleDatoer is later than the stored one in PubData.Datoer.
    ''' In that case the user is asked: Yes runs Gemdata and returns True, No returns True without
    ''' saving, and Cancel returns False. Luk returns True after Gemdata even when Gemdata stops
    ''' early at one of its own checks. If nothing is newer, it returns True at once.
    ''' </summary>
    Public Function Luk() As Boolean
        Luk = False
        ' Only the two edit timestamps are compared here. A configuration that is saved but
        ' differs in SidsteUpload closes without any question.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 > PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            Or PubAktuelleDatoer.SidsteRettelseBrugerDp2000 > PubData.Datoer.SidsteRettelseBrugerDp2000 Then
            ' Question 3101 has Yes, No and Cancel, with the second button (No) as default. Any
            ' answer other than Yes or No, including Cancel, leaves Luk False.
            Resultat = SkrivSpg(3101, "N", My.Resources.medd3101, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
            If Resultat = DialogResult.Yes Then
                Gemdata()
                Luk = True
            ElseIf Resultat = DialogResult.No Then
                Luk = True
            Else
            End If
        Else
            Luk = True
        End If
    End Function

    ''' <summary>
    ''' Writes the configuration through SkrivMelnovik after two gates. First, CheckOverlappendePgm
    ''' must accept the period from today to today plus PubData.AntalMdr.TilDP2000 months; for
    ''' example, with TilDP2000 = 3 the check runs up to the same day three months on, and False
    ''' ends the save silently. Second, when none of the three timestamps (dealer edit, user edit,
    ''' upload) is newer than the stored one, question 3102 asks whether to save anyway, defaulting
    ''' to No. After writing, the report is rebuilt so its status line is recomputed.
    ''' </summary>
    Public Sub Gemdata()
        Dim MglOverførselSkiftDt As Boolean
        ' CheckMglOverførselKalender is called with today's date and False before the overlap
        ' check, so it runs even when the save is later stopped.
        MglOverførselSkiftDt = CheckMglOverførselKalender(HentNu.Date, False)
        If CheckOverlappendePgm(HentNu.Date, HentNu.Date.AddMonths(PubData.AntalMdr.TilDP2000)) = False Then Exit Sub
        ' The three comparisons are joined with And, so the question appears only when nothing at
        ' all is newer. One later timestamp is enough to save without asking.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 <= PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            And PubAktuelleDatoer.SidsteRettelseBrugerDp2000 <= PubData.Datoer.SidsteRettelseBrugerDp2000 _
            And PubAktuelleDatoer.SidsteUpload <= PubData.Datoer.SidsteUpload Then
            If SkrivSpg(3102, "N", My.Resources.medd3102, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) = DialogResult.No Then Exit Sub
        End If

        ' When online, the substatus is set to KonfigRettet before the write is attempted, so it
        ' is set even if SkrivMelnovik then fails.
        If PubOnline Then PubOnlineSubStatus = bmOnlineSubstatus.KonfigRettet
        'Skriv Melnovik
        If SkrivMelnovik() = False Then SkrivFejl(3000, "E", My.Resources.medd3000, "", "", "")
        ' The rebuild runs whether or not the write succeeded; after a failure the error 3000 has
        ' been shown and the report is still refreshed.
        Dan_Konfigurationstekst()

    End Sub

    ''' <summary>
    ''' Order matters here. The report is built first, then the last-upload label and menus. The
    ''' Melnovik.ini item is hidden after SaetMenuerOgKnapper, because that method sets the item's
    ''' visibility itself and would overwrite an earlier hide. Later calls to SaetMenuerOgKnapper
    ''' from menu handlers set the item again from ErFunkTilladt alone.
    ''' </summary>
    Private Sub FrmForhandlerMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Prints the current source line number to the debug output. StackFrame(True) asks for
        ' file information; without debug symbols GetFileLineNumber returns 0. The same pattern
        ' appears at the start of each report builder.
        Debug.Print(String.Format("Line {0}  FrmForhandlerMenu_Load - Indsæt konfiguration", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        Dan_Konfigurationstekst()
        ' SidsteUpload is converted with ToLocalTime before formatting. A DateTime whose Kind is
        ' Unspecified is treated as UTC by that conversion.
        lblSeneste.Text = String.Format(My.Resources.dmnuSeneste, Dato2ShortDateString(PubData.Datoer.SidsteUpload.ToLocalTime))
        PubLoginFunktion = "F"
        SaetMenuerOgKnapper()
        If PubIni.IniFilnavn = "" Then MelnovikiniToolStripMenuItem.Visible = False
        lblKonfigMappe.Text = ""
        ' Only when PubIni.DataSubDir is set does the label show the last folder name of
        ' Datafilsti. Any exception from reading the directory info is swallowed, and the label
        ' stays empty.
        If PubIni.DataSubDir Then
            Try
                Dim dirInfo As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(PubIni.Datafilsti)
                lblKonfigMappe.Text = String.Format(My.Resources.umnuKonfigMappe, dirInfo.Name)
            Catch ex As Exception
            End Try
        End If
        ' Focus starts on the OK button after loading.
        OK_Button.Select()

    End Sub

    ''' <summary>
    ''' Sets Visible on each menu item and separator from one ErFunkTilladt call, passing a logon
    ''' level (IngenLogon, SuperBruger, Forhandler or Brimeno), a function requirement and a flag.
    ''' The method only assigns, so it can be called repeatedly. It is re-run after the DP2000,
    ''' outputs, data and main-clock dialogs so that items follow any changed data.
    ''' </summary>
    Public Sub SaetMenuerOgKnapper()
        '20160301
        Debug.Print(String.Format("Line kan ikke sættes her  - frmForhandlerMenu: SaetMenuerOgKnapper "))

        'Filer
        FilerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        ' Save needs the SuperBruger level, while the File menu itself and Close use IngenLogon.
        GemToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        ToolStripSeparator1.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        LukToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        'Vis
        VisToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        LogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        MelnovikdatToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        DP2000datToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        DP2000RdatToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        MelnovikiniToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        BellCommlogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        'Indstillinger
        IndstillingerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        ' The Settings caption is reassigned from the resource on every call, not only its
        ' visibility.
        IndstillingerToolStripMenuItem.Text = My.Resources.controlMenuIndstillinger
        LugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        RemoteToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        TaarnurToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        TimeslagToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        FunktionerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        RingeprogrammerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        ' The chime-program item needs the Klokkespil requirement besides the SuperBruger level.
        KlokkespilToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.Klokkespil, True)
        SimpleFunktionerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        StyredeFunktionerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        ' The node-function item is shown when either the Klokkespil or the Klokkekoncert
        ' requirement passes at Forhandler level.
        KlokkespilNoderToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Klokkespil, True) Or ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Klokkekoncert, True)
        ToolStripSeparator2.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        NavnadrToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        ' The two password items are the only ones called with False as the third argument to
        ' ErFunkTilladt.
        PasswordToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, False)
        DanDagspasswordToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, False)
        ToolStripSeparator3.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        HardwareToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        DP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        UdgangeToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        DataToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        HovedurToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        'Hjælp
        HjælpToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        MelnovikhjælpToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        ToolStripSeparator4.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        OmMelnovikToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)


    End Sub

    ''' <summary>
    ''' Rebuilds the whole report. The status label takes the not-saved text when either edit
    ''' timestamp is newer than the stored one; otherwise it takes the not-sent text when
    ''' SidsteUpload differs in either direction. Then the rich text is cleared and the sections are
    ''' appended in this order: hardware, names, hatches, tower clock, hour strikes, hand terminals,
    ''' ring programs, chime programs and functions. Tower clock and hour strikes need the Ur
    ''' requirement, and chime programs need Klokkespil.
    ''' </summary>
    Private Sub Dan_Konfigurationstekst()
        Debug.Print(String.Format("Line {0} frmForhandler Dan_Konfigurationstekst ", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        Dim IkkeGemtTekst As String
        Dim UploadTekst As String

        ' Unsaved edits take priority. For example, if the dealer edit time is newer and
        ' SidsteUpload also differs, only the not-saved text appears and UploadTekst stays empty.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 > PubData.Datoer.SidsteRettelseForhandlerDp2000 _
            Or PubAktuelleDatoer.SidsteRettelseBrugerDp2000 > PubData.Datoer.SidsteRettelseBrugerDp2000 Then
            'Skal Gemmes først
            IkkeGemtTekst = My.Resources.dmnuRettetIkkeGemt
            UploadTekst = ""
        Else
            IkkeGemtTekst = ""
            ' Inequality rather than greater-than, so a stored upload time later than the current
            ' one also counts as not sent.
            If PubAktuelleDatoer.SidsteUpload <> PubData.Datoer.SidsteUpload Then
                UploadTekst = My.Resources.dmnuEndnuIkkeSendt
            Else
                UploadTekst = ""
            End If

        End If

        ' Both texts are passed into the dmnuKonfig format; an empty string leaves out that part
        ' of the status.
        lblKonfig.Text = String.Format(My.Resources.dmnuKonfig, IkkeGemtTekst, UploadTekst)
        ' Every builder only appends, so without this clear each rebuild after a dialog would add
        ' a second copy of the report.
        rtxKonfiguration.Text = ""
        Dan_Konfig_HW()
        Dan_Konfig_Navnadr()
        Dan_Konfig_Luger()
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then Dan_Konfig_Taarnur()
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then Dan_Konfig_Timeslag()
        Dan_Konfig_Haandterminal()
        Dan_Konfig_Programmer()
        ' Blank line between the ring programs and the next section; a second blank line follows
        ' the chime section only when that section is allowed.
        rtxKonfiguration.AppendText(vbCrLf)
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
            Dan_Konfig_Klokkespil()
            rtxKonfiguration.AppendText(vbCrLf)
        End If

        Dan_Konfig_Funktioner()

    End Sub

    ''' <summary>
    ''' Appends the hardware section: DP2000 identification, an optional main-clock line, program
    ''' version, firmware or offline notice, optional PLNOTE line, current configuration file, and
    ''' the connection. It ends with the outputs table, where each output lists the functions mapped
    ''' to it. Formatting works by setting SelectionFont and SelectionTabs before each AppendText so
    ''' that the appended text takes them; every builder below follows this pattern.
    ''' </summary>
    Public Sub Dan_Konfig_HW()
        Dim TxT As String
        Debug.Print(String.Format("Line {0} frmForhandler Dan_Konfig_HW ", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.AppendText(My.Resources.dmnuHardware & vbCrLf)
        ' Tab stops are in pixels. The first stop at 5 makes a leading vbTab act as a small
        ' indent, and each later stop starts a column.
        rtxKonfiguration.SelectionTabs = New Integer() {5, 40, 90, 150, 200, 300}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        ' Only two format arguments are passed. HWid is the first. The second is the serial number
        ' joined with the extra-info label, PubAktuelDP2000.EkstraInfo and a line break, so all of
        ' these land where the resource places its second placeholder.
        TxT = vbTab & String.Format(My.Resources.dmnuDP2000Info, PubData.HW.HWid, PubData.HW.SerialNumber &
                                                                 My.Resources.dmnuDP2000ekstra & PubAktuelDP2000.EkstraInfo &
                                                                 vbCrLf)
        rtxKonfiguration.AppendText(TxT)

        TxT = ""
        ' The main-clock line is built only under the Ur requirement. It has no closing line
        ' break; the version line below starts with vbCrLf.
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
            TxT = TxT & vbTab & My.Resources.dmnuHovedur & " "
            ' Setting 0 appends rtcUrIndstilling0 and setting 1 appends rtcUrIndstilling2. Any
            ' other value appends nothing after the label.
            Select Case PubData.Hovedur.Indstilling
                Case 0
                    TxT = TxT & My.Resources.rtcUrIndstilling0
                Case 1
                    TxT = TxT & My.Resources.rtcUrIndstilling2
            End Select

            TxT = TxT & " " & My.Resources.dmnuTidszone & " "
            ' Zone 0 prints the no-zone text. Positive zones use the "+00" format, so 1 becomes
            ' "+01". Negative zones use "00", where the sign comes from the number itself, so -5
            ' becomes "-05".
            If PubData.Hovedur.Tidszone = 0 Then
                TxT = TxT & My.Resources.rtcTidszone0 & " " 'Ingen
            ElseIf PubData.Hovedur.Tidszone > 0 Then
                TxT = TxT & My.Resources.rtcGMT & " " & Format(PubData.Hovedur.Tidszone, "+00") & ". " 'GMT
            Else
                TxT = TxT & My.Resources.rtcGMT & " " & Format(PubData.Hovedur.Tidszone, "00") & ". " 'GMT
            End If

            ' Only values 0 and 1 append a summer-time text; other values leave the line ending
            ' after the zone.
            Select Case PubData.Hovedur.Sommertid
                Case 0
                    TxT = TxT & My.Resources.rtcSommertid0
                Case 1
                    TxT = TxT & My.Resources.rtcSommertid1
            End Select
        End If
        rtxKonfiguration.AppendText(TxT)

        TxT = ""
        ' The version comes from the application's assembly information, as four dot-separated
        ' parts.
        TxT = My.Application.Info.Version.ToString
        rtxKonfiguration.AppendText(vbCrLf & vbTab & "Melnovik version: " & vbTab & TxT)

        '20210418
        TxT = ""
        ' Offline prints one bold notice and then sets the selection font back to the control's
        ' base font. Online lists up to three firmware lines, each added only when its resource
        ' label is not empty, so a blank label removes that line from the report.
        If PubOnline = False Then
            TxT = vbCrLf & vbTab & My.Resources.aboutteknOffline
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.AppendText(TxT & vbCrLf)
            rtxKonfiguration.SelectionFont = rtxKonfiguration.Font
        Else
            TxT = ""
            If String.IsNullOrEmpty(My.Resources.aboutteknFirmware) = False Then TxT = TxT & vbCrLf & vbTab & My.Resources.aboutteknFirmware & vbTab & vbTab &
                PubAktuelDP2000.FirmwareVersion & vbTab
            If String.IsNullOrEmpty(My.Resources.aboutteknGPSFirmware) = False Then TxT = TxT & vbCrLf & vbTab & My.Resources.aboutteknGPSFirmware & vbTab & vbTab & "14 Aug 2023"
            If String.IsNullOrEmpty(My.Resources.aboutteknWiFiFirmware) = False Then TxT = TxT & vbCrLf & vbTab & My.Resources.aboutteknWiFiFirmware & vbTab & vbTab & "14 Aug 2023" & vbTab
            rtxKonfiguration.AppendText(TxT & vbCrLf)
        End If

        ' The PLNOTE setting is printed through Boolean2Cbo only when the Klokkekoncert
        ' requirement passes.
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True) Then
            TxT = vbCrLf & vbTab & My.Resources.dmnuNoderSomPLNOTE & " " & Boolean2Cbo(PubData.HW.PLNOTE)
            rtxKonfiguration.AppendText(TxT & vbCrLf)
        End If

        'Aktuelle konfigurationsfil
        TxT = " " & My.Resources.aboutteknAktuelKonfig & vbTab & PubAktuelMelnovikFilnavn
        ' Tabs and regular font are set again before the configuration-file line, because the
        ' online or offline branch may have left a bold or base font selected.
        rtxKonfiguration.SelectionTabs = New Integer() {5, 40, 90, 150, 200, 300}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        rtxKonfiguration.AppendText(TxT & vbCrLf)

        ' Communication mode 2 prints a TCP/IP block with address and port from PubData.BellIP.
        ' Every other mode prints the COM port as name, baud rate, parity, data bits and stop bits
        ' joined by commas, taken from PubComport.
        If PubCommunicationmode = 2 Then
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.AppendText(vbCrLf & "TCP/IP address" & vbCrLf)
            rtxKonfiguration.SelectionTabs = New Integer() {5, 40, 90, 150, 200, 300}
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            TxT = String.Format(vbTab & "IP-address: " & PubData.BellIP.BellIPaddress & vbCrLf &
                                vbTab & "Port: " & PubData.BellIP.BellIPport)
        Else
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuComport & vbCrLf)
            TxT = String.Format("Comport: " & vbTab & PubComport.PortName & "," & PubComport.BaudRate & "," & PubComport.Parity &
                                "," & PubComport.DataBits & "," & PubComport.StopBits)
        End If
        ' Shared by both branches, so the connection text is always appended in regular font with
        ' the standard tab stops.
        rtxKonfiguration.SelectionTabs = New Integer() {5, 40, 90, 150, 200, 300}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        rtxKonfiguration.AppendText(TxT & vbCrLf)

        'Udgange og mapning til funktioner
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuUdgangeOgMapning & vbCrLf)
        ' Narrower stops for the outputs table: number, name, type, shown-in-control flag, and the
        ' mapped function code and name.
        rtxKonfiguration.SelectionTabs = New Integer() {5, 25, 150, 210, 250, 290}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        TxT = vbTab & My.Resources.dmnuNr & vbTab _
            & My.Resources.dmnuNavn & vbTab _
            & My.Resources.dmnuType & vbTab _
            & My.Resources.dmnuVises & vbTab _
            & My.Resources.dmnuMappetTilFunktion
        rtxKonfiguration.AppendText(TxT & vbCrLf)

        ' For each output, every function's Udgang list is scanned for that output's Nr. Exit For
        ' leaves only the inner mapping loop, so a function is listed once per output even if it
        ' names the output twice, while every other matching function is still listed. The first
        ' match goes on the output's own row. Later matches start a new line with four tabs, so
        ' they line up under the mapping column; an output used by two functions therefore takes
        ' two lines. Each function's Udgang array must exist, because its bounds are read without
        ' a Nothing check.
        If PubData.HW.Udgang IsNot Nothing Then
            '20191721
            Dim UdgangNr As Integer
            Dim FunktionNr As Integer
            Dim UdgangsMappingNr As Integer
            Dim FoersteFunktion As Boolean
            ' Bounds are read from the array itself, so an empty output array produces only the
            ' table header.
            For UdgangNr = PubData.HW.Udgang.GetLowerBound(0) To PubData.HW.Udgang.GetUpperBound(0)
                TxT = vbTab & Format(PubData.HW.Udgang(UdgangNr).Nr, "00") & vbTab _
                    & PubData.HW.Udgang(UdgangNr).Navn & vbTab
                TxT = TxT & PubData.GetUdgangstypenavn(PubData.HW.Udgang(UdgangNr).UdgangType)
                TxT = TxT & vbTab & Boolean2Cbo(PubData.HW.Udgang(UdgangNr).VisesIControl)

                FoersteFunktion = True '20191221
                If PubData.Funktionsnavn IsNot Nothing Then
                    For FunktionNr = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
                        For UdgangsMappingNr = PubData.Funktionsnavn(FunktionNr).Udgang.GetLowerBound(0) To PubData.Funktionsnavn(FunktionNr).Udgang.GetUpperBound(0)
                            If PubData.HW.Udgang(UdgangNr).Nr = _
                                PubData.Funktionsnavn(FunktionNr).Udgang(UdgangsMappingNr) Then
                                '20191221
                                If FoersteFunktion = False Then
                                    TxT = TxT & vbCrLf & vbTab & vbTab & vbTab & vbTab
                                Else
                                    FoersteFunktion = False
                                End If
                                TxT = TxT & vbTab & PubData.Funktionsnavn(FunktionNr).Funktion _
                                    & vbTab & PubData.Funktionsnavn(FunktionNr).Navn
                                Exit For
                            End If
                        Next
                    Next
                End If
                rtxKonfiguration.AppendText(TxT & vbCrLf)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Prints user and dealer names and addresses side by side in columns at 175 and 330 pixels.
    ''' The row loop runs up to the larger of the two Adresse upper bounds, and each side
    ''' contributes only while its index is in range. The first row starts with the label. Later
    ''' rows start with two tabs, and the dealer part always adds one more tab. So if the user has
    ''' three lines and the dealer four, the fourth row holds only the dealer line, still in the
    ''' dealer column. Both Adresse arrays must exist.
    ''' </summary>
    Public Sub Dan_Konfig_Navnadr()
        Dim TxT As String
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Navnadr", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 175, 330}
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuNavneOgAdresser & vbTab & My.Resources.dmnuBruger & vbTab & My.Resources.dmnuForhandler & vbCrLf)
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        TxT = vbTab & My.Resources.dmnuNavnadr & vbTab
        For AdrNr = PubData.Bruger.Adresse.GetLowerBound(0) To Max(PubData.Bruger.Adresse.GetUpperBound(0), PubData.Forhandler.Adresse.GetUpperBound(0))
            If AdrNr <= PubData.Bruger.Adresse.GetUpperBound(0) Then TxT = TxT & PubData.Bruger.Adresse(AdrNr)
            If AdrNr <= PubData.Forhandler.Adresse.GetUpperBound(0) Then TxT = TxT & vbTab & PubData.Forhandler.Adresse(AdrNr)
            rtxKonfiguration.AppendText(TxT & vbCrLf)
            TxT = vbTab & vbTab
        Next
        ' Only the user's short name is printed; this row has no dealer column.
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuKortnavn & vbTab & PubData.Bruger.Shortname & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTlf & vbTab & PubData.Bruger.Tlf & vbTab & PubData.Forhandler.Tlf & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuFax & vbTab & PubData.Bruger.Fax & vbTab & PubData.Forhandler.Fax & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuEmail & vbTab & PubData.Bruger.Email & vbTab & PubData.Forhandler.Email & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuHomepage & vbTab & PubData.Bruger.HomePage & vbTab & PubData.Forhandler.HomePage & vbCrLf)
    End Sub
    ''' <summary>
    ''' Prints the hatch section. If no hatches exist, one line says so. Otherwise it prints the
    ''' hatch type (1 or 2), the open/close type (1 to 3), and pulse lengths and waits stored in
    ''' milliseconds and shown divided by 1000, so 1500 is shown as 1.5. Type 2 adds a second pulse
    ''' row, the waits between the two hatches, and a second output row. The open and close outputs
    ''' come from the comma lists returned by GetFunktionsmap for the codes "HO" and "HC".
    ''' </summary>
    Public Sub Dan_Konfig_Luger()
        Dim TxT As String
        ' The declared size has no effect; both arrays are replaced by the Split results below.
        Dim UdgangsNr(1) As String
        Dim LukUdgangsNr(1) As String
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Luger", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuLuger & vbCrLf)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 250, 375}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        If PubData.Luger.LugerFindes = False Then
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuLugerFindesIkke & vbCrLf)
        Else
            TxT = vbTab & My.Resources.dmnuLugetype & vbTab
            ' Values outside 1 and 2 for Lugetype, or 1 to 3 for AabneLukkeType, leave the line
            ' with only its label.
            Select Case PubData.Luger.Lugetype
                Case 1
                    TxT = TxT & My.Resources.haLugetype1
                Case 2
                    TxT = TxT & My.Resources.haLugetype2
            End Select
            rtxKonfiguration.AppendText(TxT & vbCrLf)

            TxT = vbTab & My.Resources.dmnuAabenLukkeType & vbTab
            Select Case PubData.Luger.AabneLukkeType
                Case 1
                    TxT = TxT & My.Resources.haAabenLukketype1
                Case 2
                    TxT = TxT & My.Resources.haAabenLukketype2
                Case 3
                    TxT = TxT & My.Resources.haAabenLukketype3
            End Select
            rtxKonfiguration.AppendText(TxT & vbCrLf)

            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.AppendText(vbTab & vbTab & My.Resources.dmnuAabenLuger & vbTab _
                                                    & My.Resources.dmnuLukLuger & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            rtxKonfiguration.AppendText(vbTab & String.Format(My.Resources.dmnuPulsLaengde, "1") & vbTab _
                                              & Tal2Str((PubData.Luger.AabenPuls1) / 1000) & vbTab _
                                              & Tal2Str((PubData.Luger.LukPuls1) / 1000) & vbCrLf)
            If PubData.Luger.Lugetype = 2 Then

                rtxKonfiguration.AppendText(vbTab & String.Format(My.Resources.dmnuPulsLaengde, "2") & vbTab _
                                              & Tal2Str((PubData.Luger.AabenPuls2) / 1000) & vbTab _
                                              & Tal2Str((PubData.Luger.LukPuls2) / 1000) & vbCrLf)
                rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuVentetid & vbTab _
                                                  & Tal2Str((PubData.Luger.VentMellemAaben) / 1000) & vbTab _
                                                  & Tal2Str((PubData.Luger.VentMellemLuk) / 1000) & vbCrLf)
            End If

            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuVentLukEfterUdfald & vbTab _
                                              & Tal2Str((PubData.Luger.VentMedLukEfterStroemudfald) / 1000) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuVentLukEfterProgAfbrydelse & vbTab _
                                              & Tal2Str((PubData.Luger.VentMedLukEfterProgAfbrydelse) / 1000) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuNavn & vbTab & PubData.GetFunktionsnavn("HO") & vbTab _
                                        & PubData.GetFunktionsnavn("HC") & vbCrLf)
            ' Split keeps at most two parts, so "5,6" gives "5" and "6", and "5,6,7" gives "5" and
            ' "6,7". The first part feeds the output 1 row. Element 1 is read only for hatch type
            ' 2, and then the map must contain a comma, or the index is out of range.
            UdgangsNr = Split(PubData.GetFunktionsmap("HO"), ",", 2)
            LukUdgangsNr = Split(PubData.GetFunktionsmap("HC"), ",", 2)
            ' Each output number is converted with Str2Tal, zero-padded to two digits and followed
            ' by its output name, so output 5 prints as "05" plus the name from GetUdgangsnavn.
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUdgang & " 1" & vbTab & Format(Str2Tal(UdgangsNr(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr(0))) _
                                        & vbTab & Format(Str2Tal(LukUdgangsNr(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(LukUdgangsNr(0))) & vbCrLf)
            If PubData.Luger.Lugetype = 2 Then
                rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUdgang & " 2" & vbTab & Format(Str2Tal(UdgangsNr(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr(1))) _
                                         & vbTab & Format(Str2Tal(LukUdgangsNr(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(LukUdgangsNr(1))) & vbCrLf)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the tower-clock section, or a single not-present line. Step pulse length and minimum
    ''' pause are printed as stored, not divided by 1000 as in the hatch section. Frequency values 0
    ''' to 3 map to texts, and the maximum wait is formatted by MSek2HmssssEdit. Date, seconds and
    ''' weekday display are printed as Boolean2Cbo texts. The A and B pulse columns use the function
    ''' codes "MA" and "MB", and only the first output of each map is printed.
    ''' </summary>
    Public Sub Dan_Konfig_Taarnur()
        Dim TxT As String
        Dim UdgangsNr(1) As String
        ' Holds the split map of the B pulse here, not a close output.
        Dim LukUdgangsNr(1) As String
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Taarnur", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuTårnur & vbCrLf)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 230, 360}
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        If PubData.Taarnur.TaarnurFindes = False Then
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTaarnurFindesIkke & vbCrLf)
        Else
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuStepPuls & vbTab & Tal2Str(PubData.Taarnur.StepPulslaengde) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuMinPause & vbTab & Tal2Str(PubData.Taarnur.MinPauseMellemStep) & vbCrLf)

            TxT = vbTab & My.Resources.dmnuFrekvens & vbTab
            Select Case PubData.Taarnur.Frekvens
                Case 0
                    TxT = TxT & My.Resources.taarnurFrekvens0
                Case 1
                    TxT = TxT & My.Resources.taarnurFrekvens1
                Case 2
                    TxT = TxT & My.Resources.taarnurFrekvens2
                Case 3
                    TxT = TxT & My.Resources.taarnurFrekvens3
            End Select
            rtxKonfiguration.AppendText(TxT & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuMaxVentHvisForan & vbTab & MSek2HmssssEdit(PubData.Taarnur.MaxVentHvisUrForanRTC) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuDatoVisning & vbTab & Boolean2Cbo(PubData.Taarnur.UrHarDatoVisning) & vbCrLf)

            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuSekundVisning & vbTab & Boolean2Cbo(PubData.Taarnur.UrHarSekundVisning) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUgedagvisning & vbTab & Boolean2Cbo(PubData.Taarnur.UrHarUgedagVisning) & vbCrLf)

            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.AppendText(vbTab & vbTab & My.Resources.dmnuPuls & " A" & vbTab & My.Resources.dmnuPuls & " B" & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuNavn & vbTab & PubData.GetFunktionsnavn("MA") & vbTab _
                                        & PubData.GetFunktionsnavn("MB") & vbCrLf)
            UdgangsNr = Split(PubData.GetFunktionsmap("MA"), ",", 2)
            LukUdgangsNr = Split(PubData.GetFunktionsmap("MB"), ",", 2)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUdgang & " 1" & vbTab & Format(Str2Tal(UdgangsNr(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr(0))) _
                                        & vbTab & Format(Str2Tal(LukUdgangsNr(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(LukUdgangsNr(0))) & vbCrLf)
        End If
    End Sub
    ''' <summary>
    ''' Prints the hour-strike section as four columns from KvarterSlag(0) to KvarterSlag(3), so
    ''' that array needs at least four entries. Rows cover quarter counts, pulses and pauses, the
    ''' pause between quarter and hour, hour type, hour pulse and pause, the function names for
    ''' "H00", "H15", "H30" and "H45", and their quarter and hour outputs. Hatch and pause timings
    ''' follow in milliseconds divided by 1000. A 24-row by 4-column grid of strike types ends the
    ''' section.
    ''' </summary>
    Public Sub Dan_Konfig_Timeslag()
        Dim TxT As String
        Dim SlagNr As Integer
        Dim KvarterNr As Integer
        Dim UdgangsNr0(2) As String
        Dim UdgangsNr15(2) As String
        Dim UdgangsNr30(2) As String
        Dim UdgangsNr45(2) As String
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Timeslag", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 230, 350, 470, 590}
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuTimeslag & vbTab & My.Resources.dmnuTimeslag0 & vbTab _
                                           & My.Resources.dmnuTimeslag1 & vbTab _
                                           & My.Resources.dmnuTimeslag2 & vbTab _
                                           & My.Resources.dmnuTimeslag3 & vbCrLf)
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        If PubData.Slag.TimeslagFindes = False Then
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTimeslagFindesIkke & vbCrLf)
        Else
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuKvarterslagAntal & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).KvarterAntal) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(1).KvarterAntal) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(2).KvarterAntal) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(3).KvarterAntal) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuKvarterslagPuls & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).KvarterPuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(3).KvarterPuls) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuKvarterslagPause & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).KvarterPause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(3).KvarterPause) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuPauseMlKvarterTime & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).PauseMlKvarterTime) & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(1).PauseMlKvarterTime) & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(2).PauseMlKvarterTime) & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(3).PauseMlKvarterTime) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTimeslagType & vbTab _
                                        & Timetype2tekst(PubData.Slag.KvarterSlag(0).TimeType) & vbTab _
                                      & Timetype2tekst(PubData.Slag.KvarterSlag(1).TimeType) & vbTab _
                                      & Timetype2tekst(PubData.Slag.KvarterSlag(2).TimeType) & vbTab _
                                      & Timetype2tekst(PubData.Slag.KvarterSlag(3).TimeType) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTimeslagPuls & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).TimePuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(1).TimePuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(2).TimePuls) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(3).TimePuls) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuTimeslagPause & vbTab _
                                        & Tal2Str(PubData.Slag.KvarterSlag(0).TimePause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(1).TimePause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(2).TimePause) & vbTab _
                                      & Tal2Str(PubData.Slag.KvarterSlag(3).TimePause) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuNavn & vbTab & PubData.GetFunktionsnavn("H00") & vbTab _
                                        & PubData.GetFunktionsnavn("H15") & vbTab _
                                        & PubData.GetFunktionsnavn("H30") & vbTab _
                                        & PubData.GetFunktionsnavn("H45") & vbCrLf)
            ' Split keeps at most three parts per map. Element 0 feeds the quarter-output row and
            ' element 1 the hour-output row, so each of the four maps needs at least one comma.
            UdgangsNr0 = Split(PubData.GetFunktionsmap("H00"), ",", 3)
            UdgangsNr15 = Split(PubData.GetFunktionsmap("H15"), ",", 3)
            UdgangsNr30 = Split(PubData.GetFunktionsmap("H30"), ",", 3)
            UdgangsNr45 = Split(PubData.GetFunktionsmap("H45"), ",", 3)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUdgangKvarter & vbTab & Format(Str2Tal(UdgangsNr0(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr0(0))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr15(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr15(0))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr30(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr30(0))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr45(0)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr45(0))) & vbCrLf)

            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuUdgangTime & vbTab & Format(Str2Tal(UdgangsNr0(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr0(1))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr15(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr15(1))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr30(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr30(1))) _
                                        & vbTab & Format(Str2Tal(UdgangsNr45(1)), "00") & " " & PubData.GetUdgangsnavn(Str2Tal(UdgangsNr45(1))) & vbCrLf)
            rtxKonfiguration.AppendText(vbCrLf)

            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuLugerAabneUndertimeslag & vbTab & Boolean2Cbo(PubData.Slag.LugerAabneUnderTimeslag) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuLugerAabenFoerSlag & vbTab & Tal2Str(PubData.Slag.LugerAabenFoerSlag / 1000) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuLugerLukEfterSlag & vbTab & Tal2Str(PubData.Slag.LugerLukEfterSlag / 1000) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuPauseMlSlagSpil & vbTab & Tal2Str(PubData.Slag.PauseMlSlagSpil / 1000) & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuPauseMlSpilSlag & vbTab & Tal2Str(PubData.Slag.PauseMlSpilSlag / 1000) & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            ' The grid uses a narrow first column for the two-digit row number, then four equal
            ' columns of 158 pixels.
            rtxKonfiguration.SelectionTabs = New Integer() {5, 26, 184, 342, 500}
            rtxKonfiguration.AppendText(vbCrLf & vbTab & My.Resources.dmnukl & vbTab & My.Resources.dmnuKvarter0 & vbTab _
                                            & My.Resources.dmnuKvarter1 & vbTab _
                                            & My.Resources.dmnuKvarter2 & vbTab _
                                            & My.Resources.dmnuKvarter3 & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            ' Rows 0 to 23 and columns 0 to 3 are fixed, so Slagene must cover at least those
            ' indices. Under the Klokkespil requirement, each row gets two extra lines: the
            ' program code before and the code after. Only cells whose Slagtype is above 1 show
            ' them, as the code plus the first 22 characters of its name, or "--" when the code is
            ' empty. Cells of type 0 or 1 get an empty column, which keeps the following cells
            ' aligned.
            For SlagNr = 0 To 23
                TxT = vbTab & Format(SlagNr, "00")
                For KvarterNr = 0 To 3
                    TxT = TxT & vbTab & Slagtype2cbo(PubData.Slag.Slagene(SlagNr, KvarterNr).Slagtype)
                Next
                rtxKonfiguration.AppendText(TxT & vbCrLf)
                If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
                    TxT = vbTab
                    For KvarterNr = 0 To 3
                        If PubData.Slag.Slagene(SlagNr, KvarterNr).Slagtype > 1 Then
                            If PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeFoer <> "" Then
                                TxT = TxT & vbTab & PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeFoer & " " _
                                        & Mid(PubData.GetProgramKlokkespilNavn(PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeFoer), 1, 22)
                            Else
                                TxT = TxT & vbTab & "--"
                            End If
                        Else
                            TxT = TxT & vbTab
                        End If
                    Next
                    rtxKonfiguration.AppendText(TxT & vbCrLf)
                    TxT = vbTab
                    For KvarterNr = 0 To 3
                        If PubData.Slag.Slagene(SlagNr, KvarterNr).Slagtype > 1 Then
                            If PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeEfter <> "" Then
                                TxT = TxT & vbTab & PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeEfter & " " _
                                        & Mid(PubData.GetProgramKlokkespilNavn(PubData.Slag.Slagene(SlagNr, KvarterNr).ProgramkodeEfter), 1, 22)
                            Else
                                TxT = TxT & vbTab & "--"
                            End If
                        Else
                            TxT = TxT & vbTab
                        End If
                    Next
                    rtxKonfiguration.AppendText(TxT & vbCrLf)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Prints each hand terminal, when PubData.Remote exists, with its type and name in bold, then
    ''' a channel/program header and one row per channel. Each row shows the channel number padded
    ''' to two digits, the program code and the full program name, which is not cut to 22 characters
    ''' as in the strike grid. A terminal whose Kanal array is Nothing gets only the header row.
    ''' </summary>
    Public Sub Dan_Konfig_Haandterminal()
        Dim HaandterminalNr As Integer = 0
        Dim NodeNr As Integer = 0


        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Haandterminal", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        If PubData.Remote IsNot Nothing Then
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.SelectionTabs = New Integer() {5, 40, 100}
            rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuHåndterminal & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            For HaandterminalNr = PubData.Remote.GetLowerBound(0) To PubData.Remote.GetUpperBound(0)
                rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
                rtxKonfiguration.AppendText(vbTab & PubData.Remote(HaandterminalNr).Remotetype & vbTab & PubData.Remote(HaandterminalNr).Navn & vbCrLf)
                rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
                rtxKonfiguration.AppendText(vbTab & vbTab & My.Resources.dmnuKanal & vbTab _
                                           & My.Resources.dmnuProgram & vbCrLf)
                ' Here the format puts the terminal name first and the line number second, unlike
                ' the other debug lines.
                Debug.Print(String.Format("Line {1} frmForhandlermenu Dan_Konfig_Haandterminal Navn {0} ", PubData.Remote(HaandterminalNr).Navn, New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
                If PubData.Remote(HaandterminalNr).Kanal IsNot Nothing Then
                    For NodeNr = PubData.Remote(HaandterminalNr).Kanal.GetLowerBound(0) To PubData.Remote(HaandterminalNr).Kanal.GetUpperBound(0)
                        rtxKonfiguration.AppendText(vbTab & vbTab & Format(PubData.Remote(HaandterminalNr).Kanal(NodeNr).Nr, "00") & vbTab _
                                                    & PubData.Remote(HaandterminalNr).Kanal(NodeNr).Programkode & " " _
                                                    & PubData.GetProgramKlokkespilNavn(PubData.Remote(HaandterminalNr).Kanal(NodeNr).Programkode) & vbCrLf)
                    Next
                End If
            Next

        Else
            'Intet gøres 
        End If
    End Sub
    ''' <summary>
    ''' Prints the ring programs, skipping the section when the array is Nothing or empty (upper
    ''' bound -1). The first function of a program shares the row with the program code, name and
    ''' sort number. Further functions start with three tabs, so they line up under the start-time
    ''' column. Start time and duration are milliseconds shown through MSek2HmsEdit. Rows are
    ''' appended inside the function loop, so a program with no functions prints no row at all.
    ''' </summary>
    Public Sub Dan_Konfig_Programmer() 'Ringeprogrammer
        Dim TxT As String
        Dim ProgNr As Integer
        Dim FunktionNr As Integer
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Programmer", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        If PubData.Ringeprogram Is Nothing Then Exit Sub
        If PubData.Ringeprogram.GetUpperBound(0) < 0 Then Exit Sub
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 60, 230, 280, 330, 365, 400, 430}
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuRingeprogrammer & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuProgram & vbTab _
            & My.Resources.dmnuNavn & vbTab _
            & My.Resources.dmnuRkFølge & vbTab _
            & My.Resources.dmnuStarttid & vbTab _
            & My.Resources.dmnuVarighed & vbTab _
            & My.Resources.dmnuFunktion & vbCrLf)
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        For ProgNr = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
            TxT = vbTab & PubData.Ringeprogram(ProgNr).Programkode & vbTab & PubData.Ringeprogram(ProgNr).Programnavn _
                & vbTab & Tal2Str(PubData.Ringeprogram(ProgNr).Sortnr)

            For FunktionNr = PubData.Ringeprogram(ProgNr).ProgramFunktion.GetLowerBound(0) To PubData.Ringeprogram(ProgNr).ProgramFunktion.GetUpperBound(0)
                TxT = TxT & vbTab & MSek2HmsEdit((PubData.Ringeprogram(ProgNr).ProgramFunktion(FunktionNr).RelativStarttid)) _
                    & vbTab & MSek2HmsEdit((PubData.Ringeprogram(ProgNr).ProgramFunktion(FunktionNr).Varighed)) _
                    & vbTab & PubData.Ringeprogram(ProgNr).ProgramFunktion(FunktionNr).Funktion _
                    & vbTab & PubData.GetFunktionsnavn(PubData.Ringeprogram(ProgNr).ProgramFunktion(FunktionNr).Funktion)
                rtxKonfiguration.AppendText(TxT & vbCrLf)
                TxT = vbTab & vbTab & vbTab
            Next
        Next
    End Sub
    ''' <summary>
    ''' Prints the chime programs. A program is listed when its code, uppercased, starts with "CZZ"
    ''' or does not start with "CZ": "CA1" and "czz2" are listed, "CZ5" is not. The bold header is
    ''' written once, just before the first listed program, so no header appears when every program
    ''' is filtered out. Or does not short-circuit, and each code must be non-Nothing for ToUpper.
    ''' </summary>
    Public Sub Dan_Konfig_Klokkespil()
        Dim TxT As String
        Dim KlokkespilNr As Integer
        Dim HoveddeloverskriftSkrevet As Boolean = False
        If PubData.Klokkespil Is Nothing Then Exit Sub
        If PubData.Klokkespil.GetUpperBound(0) < 0 Then Exit Sub
        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Klokkespil", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        For KlokkespilNr = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
            '20150415 skal kun vises de programmer hvor der ikke er programkoden CZz, lige meget om de er enabled. Men kontollere enabled i dropdown, så ikke personale
            '         ringer noder op som de ikke er befordret til.
            '20151109 Klokkekoncerten er deaktiveret og erstattes af en kombination af kl
            If PubData.Klokkespil(KlokkespilNr).Programkode.ToUpper.StartsWith("CZZ") Or Not PubData.Klokkespil(KlokkespilNr).Programkode.ToUpper.StartsWith("CZ") Then
                If HoveddeloverskriftSkrevet = False Then
                    rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
                    rtxKonfiguration.SelectionTabs = New Integer() {5, 60, 230, 280, 355, 430}
                    rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuKlokkespilprogrammer & vbCrLf)
                    rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuProgram & vbTab _
                        & My.Resources.dmnuNavn & vbTab _
                        & My.Resources.dmnuRkFølge & vbTab _
                        & My.Resources.dmnuAntalNoder & vbTab _
                        & My.Resources.dmnuLugeåbning & vbTab _
                        & My.Resources.dmnuVarighedExclLuger & vbCrLf)
                    rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
                    HoveddeloverskriftSkrevet = True
                End If

                ' The note count is the length of KlokkespilFunktion. For the duration, 999 is
                ' added and any fraction cut off with Fix before formatting, so 4200.5 becomes
                ' 5199.
                TxT = vbTab & PubData.Klokkespil(KlokkespilNr).Programkode & vbTab & PubData.Klokkespil(KlokkespilNr).Programnavn _
                    & vbTab & Tal2Str(PubData.Klokkespil(KlokkespilNr).Sortnr) _
                    & vbTab & Tal2Str(PubData.Klokkespil(KlokkespilNr).KlokkespilFunktion.GetLength(0)) _
                    & vbTab & Boolean2Cbo(PubData.Klokkespil(KlokkespilNr).LugeAabning) _
                    & vbTab & MSek2HmsEdit((Fix(PubData.Klokkespil(KlokkespilNr).VarighedExclLuger + 999)))
                rtxKonfiguration.AppendText(TxT & vbCrLf)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Prints up to three function tables. Simple functions are codes starting with "B", one row
    ''' each with their first output. Controlled functions start with "A" but not "AK", "AL", "AM"
    ''' or "AN". A node table lists "AN" codes when Klokkespil or Klokkekoncert is allowed; codes
    ''' starting "AK", "AL" or "AM" appear in none of the tables. The section is skipped when
    ''' Funktionsnavn is Nothing or empty.
    ''' </summary>
    Public Sub Dan_Konfig_Funktioner()
        Dim TxT As String
        Dim FunktionNr As Integer
        Dim AFunktionNr As Integer
        Dim EnkeltslagNr As Integer

        Debug.Print(String.Format("Line {0} frmForhandlermenu Dan_Konfig_Funktioner", New System.Diagnostics.StackTrace(New System.Diagnostics.StackFrame(True)).GetFrame(0).GetFileLineNumber))
        If PubData.Funktionsnavn Is Nothing Then Exit Sub
        If PubData.Funktionsnavn.GetUpperBound(0) < 0 Then Exit Sub

        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 60, 200}
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuFunktionerSimple & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuFunktion & vbTab _
            & My.Resources.dmnuNavn & vbTab _
            & My.Resources.dmnuUdgang & vbCrLf)
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        For FunktionNr = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
            ' A B function must have at least one output, since Udgang(0) is read directly.
            If Mid(PubData.Funktionsnavn(FunktionNr).Funktion, 1, 1) = "B" Then
                rtxKonfiguration.AppendText(vbTab & PubData.Funktionsnavn(FunktionNr).Funktion & vbTab _
                                    & PubData.Funktionsnavn(FunktionNr).Navn _
                                    & vbTab & Format(PubData.Funktionsnavn(FunktionNr).Udgang(0), "00") & " " & PubData.GetUdgangsnavn(PubData.Funktionsnavn(FunktionNr).Udgang(0)) _
                                    & vbCrLf)
            End If
        Next

        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
        rtxKonfiguration.SelectionTabs = New Integer() {5, 60, 200, 250, 300, 345, 390}
        rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuFunktionerStyrede & vbCrLf)
        rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuFunktion & vbTab _
            & My.Resources.dmnuNavn & vbTab _
            & My.Resources.dmnuGentag & vbTab _
            & My.Resources.dmnuForsink & vbTab _
            & My.Resources.dmnuPuls & vbTab _
            & My.Resources.dmnuPause & vbTab _
            & My.Resources.dmnuUdgang & vbCrLf)
        rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
        For FunktionNr = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
            ' Mid of a one-character code such as "A" gives an empty string, and InStr with an
            ' empty search string returns 1, so such a code is excluded too.
            If Mid(PubData.Funktionsnavn(FunktionNr).Funktion, 1, 1) = "A" And InStr("KLMN", Mid(PubData.Funktionsnavn(FunktionNr).Funktion, 2, 1)) = 0 Then
                TxT = vbTab & PubData.Funktionsnavn(FunktionNr).Funktion & vbTab _
                                    & PubData.Funktionsnavn(FunktionNr).Navn
                ' The A function's details come from PubData.AFunktion at the index
                ' GetAFunktionIndex finds. Each strike Slag(i) is printed with the output
                ' Udgang(i), so the Udgang array must be at least as long as the Slag array. The
                ' first strike shares the row with the code, name and repeat count; later strikes
                ' are indented by three tabs.
                AFunktionNr = PubData.GetAFunktionIndex(PubData.Funktionsnavn(FunktionNr).Funktion)
                TxT = TxT & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Gentagelsesantal)
                For EnkeltslagNr = PubData.AFunktion(AFunktionNr).Slag.GetLowerBound(0) To PubData.AFunktion(AFunktionNr).Slag.GetUpperBound(0)
                    TxT = TxT & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Slag(EnkeltslagNr).Forsinkelse) _
                                        & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Slag(EnkeltslagNr).Puls) _
                                        & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Slag(EnkeltslagNr).Pause) _
                                        & vbTab & Format(PubData.Funktionsnavn(FunktionNr).Udgang(EnkeltslagNr), "00") & " " & PubData.GetUdgangsnavn(PubData.Funktionsnavn(FunktionNr).Udgang(EnkeltslagNr))
                    rtxKonfiguration.AppendText(TxT & vbCrLf)
                    TxT = vbTab & vbTab & vbTab
                Next
            End If
        Next
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Or ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True) Then
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Bold)
            rtxKonfiguration.SelectionTabs = New Integer() {5, 60, 200, 250, 300, 345, 390}
            rtxKonfiguration.AppendText(vbCrLf & My.Resources.dmnuFunktionerNoder & vbCrLf)
            rtxKonfiguration.AppendText(vbTab & My.Resources.dmnuFunktion & vbTab _
                                & My.Resources.dmnuNode & vbTab _
                                & vbTab _
                                & My.Resources.dmnuForsink & vbTab _
                                & My.Resources.dmnuPuls & vbTab _
                                & vbTab _
                                & My.Resources.dmnuUdgang & vbCrLf)
            rtxKonfiguration.SelectionFont = New System.Drawing.Font(rtxKonfiguration.Font, FontStyle.Regular)
            For FunktionNr = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
                ' Node functions show the node name from characters 3 and 4 of the code via
                ' Nodekode2Nodenavn. An extra empty column stands where the repeat count would be,
                ' and another stands instead of the pause, so delay, pulse and output line up with
                ' the headers of the node table.
                If Mid(PubData.Funktionsnavn(FunktionNr).Funktion, 1, 2) = "AN" Then
                    TxT = vbTab & PubData.Funktionsnavn(FunktionNr).Funktion & vbTab _
                                        & Nodekode2Nodenavn(Mid(PubData.Funktionsnavn(FunktionNr).Funktion, 3, 2))
                    AFunktionNr = PubData.GetAFunktionIndex(PubData.Funktionsnavn(FunktionNr).Funktion)
                    TxT = TxT & vbTab
                    For EnkeltslagNr = PubData.AFunktion(AFunktionNr).Slag.GetLowerBound(0) To PubData.AFunktion(AFunktionNr).Slag.GetUpperBound(0)
                        TxT = TxT & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Slag(EnkeltslagNr).Forsinkelse) _
                                            & vbTab & Tal2Str(PubData.AFunktion(AFunktionNr).Slag(EnkeltslagNr).Puls) _
                                            & vbTab _
                                            & vbTab & Format(PubData.Funktionsnavn(FunktionNr).Udgang(EnkeltslagNr), "00") & " " & PubData.GetUdgangsnavn(PubData.Funktionsnavn(FunktionNr).Udgang(EnkeltslagNr))
                        rtxKonfiguration.AppendText(TxT & vbCrLf)
                        TxT = vbTab & vbTab & vbTab
                    Next
                End If
            Next
        End If
    End Sub


#End Region
    ''' <summary>
    ''' The button and the Save menu item both call Gemdata directly, without Luk's check. Gemdata
    ''' asks on its own when nothing has changed.
    ''' </summary>
    Private Sub BtnGem_Click(sender As Object, e As EventArgs) Handles btnGem.Click
        Gemdata()
    End Sub

    Private Sub GemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GemToolStripMenuItem.Click
        Gemdata()
    End Sub
    ''' <summary>
    ''' Behaves exactly like the OK button: it closes only when Luk allows it.
    ''' </summary>
    Private Sub LukToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LukToolStripMenuItem.Click
        If Luk() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The log viewer is shown modally; nothing here depends on its result.
    ''' </summary>
    Private Sub LogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogToolStripMenuItem.Click
        Resultat = frmVisLog.ShowDialog
    End Sub

    Private Sub MelnovikdatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MelnovikdatToolStripMenuItem.Click
        ' frmVisFil gets the file to show through the global PubVisFilnavn, so the name must be
        ' set before ShowDialog. The five view handlers differ only in this name.
        PubVisFilnavn = "Melnovik.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub

    Private Sub DP2000datToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DP2000datToolStripMenuItem.Click
        PubVisFilnavn = "DP2000.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub DP2000RdatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DP2000RdatToolStripMenuItem.Click
        PubVisFilnavn = "DP2000R.dat"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub MelnovikiniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MelnovikiniToolStripMenuItem.Click
        PubVisFilnavn = "Melnovik.ini"
        Resultat = frmVisFil.ShowDialog
    End Sub
    Private Sub BellCommlogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BellCommlogToolStripMenuItem.Click
        PubVisFilnavn = "Bellcomm.log"
        Resultat = frmVisFil.ShowDialog
    End Sub
    ''' <summary>
    ''' Editing dialogs follow one rule: Cancel leaves the report as it is, and any other result
    ''' rebuilds it from the changed PubData.
    ''' </summary>
    Private Sub LugerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LugerToolStripMenuItem.Click
        If frmLuger.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub TaarnurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaarnurToolStripMenuItem.Click
        If frmTaarnur.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub TimeslagToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TimeslagToolStripMenuItem.Click
        If frmTimeslag.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub RingeprogrammerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RingeprogrammerToolStripMenuItem.Click
        If frmRingeprogram.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' SorterProgrammer runs before the rebuild, so the program tables are built from the data
        ' after sorting.
        SorterProgrammer()
        Dan_Konfigurationstekst()
    End Sub
    Private Sub KlokkespilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlokkespilToolStripMenuItem.Click
        If frmKlokkespil.ShowDialog() = DialogResult.Cancel Then Exit Sub
        SorterProgrammer()
        Dan_Konfigurationstekst()
    End Sub
    Private Sub SimpleFunktionerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimpleFunktionerToolStripMenuItem.Click
        If frmBFunktioner.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub StyredeFunktionerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StyredeFunktionerToolStripMenuItem.Click
        If frmAFunktioner.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub KlokkespilNoderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlokkespilNoderToolStripMenuItem.Click
        If frmNodeFunktioner.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub NavnadrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NavnadrToolStripMenuItem.Click
        If frmNavn.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
    Private Sub PasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasswordToolStripMenuItem.Click
        If frmPassword.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub

    ''' <summary>
    ''' After the DP2000, outputs, data and main-clock dialogs, the menus are set again as well, so
    ''' each item's ErFunkTilladt result is taken again after the dialog's changes.
    ''' </summary>
    Private Sub DP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DP2000ToolStripMenuItem.Click
        If frmDP2000.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
        SaetMenuerOgKnapper()
    End Sub

    Private Sub UdgangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UdgangeToolStripMenuItem.Click
        If frmUdgange.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
        SaetMenuerOgKnapper()
    End Sub

    Private Sub DataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataToolStripMenuItem.Click
        If frmSendData.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
        SaetMenuerOgKnapper()
    End Sub
    ''' <summary>
    ''' Both COM port menu items only show a fixed message and change nothing.
    ''' </summary>
    Private Sub COMportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles COMportToolStripMenuItem.Click
        MsgBox("This menu is closed and will removed in a future version")
    End Sub
    Private Sub COMportNrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles COMportNrToolStripMenuItem.Click
        MsgBox("This menu is closed and will removed in a future version")
    End Sub
    Private Sub HovedurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HovedurToolStripMenuItem.Click
        If frmHovedur.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
        SaetMenuerOgKnapper()
    End Sub
    Private Sub MelnovikhjælpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MelnovikhjælpToolStripMenuItem.Click
        VisHjaelp(Me, bmHjaelp.frmForhandlermenu)
    End Sub
    Private Sub OmMelnovikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OmMelnovikToolStripMenuItem.Click
        Resultat = frmAbout.ShowDialog()
    End Sub
    Private Sub DanDagspasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DanDagspasswordToolStripMenuItem.Click
        Resultat = frmDagsPW.ShowDialog
    End Sub


    ''' <summary>
    ''' F1 or the Help key opens the help page for this form and marks the key as handled.
    ''' </summary>
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '20110119
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmForhandlermenu)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Print Screen without Alt, Ctrl or Shift sends the form image to jpPrtForm; any other key, or
    ''' Print Screen with a modifier, is left unhandled.
    ''' </summary>
    Private Sub FrmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'Print-screen til print-preview
        If e.KeyCode = Keys.Snapshot AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Preview and print share the same setup: document name, and a header of the user's short name
    ''' plus two resource texts. Only the Preview flag differs, and it must be set before Print.
    ''' </summary>
    Private Sub BtnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        jpPrtRtx.DocumentName = My.Resources.dmnuDokNavn
        jpPrtRtx.Preview = True
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.dmnuDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxKonfiguration)
    End Sub
    Private Sub BtnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.DocumentName = My.Resources.dmnuDokNavn
        jpPrtRtx.Preview = False
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.dmnuDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxKonfiguration)
    End Sub


    ''' <summary>
    ''' Starts IP-tool.exe from the Drivers folder under the directory of the running assembly. The
    ''' path is wrapped in quotes so folders with spaces still work. Only a FileNotFoundException is
    ''' caught and reported by a message; other exceptions from Shell are not handled here.
    ''' </summary>
    Private Sub IPAdresseToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IPAdresseToolToolStripMenuItem.Click
        Dim MelnovikPath As String
        Try
            MelnovikPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Shell("""" & MelnovikPath & "\Drivers\IP-tool.exe""", AppWinStyle.NormalFocus)
        Catch ex As FileNotFoundException
            MsgBox(My.Resources.controlMenuFilerIPtool1)
        End Try
    End Sub

    ''' <summary>
    ''' Like the other editing dialogs, the remote dialog rebuilds the report unless it was
    ''' cancelled.
    ''' </summary>
    Private Sub RemoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoteToolStripMenuItem.Click
        If FrmRemote.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dan_Konfigurationstekst()
    End Sub
End Class
