''' <summary>
''' Shows a logon dialog that sets the shared security level and reports success to the caller
''' through DialogResult. Loading selects the user level by default, or the dealer level when Shift
''' is held as the form opens. OK maps the chosen radio button to a level, then compares the typed
''' text against encrypted hashes from KrypterPW, or against day and month codes built from the
''' installation code and the current time. A dealer-mode entry can also resolve to the Brimeno
''' level. Success logs the level and closes with OK, and three failed tries close with Cancel.
''' </summary>
Public Class frmLogon

    ''' <summary>
    ''' Counts submitted non-empty passwords since the form loaded; it is reset in Load and checked
    ''' against 3 in OK_Button_Click.
    ''' </summary>
    Dim AntalForsoeg As Integer

    Private Sub frmLogon_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        PubLoginFunktion = "K"     'Superbruger
        rbUser.Enabled = True
        rbUser.Checked = True
        rbDealer.Text = My.Resources.logonForhandler
        rbUser.Text = My.Resources.dmnuBruger
        ToolTipLogon.SetToolTip(btnHelp, My.Resources.HelpPopup)

        PubLogonNiveau = bmLogonNiveau.SuperBruger
        Me.Text = My.Resources.logonVindueTitelBruger

        ' Only Shift held at load time enables rbDealer here and preselects dealer login with its
        ' level.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            rbUser.Checked = False
            rbDealer.Enabled = True
            rbDealer.Checked = True
            PubLoginFunktion = "F"     'Forhandler
            PubLogonNiveau = bmLogonNiveau.Forhandler
        End If

        lblPassword.Text = "Password"
        PWbox.Text = My.Resources.logonPW
        btnHelp.Text = My.Resources.statusBtnSupport

        AntalForsoeg = 0

        txtPassw.Text = ""
        txtPassw.Select()

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim NyPwd As String
        Dim LoggetIND As Boolean = False
        Dim Funktion As String

        OK_Button.Select()

        ' The radio choice overrides the level set at load, so the checks below follow what the
        ' user picked, not the Shift state.
        If rbUser.Checked = True Then
            'Sikkerhedsniveau
            PubLogonNiveau = bmLogonNiveau.SuperBruger
        Else
            'Sikkerhedsniveau
            PubLogonNiveau = bmLogonNiveau.Forhandler
        End If

        ' An empty entry is rejected before the counter moves, so it never counts toward the
        ' three-try limit.
        If txtPassw.Text = "" Then
            GenerelleFunktionerFiler.SkrivFejl(2004, "N", My.Resources.medd2004)    'Password ikke opgivet
            txtPassw.Select()
            Exit Sub

        End If

        AntalForsoeg += 1

        'Kode indtastet??
        Funktion = ""
        If PubLogonNiveau = bmLogonNiveau.SuperBruger Then
            'Undersøg om det er Melnovik dagskode
            If txtPassw.Text = "<master-password>" Or txtPassw.Text = "Demo" Then
                Skrivlog(59, "I", My.Resources.medd0059)
                PubLoginFunktion = "K"     'Superbruger
                If frmPassword.ShowDialog = DialogResult.OK Then
                    LoggetIND = True
                    Funktion = My.Resources.logonBruger
                    If SkrivMelnovik() = False Then SkrivFejl(3000, "E", My.Resources.medd3000, "", "", "")
                End If
            Else
                'Kode for dato ?
                NyPwd = KrypterPW(txtPassw.Text, "K")
                ' Accepted if the encrypted text matches the built-in or stored user hash, or if
                ' the raw text equals today's code from DanDagsPW for this installation with
                ' letter K.
                If NyPwd = PubPWBrugerPgmdefineret Or NyPwd = PubData.PW.Bruger Or txtPassw.Text = DanDagsPW(PubData.HW.Installationskode, HentNu, "K") Then
                    'Kode godkendt
                    LoggetIND = True
                    Funktion = My.Resources.logonBruger
                End If
            End If
        Else
            'Undersøg om det er Brimeno
            NyPwd = KrypterPW(txtPassw.Text, "D")
            If NyPwd = PubPWBrimenoPgmdefineret Or txtPassw.Text = DanDagsPW(PubData.HW.Installationskode, HentNu, "D") Or txtPassw.Text = DanMaanedsPW(PubData.HW.Installationskode, HentNu, "D") Then
                LoggetIND = True
                PubLogonNiveau = bmLogonNiveau.Brimeno
                Funktion = My.Resources.logonDiaprint
            Else
                'Undersøg om det er forhandler 
                NyPwd = KrypterPW(txtPassw.Text, "F")
                If NyPwd = PubPWForhandlerPgmdefineret Or NyPwd = PubData.PW.Forhandler Or txtPassw.Text = DanDagsPW(PubData.HW.Installationskode, HentNu, "F") Then
                    LoggetIND = True
                    PubLogonNiveau = bmLogonNiveau.Forhandler
                    Funktion = My.Resources.logonForhandler
                End If
            End If
        End If
        ' The text box is cleared after each failure; when AntalForsoeg reaches 3 (counting 1, 2,
        ' 3), the form closes with Cancel.
        If LoggetIND = False Then
            'Forkert kodeord
            SkrivFejl(2002, "N", My.Resources.medd2002)    'Forkert kodeord
            txtPassw.Text = ""

            If AntalForsoeg >= 3 Then
                'Forkert kodeord
                SkrivFejl(2001, "W", My.Resources.medd2001)    'For mange forkerte koder indtastet
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If

            txtPassw.Select()

            Exit Sub

        End If
        'Der er indtastet korrekt kode

        Skrivlog(2000, "I", String.Format(My.Resources.medd2000, Funktion))    'Sikkerhedsniveau logget ind
        ' PubLogonNiveau now holds the level that matched, which can differ from the radio choice,
        ' for example Brimeno.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' The help topic follows PubLogonNiveau, which keeps the load-time level until OK is
            ' pressed.
            If PubLogonNiveau = bmLogonNiveau.SuperBruger Then
                VisHjaelp(Me, bmHjaelp.frmLogon_Bruger)     'Superbruger
            Else
                VisHjaelp(Me, bmHjaelp.frmLogon_Forhandler)     'Forhandler
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        'Print tastefunktion
        If e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            'Det var ikke tasten "print screen"
            e.Handled = False
        End If
    End Sub

    Private Sub PWbox_CheckedChanged(sender As Object, e As EventArgs) Handles PWbox.CheckedChanged
        ' Checked turns masking off so the typed text is visible; unchecked turns the system mask
        ' back on.
        If PWbox.Checked = True Then
            txtPassw.UseSystemPasswordChar = False
            txtPassw.PasswordChar = ""
        Else
            txtPassw.UseSystemPasswordChar = True
        End If

    End Sub

    Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Dim MsgTitle As String = My.Resources.controlMenuFilerSupport1
        Dim MsgString As String = My.Resources.controlMenuFilerSupport1a
        Dim MsgString2 As String = My.Resources.controlMenuFilerSupport2

        Try

            ' The remote-support program is looked up in a Drivers folder beside the running
            ' assembly; if Shell raises FileNotFoundException, the user is offered its download
            ' page in the browser instead.
            Dim _installationPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
            Shell(_installationPath & "\Drivers\AnyDesk.exe", AppWinStyle.NormalFocus)

        Catch ex As System.IO.FileNotFoundException

            Select Case MsgBox(MsgTitle & ControlChars.NewLine & ControlChars.NewLine & MsgString2 & ControlChars.NewLine & MsgString, MsgBoxStyle.YesNo)

                Case MsgBoxResult.Yes
                    Process.Start("https://anydesk.com/da")

                Case MsgBoxResult.No
                    Exit Sub

            End Select

        End Try

    End Sub

End Class
