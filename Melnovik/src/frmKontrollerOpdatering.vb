Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class frmKontrollerOpdatering

    ''' <summary>
    ''' A new WebClient is created for each download in HentFil; Afsluttet removes its handlers and
    ''' disposes it when the download ends, and FormClosing does the same if a download is still
    ''' running.
    ''' </summary>
    Private Klient As WebClient
    ''' <summary>
    ''' Full local path of the file being downloaded. HentFil sets it and Afsluttet and
    ''' HentOpdateringsoplysninger read it, so it always refers to the latest download.
    ''' </summary>
    Private Filnavn As String
    ''' <summary>
    ''' Stopwatch reading in milliseconds taken when the current download started; the
    ''' remaining-time estimate in Fremskridt counts elapsed time from here.
    ''' </summary>
    Private ProgressGlTid As Long
    ''' <summary>
    ''' Drives the two-step flow: "OPDOPL" while the update information file is fetched and offered,
    ''' then "INSTALL" once the user accepts and the installer is fetched. Both BtnJa_Click and
    ''' Afsluttet branch on it.
    ''' </summary>
    Private ProgramStatus As String
    Private NyVersion As String
    ''' <summary>
    ''' Major, minor and build parts of the offered version, as strings. The array stays empty when
    ''' no valid version line has been read, and Afsluttet treats that as "no update information".
    ''' </summary>
    Private Versionsnumre() As String
    ''' <summary>
    ''' Expected installer size in bytes, read from the information file and compared with the
    ''' downloaded file's length.
    ''' </summary>
    Private InstallLængde As Integer
    ''' <summary>
    ''' Highest download percentage that has produced a remaining-time estimate. HentFil resets it
    ''' to 0 so each download starts estimating afresh.
    ''' </summary>
    Private GlPercentage As Integer


    ' ************************************************************************************
    ' * Her følger form-specifikke rutiner
    ' ************************************************************************************

    Private Sub BtnJa_Click(sender As System.Object, e As System.EventArgs) Handles btnJa.Click

        ' Both buttons are hidden right away, so a second click cannot start another download or
        ' close the form while the current step is running.
        btnJa.Select()
        btnJa.Visible = False
        btnNej.Visible = False

        Select Case ProgramStatus

            Case "OPDOPL"   ' Filen med opdateringsoplysninger er hentet, og brugeren har nu bedt om at hente programfilen

                ' The status changes before HentFil is called, so that Afsluttet treats the
                ' finished download as the installer and runs the length check.
                Skrivlog(3471, "I", My.Resources.medd3471, NyVersion, "", "", "")
                ProgramStatus = "INSTALL"
                lblStatus.Text = My.Resources.konopdHenterInstall
                If Not (HentFil(PubInstallationsprogram)) Then
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Close()
                End If

            Case "INSTALL"  ' Installationsfilen er hentet, og brugeren har nu bedt om at køre installationsprogrammet

                Skrivlog(3473, "I", My.Resources.medd3473, NyVersion, "", "", "")
                ' OK is returned only from here, after the installer has been downloaded and its
                ' size has matched InstallLængde in Afsluttet.
                DialogResult = System.Windows.Forms.DialogResult.OK
                Close()

        End Select

    End Sub

    Private Sub BtnNej_Click(sender As System.Object, e As System.EventArgs) Handles btnNej.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' CancelAsync ends the download early. Closing then raises FormClosing, which detaches the
        ' handlers if the client is still busy.
        If Klient.IsBusy Then
            ' Annuller download-processen
            Klient.CancelAsync()
            Skrivlog(3477, "I", My.Resources.medd3477, "", "", "", "")
        End If

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub FrmKontrollerOpdatering_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        lblFlereBrugere.Text = ""
        lblProgress.Visible = False
        lblResttid.Visible = False
        pbProgress.Visible = False
        btnJa.Visible = False
        btnNej.Visible = False
        ' An empty array gives a Length of 0. If the information file has no version line, the ">=
        ' 3" test in Afsluttet then fails and the user is told there is no update.
        ReDim Versionsnumre(-1)
        ProgramStatus = "OPDOPL"
        lblStatus.Text = My.Resources.konopdHenterOpl
    End Sub

    Private Sub FrmKontrollerOpdatering_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        ' Refresh paints the form before the download starts, so the status text is visible while
        ' waiting.
        Refresh()
        Skrivlog(3474, "I", My.Resources.medd3474, "", "", "", "")
        ' HentFil only starts the download. A True result means it has begun, and the outcome
        ' arrives later in Afsluttet.
        If Not HentFil("OpdOpl.txt") Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
        End If

    End Sub

    Private Sub FrmKontrollerOpdatering_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Klient.IsBusy Then
            ' Annuller download-processen
            Klient.CancelAsync()
            ' The handlers are detached before disposing, so a cancelled download does not call
            ' Afsluttet on a form that is closing.
            RemoveHandler Klient.DownloadProgressChanged, AddressOf Fremskridt
            RemoveHandler Klient.DownloadFileCompleted, AddressOf Afsluttet
            Klient.Dispose()
        End If
    End Sub

    Public Sub Fremskridt(sender As System.Object, e As System.Net.DownloadProgressChangedEventArgs)

        ' Procentangivelse og overførte byte
        lblProgress.Text = String.Format(My.Resources.konopdHentet, e.ProgressPercentage.ToString, e.BytesReceived, e.TotalBytesToReceive)
        lblProgress.Refresh()
        lblProgress.Visible = True

        ' Resttid
        If e.ProgressPercentage > 5 And e.ProgressPercentage > GlPercentage Then
            Dim ResterendeTid As Integer = PubStopUr.ElapsedMilliseconds - ProgressGlTid
            ' Total time is extrapolated as elapsed × 100 / percent, minus elapsed, then rounded
            ' up to seconds by adding 999 before Fix. Example: 30500 ms at 40 % gives 76250 −
            ' 30500 = 45750, and (45750 + 999) / 1000 = 46.749, which Fix turns into 46 seconds.
            ResterendeTid = CInt(Fix(((ResterendeTid * 100 / e.ProgressPercentage) - ResterendeTid + 999) / 1000))
            lblResttid.Text = String.Format(My.Resources.konopdResttid, ResterendeTid, My.Resources.controlProgressSek)
            lblResttid.Refresh()
            lblResttid.Visible = True
            GlPercentage = e.ProgressPercentage
        End If

        pbProgress.Value = e.ProgressPercentage
        pbProgress.Refresh()
        pbProgress.Visible = True

    End Sub

    ''' <summary>
    ''' Afsluttet is raised once per download. It validates the result in order (cancelled, error,
    ''' file missing, file empty), and any failure closes the dialog with Cancel. Otherwise it
    ''' branches on ProgramStatus.
    ''' </summary>
    Public Sub Afsluttet(sender As System.Object, e As System.ComponentModel.AsyncCompletedEventArgs)

        ' Download-processen er afsluttet

        RemoveHandler Klient.DownloadProgressChanged, AddressOf Fremskridt
        RemoveHandler Klient.DownloadFileCompleted, AddressOf Afsluttet
        Klient.Dispose()

        ' Først tjekkes om brugeren har annulleret downloadprocessen
        If e.Cancelled Then
            SkrivFejl(3460, "I", My.Resources.medd3460, e.Error.Message, "", "")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End If

        ' Tjek for eventuelle fejl, der er opstået under processen
        If e.Error IsNot Nothing Then
            SkrivFejl(3461, "E", My.Resources.medd3461a & vbCrLf & My.Resources.medd3461b, e.Error.Message, "", "")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End If

        ' Tjekker at filen findes
        If Not My.Computer.FileSystem.FileExists(Filnavn) Then
            SkrivFejl(3462, "E", My.Resources.medd3462, Filnavn, "", "")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End If

        ' Tjekker at filen ikke er tom
        Dim FilInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filnavn)
        If FilInfo.Length = 0 Then
            SkrivFejl(3463, "E", My.Resources.medd3463, Filnavn, "", "")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End If

        ' Alt er OK
        lblProgress.Visible = False
        lblResttid.Visible = False
        pbProgress.Visible = False

        Select Case ProgramStatus

            Case "OPDOPL"   ' Filen med opdateringsoplysninger er hentet

                ' Parsing may fill NyVersion, Versionsnumre, InstallLængde and
                ' PubInstallationsprogram, which the rest of the flow uses.
                If Not HentOpdateringsoplysninger() Then
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Close()
                    Exit Sub
                End If

                Dim OpdatDone As Boolean = False
                If Versionsnumre.Length >= 3 Then
                    ' The offered version is compared part by part with the running assembly
                    ' version. A lower part stops the comparison, so a higher later part cannot
                    ' count. Example: 2.4.0 against 2.3.7 has equal majors, then 4 > 3 gives a
                    ' newer version. 2.3.9 against 2.4.0 is not newer because 3 < 4.
                    If Str2Tal(Versionsnumre(0)) > My.Application.Info.Version.Major Then
                        OpdatDone = True
                    ElseIf Str2Tal(Versionsnumre(0)) = My.Application.Info.Version.Major Then
                        If Str2Tal(Versionsnumre(1)) > My.Application.Info.Version.Minor Then
                            OpdatDone = True
                        ElseIf Str2Tal(Versionsnumre(1)) = My.Application.Info.Version.Minor Then
                            If Str2Tal(Versionsnumre(2)) > My.Application.Info.Version.Build Then
                                OpdatDone = True
                            End If
                        End If
                    End If
                    If OpdatDone Then
                        ' Der er en nyere version - spørg om brugeren vil hente denne
                        Skrivlog(3475, "I", My.Resources.medd3475, NyVersion, "", "", "")
                        lblStatus.Text = String.Format(My.Resources.konopdVilDuHenteSeneste, NyVersion)
                        btnJa.Visible = True
                        btnNej.Visible = True
                        btnJa.Select()
                    Else
                        ' Det er den samme version
                        Skrivlog(3476, "I", My.Resources.medd3476, NyVersion, "", "", "")
                        ' The same or an older version still lets the user download it anyway. The
                        ' focus goes to No, so pressing Enter declines.
                        lblStatus.Text = My.Resources.konopdIngenOpdat
                        lblProgress.Text = String.Format(My.Resources.konopdHentAlligevel, NyVersion)
                        lblProgress.Visible = True
                        btnJa.Visible = True
                        btnNej.Visible = True
                        btnNej.Select()
                    End If
                Else
                    ' This branch is reached when no version line was read, so there is nothing to
                    ' offer and only the cancel button remains active.
                    Skrivlog(3478, "I", My.Resources.medd3478, "", "", "", "")
                    lblStatus.Text = My.Resources.konopdIngenOpdat
                    lblProgress.Text = ""
                    lblProgress.Visible = True
                    btnJa.Visible = False
                    btnNej.Visible = False
                    Cancel_Button.Select()
                End If


            Case "INSTALL"   ' Installationsfilen er hentet

                Skrivlog(3472, "I", My.Resources.medd3472, NyVersion, "", "", "")
                ' Besides the non-empty check above, the installer must be exactly the byte length
                ' announced in the information file. Otherwise the run is cancelled, and both
                ' sizes are logged.
                If FilInfo.Length <> InstallLængde Then
                    SkrivFejl(3464, "E", My.Resources.medd3464, FilInfo.Length, InstallLængde, "")
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Close()
                    Exit Sub
                End If

                lblStatus.Text = String.Format(My.Resources.konopdVilDuInstallere, NyVersion)
                lblFlereBrugere.Text = My.Resources.konopdFlereBrugere1 & vbCrLf & My.Resources.konopdFlereBrugere2
                btnJa.Visible = True
                btnNej.Visible = True
                btnJa.Select()

            Case Else

                DialogResult = System.Windows.Forms.DialogResult.Cancel
                Close()

        End Select

    End Sub

    ' ************************************************************************************
    ' * Her følger form-specifikke funktioner
    ' ************************************************************************************

    Function HentFil(ByVal Navn As String) As Boolean

        Try

            Klient = New WebClient()
            AddHandler Klient.DownloadProgressChanged, AddressOf Fremskridt
            AddHandler Klient.DownloadFileCompleted, AddressOf Afsluttet
            ' Both kinds of file come from the same server folder, and only Navn changes between
            ' the information file and the installer.
            Dim URI As New Uri("http://www.melnovik.example/OpdNet/" & Navn)
            Dim Sti As String = My.Computer.FileSystem.CombinePath(PubIni.Datadir, Navn)
            Dim Basismappe As String = Path.GetFullPath(PubIni.Datadir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            ' The combined path is resolved and must lie inside the data folder. A name such as
            ' "..\x" fails this test, throws, and ends up in the Catch, which logs it and returns
            ' False.
            If Not Path.GetFullPath(Sti).StartsWith(Basismappe, StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException(Navn)
            End If
            Filnavn = Sti
            ' Both progress fields are reset before the download starts, so the estimate for the
            ' installer does not use values from the information file.
            GlPercentage = 0
            ProgressGlTid = PubStopUr.ElapsedMilliseconds
            Klient.DownloadFileAsync(URI, Filnavn)

        Catch ex As Exception

            SkrivFejl(3465, "E", My.Resources.medd3465a & vbCrLf & My.Resources.medd3465b, ex.Message, "", "")
            Return False

        End Try

        Return True

    End Function

    Function HentOpdateringsoplysninger() As Boolean

        Dim Linje() As String
        Dim Delstreng As String

        ' A default installer name is set first. It is replaced only when a version line carries a
        ' fourth field.
        PubInstallationsprogram = "Bellin.msi"

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filnavn, PubFileEncoding)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(";")
            ' Lines starting with an apostrophe are skipped as comments, and fields are separated
            ' by semicolons.
            MyReader.CommentTokens = {"'"}

            ' Start af løkke over filens poster. 
            While Not MyReader.EndOfData
                Try
                    ' Oplæsning af postens felter, adskilt af semikolon.

                    Linje = MyReader.ReadFields()
                    If Linje.GetLength(0) < 1 Then
                        SkrivFejl(3466, "E", My.Resources.medd3466, "", "", "")
                        Return False
                    End If

                    Delstreng = Linje(0)
                    ' Only records whose first field reads BELLIN (any case) are used, and other
                    ' records are ignored. If several appear, each overwrites the values of the
                    ' one before, so the last valid one wins.
                    Select Case UCase(Delstreng)

                        Case "BELLIN"

                            ' Parametre
                            If Linje.GetLength(0) < 3 Then
                                SkrivFejl(3467, "E", My.Resources.medd3467, "", "", "")
                                Return False
                            End If

                            ' Versionsangivelse
                            NyVersion = Linje(1)
                            ' The version must have exactly three dot-separated parts, and each
                            ' part must pass IsCifre, or the whole check is cancelled.
                            Versionsnumre = Split(NyVersion, ".")
                            If Versionsnumre.Length <> 3 Then
                                SkrivFejl(3468, "E", My.Resources.medd3468, "", "", "")
                                DialogResult = System.Windows.Forms.DialogResult.Cancel
                                Close()
                                Return False
                            End If
                            If Not IsCifre(Versionsnumre(0)) Or Not IsCifre(Versionsnumre(1)) Or Not IsCifre(Versionsnumre(2)) Then
                                SkrivFejl(3468, "E", My.Resources.medd3468, "", "", "")
                                DialogResult = System.Windows.Forms.DialogResult.Cancel
                                Close()
                                Return False
                            End If

                            ' Installationsprogrammets længde
                            If Not IsCifre(Linje(2)) Then
                                SkrivFejl(3469, "E", My.Resources.medd3469, "", "", "")
                                DialogResult = System.Windows.Forms.DialogResult.Cancel
                                Close()
                                Return False
                            End If
                            ' CInt throws on a value too large for Integer. The general Catch
                            ' below then reports it as a read error and returns False.
                            InstallLængde = CInt(Linje(2))

                            ' Installationsprogrammets navn
                            If Linje.GetUpperBound(0) >= 3 Then
                                PubInstallationsprogram = Linje(3)
                            End If

                    End Select

                Catch ex1 As Microsoft.VisualBasic.FileIO.MalformedLineException
                    SkrivFejl(3470, "E", My.Resources.medd3470 & vbCrLf & PubSystemfejlMedd, Err.Number, Err.Description, "")
                    Return False
                Catch ex As Exception
                    SkrivFejl(3470, "E", My.Resources.medd3470 & vbCrLf & PubSystemfejlMedd, Err.Number, Err.Description, "")
                    Return False
                End Try

            End While

        End Using

        ' True is also returned when no BELLIN line was found. Afsluttet then sees an empty
        ' Versionsnumre and reports no update.
        Return True

    End Function

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' F1 or the Help key opens the help topic for this dialog and marks the key as handled.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKontrollerForOpdatering)
            e.Handled = True
        End If

    End Sub

    Private Sub FrmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        ' Print Screen with no modifier keys prints this form through jpPrtForm. All other keys
        ' are left unhandled, so they are processed as usual.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

End Class
