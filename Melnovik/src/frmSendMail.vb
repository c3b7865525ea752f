Imports System.Net.Mail

''' <summary>
''' Sender indstillingerne med e-mail til forhandleren (PubData.Forhandler.Email) med de valgte
''' filer vedhæftet. Der sendes med System.Net.Mail efter SMTP-indstillingerne i programmets
''' config-fil (system.net/mailSettings).
''' </summary>
Public Class frmSendMail

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        ' The recipient box is filled from the dealer's address in Load but can be edited, so an
        ' empty box stops the send before anything is built.
        If txtTil.Text = "" Then
            JPMessagebox(My.Resources.sendmailForhandlerMailMangler, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' At least one attachment must be ticked; otherwise message 3051 is shown and focus goes
        ' to the first box.
        If Not cbVedhaeft1.Checked And Not cbVedhaeft2.Checked And Not cbVedhaeft3.Checked Then
            SkrivFejl(3051, "N", My.Resources.medd3051, "", "", "")
            cbVedhaeft1.Select()
            Exit Sub
        End If

        ' The body grows step by step: intro text, one line per file actually attached, closing
        ' greeting, then the customer's address lines and phone.
        Dim Tekst As String = My.Resources.sendmailTekst1 & vbCrLf & vbCrLf & My.Resources.sendmailTekst2 & vbCrLf
        Try
            ' Disposing the message at the end of Using also disposes its attachments, releasing
            ' the attached files.
            Using Mail As New MailMessage()
                ' Uden kundens adresse bruges afsenderen fra config-filen (nedenfor).
                If PubData.Bruger.Email <> "" Then Mail.From = New MailAddress(PubData.Bruger.Email)
                ' To.Add parses the typed text; an address it cannot parse throws and ends in the
                ' Catch as message 513.
                Mail.To.Add(txtTil.Text)
                Mail.Subject = Me.Text & " - " & PubData.Bruger.Shortname
                For Each cb As CheckBox In {cbVedhaeft1, cbVedhaeft2, cbVedhaeft3}
                    ' A ticked box whose file is missing is skipped silently: with all three
                    ' ticked and no log file, two files are attached and only those two are listed
                    ' in the body.
                    If cb.Checked AndAlso My.Computer.FileSystem.FileExists(CStr(cb.Tag)) Then
                        Mail.Attachments.Add(New Attachment(CStr(cb.Tag)))
                        Tekst &= "- " & cb.Text & " (" & My.Computer.FileSystem.GetName(CStr(cb.Tag)) & ")" & vbCrLf
                    End If
                Next
                Tekst &= vbCrLf & My.Resources.sendmailMvh & vbCrLf
                ' Each element of the address array becomes its own line; a missing array adds
                ' nothing.
                If PubData.Bruger.Adresse IsNot Nothing Then Tekst &= Join(PubData.Bruger.Adresse, vbCrLf) & vbCrLf
                If PubData.Bruger.Tlf <> "" Then Tekst &= PubData.Bruger.Tlf & vbCrLf
                Mail.Body = Tekst
                Using Smtp As New SmtpClient()
                    ' Indstillingerne sættes her fra config-filen, da ikke alle runtimes (Mono)
                    ' overfører dem til SmtpClient selv.
                    Dim Opsaetning = TryCast(Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), Net.Configuration.SmtpSection)
                    ' Without a smtp section the SmtpClient keeps its own defaults and Mail.From
                    ' stays as set above.
                    If Opsaetning IsNot Nothing Then
                        Smtp.DeliveryMethod = Opsaetning.DeliveryMethod
                        ' With a pickup directory, Send writes the mail as a file into that folder
                        ' instead of using the network.
                        If Opsaetning.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then
                            ' En afhentningsmappe skal findes, før der kan lægges mails i den.
                            Smtp.PickupDirectoryLocation = Opsaetning.SpecifiedPickupDirectory.PickupDirectoryLocation
                            My.Computer.FileSystem.CreateDirectory(Smtp.PickupDirectoryLocation)
                        ElseIf Opsaetning.Network.Host <> "" Then
                            Smtp.Host = Opsaetning.Network.Host
                            Smtp.Port = Opsaetning.Network.Port
                            Smtp.EnableSsl = Opsaetning.Network.EnableSsl
                            ' The host, port and SSL are copied only when a host is configured,
                            ' and credentials only when a user name is given.
                            If Opsaetning.Network.UserName <> "" Then Smtp.Credentials = New Net.NetworkCredential(Opsaetning.Network.UserName, Opsaetning.Network.Password)
                        End If
                        ' The configured sender is used only when the customer has no e-mail
                        ' address.
                        If Mail.From Is Nothing Then Mail.From = New MailAddress(Opsaetning.From)
                    End If
                    Smtp.Send(Mail)
                End Using
            End Using
        Catch ex As Exception
            ' On any failure the dialog stays open with its choices, so the user can change them
            ' and press OK again.
            SkrivFejl(513, "E", My.Resources.medd0513 & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), ex.Message)
            Exit Sub
        End Try

        ' The dialog closes with OK only after Send has returned without an exception.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSendMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblForhandler.Text = My.Resources.sendmailForhandler
        txtTil.Text = PubData.Forhandler.Email
        ' The dealer's address lines are joined with ", " into one label line; no address gives an
        ' empty label.
        lblForhandlerNavn.Text = If(PubData.Forhandler.Adresse Is Nothing, "", Join(PubData.Forhandler.Adresse, ", "))
        ' Tag holder filen, som afkrydsningen vedhæfter.
        cbVedhaeft1.Text = My.Resources.sendmailVedhæft1
        ' Each checkbox's Tag holds the path OK_Button_Click attaches; the Melnovik file and the
        ' log start ticked, the BellComm file unticked.
        cbVedhaeft1.Tag = PubAktuelMelnovikFilnavn
        cbVedhaeft1.Checked = True
        cbVedhaeft2.Text = My.Resources.sendmailVedhæft2
        cbVedhaeft2.Tag = PubAktuelLogFilnavn
        cbVedhaeft2.Checked = True
        cbVedhaeft3.Text = My.Resources.sendmailVedhæft3
        cbVedhaeft3.Tag = PubAktuelBellCommFilnavn
        cbVedhaeft3.Checked = False
        OK_Button.Select()
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmSendMail)
            e.Handled = True
        End If
    End Sub

    Private Sub frmSendMail_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
