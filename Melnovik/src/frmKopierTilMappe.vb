''' <summary>
''' Dialog that copies a chosen set of program files into a user-selected folder: the current
''' configuration file, the system ini file, the current log, the bellcomm and emulation logs, and
''' dated DP2000 and Bellexit log files from the data folder. Load sets the default checkboxes,
''' hides some of them by logon level, and pre-fills a start date one week back and a target folder.
''' The OK handler validates the selection, the date and the folder, logs the request and stores the
''' folder in PubSenesteHentGemSti. It then copies each checked category in a fixed order, asking
''' before it overwrites a file. Cancelling an overwrite question or a failed copy leaves the dialog
''' open; reaching the end closes it with DialogResult.OK.
''' </summary>
Public Class frmKopierTilMappe

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Taking focus fires Leave on whichever text box was being edited, so the
        ' FormatInputString/FormatInputDato normalisation runs before txtMappe and txtDatoFra are
        ' read below.
        OK_Button.Select()

        ' At least one of the eight checkboxes must be checked; otherwise message 3051 is shown
        ' and focus returns to the first box. Hidden boxes count too, but Load leaves them
        ' unchecked.
        If (Not cbKonfig.Checked And Not cbSystem.Checked And Not cbLog.Checked And Not cbDP2000log.Checked And Not cbBellcommlog.Checked And Not cbRangetest.Checked And Not cbBellemullog.Checked And Not cbUdgangstest.Checked) Then
            SkrivFejl(3051, "N", My.Resources.medd3051, "", "", "")
            cbKonfig.Select()
            Exit Sub
        End If

        'Tjek dato
        If Not IsValidDato(txtDatoFra.Text, lblDatoFra.Text) Then
            ' An invalid date keeps the dialog open with focus on the date field; nothing has been
            ' logged or copied yet.
            txtDatoFra.Select()
            Exit Sub
        End If
        ' Parsed only after IsValidDato has accepted the text. The check below compares with
        ' HentNu().Date rather than the full current time, so today's date passes and only a
        ' future date is rejected; the value then serves as the inclusive lower bound for DP2000
        ' and Bellexit file dates.
        Dim DatoFra As DateTime = DatoVaerdi(txtDatoFra.Text)

        'Tjek om dato er senere end nu
        If DatoFra > HentNu().Date Then
            'Datoen skal være senest i dag 
            SkrivFejl(3069, "N", My.Resources.medd3069, "", "", "")
            txtDatoFra.Select()
            Exit Sub
        End If

        'Tjek om mappen eksisterer
        If Not My.Computer.FileSystem.DirectoryExists(txtMappe.Text) Then
            ' The target folder must already exist; this handler never creates it (btnSoeg's
            ' folder browser offers a New Folder button for that).
            SkrivFejl(3050, "N", My.Resources.medd3050, "", "", "")
            txtMappe.Select()
            Exit Sub
        End If

        ' Valgtfilnavn collects the captions of the checked boxes, in checkbox order, only for the
        ' log entry written below; the copying itself tests the checkboxes again.
        Dim Valgtfilnavn As String()
        Dim AktuelInputFil As String

        'Check, hvad der er valgt
        Valgtfilnavn = {}
        If cbKonfig.Checked Then
            ' Starting from the empty array {}, GetUpperBound(0) is -1, so the first ReDim gives
            ' length 1 and writes index 0; a second checked box grows it to length 2 and writes
            ' index 1. Each later block repeats this append.
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbKonfig.Text
        End If
        If cbSystem.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbSystem.Text
        End If
        If cbLog.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbLog.Text
        End If
        If cbDP2000log.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbDP2000log.Text
        End If
        If cbBellcommlog.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbBellcommlog.Text
        End If
        If cbRangetest.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbRangetest.Text
        End If
        If cbBellemullog.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbBellemullog.Text
        End If
        If cbUdgangstest.Checked Then
            ReDim Preserve Valgtfilnavn(Valgtfilnavn.GetUpperBound(0) + 1)
            Valgtfilnavn(Valgtfilnavn.GetUpperBound(0)) = cbUdgangstest.Text
        End If

        ' One log entry records the target folder and the comma-joined captions, e.g. two boxes
        ' give "caption1,caption2", before any copy is attempted. The folder is then stored as the
        ' last used path, so both happen even if a later step is cancelled or fails, and Load
        ' pre-fills that folder next time.
        Skrivlog(514, "I", My.Resources.medd0514, txtMappe.Text, Join(Valgtfilnavn, ","), "", "")


        'Gem den sidst valgte mappe
        PubSenesteHentGemSti = txtMappe.Text

        'kopiér konfigurationsfil
        If cbKonfig.Checked Then
            ' Each single-file category uses this pattern: OK starts False and becomes True when
            ' the target name is free or the user answers Yes. No skips just this file and moves
            ' on; Cancel leaves the handler with the dialog still open and earlier copies kept.
            Dim Spg As DialogResult
            Dim OK As Boolean
            OK = False
            ' The target keeps the source's file name; only the folder changes. Unlike the other
            ' single files, the configuration file is not checked for existence first, so a
            ' missing source surfaces as a copy exception.
            AktuelInputFil = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubAktuelMelnovikFilnavn))
            ' The overwrite question defaults to Button2, which is No, so pressing Enter does not
            ' overwrite.
            If My.Computer.FileSystem.FileExists(AktuelInputFil) Then
                'konfigurationsfilen eksisterer, men må denne måske overskrives?
                Spg = SkrivSpg(3054, "N", My.Resources.medd3054, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
                If Spg = DialogResult.Cancel Then Exit Sub
                If Spg = DialogResult.Yes Then OK = True
            Else
                'Konfigurationsfilen eksisterer ikke
                OK = True
            End If
            If OK Then
                ' Overwrite is passed as True because either the user has agreed or the target did
                ' not exist.
                Try
                    'overskriv den eksisterende
                    My.Computer.FileSystem.CopyFile(PubAktuelMelnovikFilnavn, AktuelInputFil, True)
                Catch ex As Exception
                    ' Any copy exception ends the whole handler. The error is shown with the
                    ' shared system-error text plus the Err number and description, and focus goes
                    ' to the box of the failed category so the user can untick it and retry.
                    Dim VarMedd As String = My.Resources.medd3052 & vbCrLf & PubSystemfejlMedd
                    SkrivFejl(3052, "E", VarMedd, CStr(Err.Number), Err.Description, "")
                    cbKonfig.Select()
                    Exit Sub
                End Try
            End If
        End If

        'kopiér system-ini-file
        If cbSystem.Checked Then

            ' A system ini file that does not exist is skipped silently; the log, bellcomm and
            ' emulation files below are treated the same way.
            If My.Computer.FileSystem.FileExists(PubIni.IniFilnavn) Then
                Dim Spg As DialogResult
                Dim OK As Boolean
                OK = False
                AktuelInputFil = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubIni.IniFilnavn))
                If My.Computer.FileSystem.FileExists(AktuelInputFil) Then
                    'system-file eksisterer, men må denne måske overskrives?
                    Spg = SkrivSpg(3066, "N", My.Resources.medd3066, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
                    If Spg = DialogResult.Cancel Then Exit Sub
                    If Spg = DialogResult.Yes Then OK = True
                Else
                    'system-filen eksisterer ikke
                    OK = True
                End If
                If OK Then
                    Try
                        'overskriv den eksisterende
                        My.Computer.FileSystem.CopyFile(PubIni.IniFilnavn, AktuelInputFil, True)
                    Catch ex As Exception
                        Dim VarMedd As String = My.Resources.medd3065 & vbCrLf & PubSystemfejlMedd
                        SkrivFejl(3065, "E", VarMedd, CStr(Err.Number), Err.Description, "")
                        cbSystem.Select()
                        Exit Sub
                    End Try
                End If
            End If
        End If


        'kopiér log
        If cbLog.Checked Then
            ' Same prompt-and-copy pattern as the configuration file, with messages 3055 and 3053,
            ' applied to the current log file.
            If My.Computer.FileSystem.FileExists(PubAktuelLogFilnavn) Then
                Dim Spg As DialogResult
                Dim OK As Boolean
                OK = False
                AktuelInputFil = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubAktuelLogFilnavn))
                If My.Computer.FileSystem.FileExists(AktuelInputFil) Then
                    'log'en eksisterer, men må denne måske overskrives?
                    Spg = SkrivSpg(3055, "N", My.Resources.medd3055, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
                    If Spg = DialogResult.Cancel Then Exit Sub
                    If Spg = DialogResult.Yes Then OK = True
                Else
                    'Log'en eksisterer ikke
                    OK = True
                End If
                If OK Then
                    Try
                        'overskriv den eksisterende
                        My.Computer.FileSystem.CopyFile(PubAktuelLogFilnavn, AktuelInputFil, True)
                    Catch ex As Exception
                        Dim VarMedd As String = My.Resources.medd3053 & vbCrLf & PubSystemfejlMedd
                        SkrivFejl(3053, "E", VarMedd, CStr(Err.Number), Err.Description, "")
                        cbLog.Select()
                        Exit Sub
                    End Try
                End If
            End If
        End If


        'kopiér DP2000-filer
        If cbDP2000log.Checked Then
            'hent alle DP2000-filerne
            'Første format: DP2000yyyyMMddHHmmsss
            'Gammelt format: DP2000yyyyMMdd
            Try
                ' Only the top level of PubIni.Datafilsti is searched, with a name filter of
                ' DP2000, a run of seventeen ? wildcards and .log. The date read from each name by
                ' GetDatoFraDP2000logFilnavn then decides whether the file is included.
                For Each AktuelInputFil In My.Computer.FileSystem.GetFiles(
                    PubIni.Datafilsti,
                    FileIO.SearchOption.SearchTopLevelOnly,
                    String.Format("DP2000{0}.log", "?????????????????"))
                    Dim FilnavnDato As DateTime = GetDatoFraDP2000logFilnavn(AktuelInputFil)
                    ' Comparing date parts makes the bound inclusive: a file named for the DatoFra
                    ' day is copied, while one from the day before is skipped.
                    If FilnavnDato.Date >= DatoFra Then
                        Dim Spg As DialogResult
                        Dim OK As Boolean
                        OK = False
                        Dim AktuelOutputFil As String = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(AktuelInputFil))
                        ' Here the overwrite question is asked per file and shows its name; Cancel
                        ' stops both the remaining files and the remaining categories.
                        If My.Computer.FileSystem.FileExists(AktuelOutputFil) Then
                            'DP2000-fil eksisterer, men må denne måske overskrives?
                            Spg = SkrivSpg(3057, "N", My.Resources.medd3057, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, My.Computer.FileSystem.GetName(AktuelInputFil), "", "", 0)
                            If Spg = DialogResult.Cancel Then Exit Sub
                            If Spg = DialogResult.Yes Then OK = True
                        Else
                            'DP2000-fil eksisterer ikke
                            OK = True
                        End If
                        If OK Then
                            Try
                                'overskriv den eksisterende
                                My.Computer.FileSystem.CopyFile(AktuelInputFil, AktuelOutputFil, True)
                            Catch ex As Exception
                                Dim VarMedd As String = My.Resources.medd3058 & vbCrLf & PubSystemfejlMedd
                                ' A failed copy of one file stops the loop and the handler, and
                                ' the file name is included in the error.
                                SkrivFejl(3058, "E", VarMedd, CStr(Err.Number), Err.Description, My.Computer.FileSystem.GetName(AktuelInputFil))
                                cbDP2000log.Select()
                                Exit Sub
                            End Try
                        End If
                    End If
                Next

            Catch ex As Exception
                ' This outer handler catches failures of the listing or the date extraction, e.g.
                ' a missing data folder. It reports 3016 and, unlike a failed copy, lets the
                ' remaining categories run and the dialog close with OK.
                Dim VarMedd As String = My.Resources.medd3016 & vbCrLf & PubSystemfejlMedd
                SkrivFejl(3016, "E", VarMedd, CStr(Err.Number), Err.Description, "")
            End Try
        End If


        'kopiér bellcomm-log
        If cbBellcommlog.Checked Then
            ' Same pattern for the bellcomm log; this box is hidden below the SuperBruger level,
            ' and hidden boxes stay unchecked.
            If My.Computer.FileSystem.FileExists(PubAktuelBellCommFilnavn) Then
                Dim Spg As DialogResult
                Dim OK As Boolean
                OK = False
                AktuelInputFil = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubAktuelBellCommFilnavn))
                If My.Computer.FileSystem.FileExists(AktuelInputFil) Then
                    'bellcomm-log'en eksisterer, men må denne måske overskrives?
                    Spg = SkrivSpg(3048, "N", My.Resources.medd3048, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
                    If Spg = DialogResult.Cancel Then Exit Sub
                    If Spg = DialogResult.Yes Then OK = True
                Else
                    'bellcomm-log'en eksisterer ikke
                    OK = True
                End If
                If OK Then
                    Try
                        'overskriv den eksisterende
                        My.Computer.FileSystem.CopyFile(PubAktuelBellCommFilnavn, AktuelInputFil, True)
                    Catch ex As Exception
                        Dim VarMedd As String = My.Resources.medd3049 & vbCrLf & PubSystemfejlMedd
                        SkrivFejl(3049, "E", VarMedd, CStr(Err.Number), Err.Description, "")
                        cbBellcommlog.Select()
                        Exit Sub
                    End Try
                End If
            End If
        End If

        ' Emulation log copy, same pattern with messages 3044 and 3045; the box is hidden unless
        ' the third logon check in Load succeeds.
        If cbBellemullog.Checked Then
            If My.Computer.FileSystem.FileExists(PubAktuelBellEmuleringFilnavn) Then
                Dim Spg As DialogResult
                Dim OK As Boolean
                OK = False
                AktuelInputFil = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubAktuelBellEmuleringFilnavn))
                If My.Computer.FileSystem.FileExists(AktuelInputFil) Then
                    'emulerings-log'en eksisterer, men må denne måske overskrives?
                    Spg = SkrivSpg(3044, "N", My.Resources.medd3044, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, "", "", "", 0)
                    If Spg = DialogResult.Cancel Then Exit Sub
                    If Spg = DialogResult.Yes Then OK = True
                Else
                    'emulerings-log'en eksisterer ikke
                    OK = True
                End If
                If OK Then
                    Try
                        'overskriv den eksisterende
                        My.Computer.FileSystem.CopyFile(PubAktuelBellEmuleringFilnavn, AktuelInputFil, True)
                    Catch ex As Exception
                        Dim VarMedd As String = My.Resources.medd3045 & vbCrLf & PubSystemfejlMedd
                        SkrivFejl(3045, "E", VarMedd, CStr(Err.Number), Err.Description, "")
                        cbBellemullog.Select()
                        Exit Sub
                    End Try
                End If
            End If
        End If


        'kopiér Bellexit-logfilerne
        If cbUdgangstest.Checked Then
            Try
                ' Same as the DP2000 loop but for Bellexit files, using
                ' GetDatoFraUdgangstestFilnavn; a failed listing reports 3017 and the handler
                ' continues.
                For Each AktuelUdgangFil As String In My.Computer.FileSystem.GetFiles(
                    PubIni.Datafilsti,
                    FileIO.SearchOption.SearchTopLevelOnly,
                    String.Format("Bellexit{0}.log", "?????????????????"))
                    Dim FilnavnDato As DateTime = GetDatoFraUdgangstestFilnavn(AktuelUdgangFil)
                    If FilnavnDato.Date >= DatoFra Then
                        Dim Spg As DialogResult
                        Dim OK As Boolean
                        OK = False
                        Dim AktuelOutputFil As String = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(AktuelUdgangFil))
                        If My.Computer.FileSystem.FileExists(AktuelOutputFil) Then
                            'Bellexit-fil eksisterer, men må denne måske overskrives?
                            Spg = SkrivSpg(3063, "N", My.Resources.medd3063, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button2, My.Computer.FileSystem.GetName(AktuelUdgangFil), "", "", 0)
                            If Spg = DialogResult.Cancel Then Exit Sub
                            If Spg = DialogResult.Yes Then OK = True
                        Else
                            'Bellexit-fil eksisterer ikke
                            OK = True
                        End If
                        If OK Then
                            Try
                                'overskriv den eksisterende
                                My.Computer.FileSystem.CopyFile(AktuelUdgangFil, AktuelOutputFil, True)
                            Catch ex As Exception
                                Dim VarMedd As String = My.Resources.medd3064 & vbCrLf & PubSystemfejlMedd
                                SkrivFejl(3064, "E", VarMedd, CStr(Err.Number), Err.Description, My.Computer.FileSystem.GetName(AktuelUdgangFil))
                                cbUdgangstest.Select()
                                Exit Sub
                            End Try
                        End If
                    End If
                Next

            Catch ex As Exception
                Dim VarMedd As String = My.Resources.medd3017 & vbCrLf & PubSystemfejlMedd
                SkrivFejl(3017, "E", VarMedd, CStr(Err.Number), Err.Description, "")
            End Try
        End If


        ' Reached only when no question was cancelled and no individual copy failed; DialogResult
        ' OK tells the caller the selection was processed.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        ' Cancel copies nothing and leaves PubSenesteHentGemSti untouched, since only the OK
        ' handler sets it, after validation.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmKopierTilMappe_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Configuration and system ini start preselected and all log categories start unchecked,
        ' so hiding a box below also keeps its files out of the copy.
        cbKonfig.Checked = True
        cbSystem.Checked = True
        cbLog.Checked = False
        cbDP2000log.Checked = False
        cbBellcommlog.Checked = False
        cbRangetest.Checked = False
        cbBellemullog.Checked = False
        cbUdgangstest.Checked = False

        'skjul visse filer, afhængig af logonniveau
        If Not ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True) Then
            cbBellcommlog.Visible = False
        End If
        If Not ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True) Then
            cbRangetest.Visible = False
        End If
        If Not ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True) Then
            cbBellemullog.Visible = False
            cbUdgangstest.Visible = False
        End If

        'Default datoen er 1 uge siden
        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddDays(-7))

        'Default Mappen er den senesteHent/GemSti
        txtMappe.Text = PubSenesteHentGemSti
        ' The start date has just been pre-filled seven days back from HentNu. When no last-used
        ' folder exists, the parent of the data folder is proposed; if that lookup throws, the
        ' field stays empty and OK rejects it with message 3050.
        If txtMappe.Text = "" Then
            Try
                txtMappe.Text = My.Computer.FileSystem.GetParentPath(PubIni.Datafilsti)
            Catch ex As Exception
            End Try
        End If

        'Sæt fokus
        cbKonfig.Select()
    End Sub

    Private Sub btnSoeg_Click(sender As Object, e As EventArgs) Handles btnSoeg.Click
        Dim FolderDialog As New FolderBrowserDialog
        Dim Spg As DialogResult

        btnSoeg.Select()

        FolderDialog.Description = My.Resources.kopitilmappeFolderDialogHeader
        FolderDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        ' The browser starts at the typed folder only when it exists; otherwise it opens at the My
        ' Computer root.
        If txtMappe.Text <> "" Then
            If My.Computer.FileSystem.DirectoryExists(txtMappe.Text) Then
                FolderDialog.SelectedPath = txtMappe.Text
            End If
        End If
        FolderDialog.ShowNewFolderButton = True
        Try
            ' Only an OK result replaces txtMappe, so closing the browser keeps the previous text;
            ' an exception while showing it is reported as 3056.
            Spg = FolderDialog.ShowDialog()
            If Spg = DialogResult.OK Then
                txtMappe.Text = FolderDialog.SelectedPath
            End If
        Catch ex As Exception
            SkrivFejl(3056, "N", My.Resources.medd3056a & vbCrLf & My.Resources.medd3056b, "", "", "")
        End Try

        Exit Sub
    End Sub

    Private Sub txtMappe_Leave(sender As Object, e As EventArgs) Handles txtMappe.Leave
        txtMappe.Text = FormatInputString(txtMappe.Text)
    End Sub

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F1 or the Help key opens the help page for this dialog, and Handled stops further
        ' processing of the key.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKopierTilMappe)
            e.Handled = True
        End If

    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a bare PrintScreen, with no Alt, Ctrl or Shift, prints the form through jpPrtForm;
        ' any other key is left unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

End Class
