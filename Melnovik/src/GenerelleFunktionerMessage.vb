''' <summary>
''' Shows a message dialog on the shared default instance of frmMessagebox and returns the
''' DialogResult its ShowDialog produces, taking the same button, icon and default-button enums that
''' MessageBox.Show uses. The function first drops any open instance. It then fills in the text,
''' picks a system icon and labels up to three buttons from resource strings, setting which of them
''' answer Enter and Esc. Next it sizes the form from the label and the button row, centres the
''' buttons, selects the default one and passes TopicId and CloseSeconds to the form. The order
''' matters: the label's text and left edge must be final before they feed the size, and the width
''' must be final before the buttons are centred.
''' </summary>
Module GenerelleFunktionerMessage
    Public Function JPMessagebox(ByVal Tekst As String, _
            Optional ByVal Titel As String = "", _
            Optional ByVal Knapper As MessageBoxButtons = MessageBoxButtons.OK, _
            Optional ByVal Ikon As MessageBoxIcon = MessageBoxIcon.None, _
            Optional ByVal DefaultKnap As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1, _
            Optional ByVal TopicId As String = "", _
            Optional ByVal CloseSeconds As Integer = 0) As DialogResult

        ' rc starts as DialogResult.None. rKnapAntal starts at 0 and is only raised by the button
        ' cases below.
        Dim rc As DialogResult
        Dim rKnapAntal As Integer
        Dim iBredde As Integer

        ' If the form reports itself open, it is closed and let go of first; the next reference to
        ' frmMessagebox then yields a new default instance, so earlier settings do not carry over.
        ' It is not disposed: the open box's ShowDialog then returns Cancel once this one is answered.
        If frmMessagebox.Aaben = True Then
            frmMessagebox.Close()
            My.Forms.m_frmMessagebox = Nothing
        End If

        ' Keeps at most the first 1022 characters; shorter text is used unchanged.
        frmMessagebox.lblTekst.Text = Mid$(Tekst, 1, 1022)
        ' Two line breaks are added only when CloseSeconds is positive, and this happens before
        ' lblTekst.Height is read in the size calculation.
        If CloseSeconds > 0 Then
            frmMessagebox.lblTekst.Text &= vbCrLf & vbCrLf
        End If
        frmMessagebox.Text = Titel
        ' Positioner tekst og sæt billede (hvis korrekt parameter)
        frmMessagebox.lblTekst.Left = frmMessagebox.PicIkon.Right + frmMessagebox.PicIkon.Left
        frmMessagebox.PicIkon.Visible = True
        ' Error and Stop share Hand's value, Warning shares Exclamation's and Information shares
        ' Asterisk's, so those members land in the matching cases here.
        Select Case Ikon
            Case MessageBoxIcon.Asterisk
                frmMessagebox.PicIkon.Image = SystemIcons.Asterisk.ToBitmap
            Case MessageBoxIcon.Hand
                frmMessagebox.PicIkon.Image = SystemIcons.Error.ToBitmap
            Case MessageBoxIcon.Exclamation
                frmMessagebox.PicIkon.Image = SystemIcons.Exclamation.ToBitmap
            Case MessageBoxIcon.None
                frmMessagebox.PicIkon.Visible = False
                ' Without an icon the text moves to the icon's left edge, so the left and right
                ' margins of the text are equal.
                frmMessagebox.lblTekst.Left = frmMessagebox.PicIkon.Left
            Case MessageBoxIcon.Question
                frmMessagebox.PicIkon.Image = SystemIcons.Question.ToBitmap
            Case Else

        End Select

        ' Sæt knapteksterne
        frmMessagebox.btnKnap1.Visible = True
        ' Besides the captions, each case sets rKnapAntal, which later drives visibility, form
        ' width and centring. AcceptButton and CancelButton decide what Enter and Esc press. The
        ' title-bar close box is turned off for AbortRetryIgnore and YesNo, which have no cancel
        ' button.
        Select Case Knapper
            Case CType(-1, MessageBoxButtons)
                frmMessagebox.btnKnap1.Text = My.Resources.msgOK
                frmMessagebox.ControlBox = True
                frmMessagebox.AcceptButton = frmMessagebox.btnKnap1
                frmMessagebox.CancelButton = frmMessagebox.btnKnap1
            Case MessageBoxButtons.AbortRetryIgnore
                rKnapAntal = 3
                frmMessagebox.btnKnap1.Text = My.Resources.msgAbort
                frmMessagebox.btnKnap2.Text = My.Resources.msgRetry
                frmMessagebox.btnKnap3.Text = My.Resources.msgIgnore
                frmMessagebox.ControlBox = False
                frmMessagebox.AcceptButton = Nothing
                frmMessagebox.CancelButton = Nothing
            Case MessageBoxButtons.OK
                rKnapAntal = 1
                frmMessagebox.btnKnap1.Text = My.Resources.msgOK
                frmMessagebox.ControlBox = True
                frmMessagebox.AcceptButton = frmMessagebox.btnKnap1
                frmMessagebox.CancelButton = frmMessagebox.btnKnap1
            Case MessageBoxButtons.OKCancel
                rKnapAntal = 2
                frmMessagebox.btnKnap1.Text = My.Resources.msgOK
                frmMessagebox.btnKnap2.Text = My.Resources.msgCancel
                frmMessagebox.ControlBox = True
                frmMessagebox.AcceptButton = frmMessagebox.btnKnap1
                frmMessagebox.CancelButton = frmMessagebox.btnKnap2
            Case MessageBoxButtons.RetryCancel
                rKnapAntal = 2
                frmMessagebox.btnKnap1.Text = My.Resources.msgRetry
                frmMessagebox.btnKnap2.Text = My.Resources.msgCancel
                frmMessagebox.ControlBox = True
                frmMessagebox.AcceptButton = Nothing
                frmMessagebox.CancelButton = frmMessagebox.btnKnap2
            Case MessageBoxButtons.YesNo
                rKnapAntal = 2
                frmMessagebox.btnKnap1.Text = My.Resources.msgYes
                frmMessagebox.btnKnap2.Text = My.Resources.msgNo
                frmMessagebox.ControlBox = False
                frmMessagebox.AcceptButton = Nothing
                frmMessagebox.CancelButton = Nothing
            Case MessageBoxButtons.YesNoCancel
                rKnapAntal = 3
                frmMessagebox.btnKnap1.Text = My.Resources.msgYes
                frmMessagebox.btnKnap2.Text = My.Resources.msgNo
                frmMessagebox.btnKnap3.Text = My.Resources.msgCancel
                frmMessagebox.ControlBox = True
                frmMessagebox.AcceptButton = Nothing
                frmMessagebox.CancelButton = frmMessagebox.btnKnap3
            Case Else

        End Select

        ' Beregn bredde/højde
        frmMessagebox.Height = frmMessagebox.Height _
            - frmMessagebox.ClientSize.Height _
            + frmMessagebox.lblTekst.Top _
            + frmMessagebox.lblTekst.Height _
            + frmMessagebox.lblTekst.Top * 2 _
            + frmMessagebox.btnKnap1.Height _
            + Fix(frmMessagebox.btnKnap1.Height / 2)

        ' Subtracting ClientSize from the outer size leaves the border and title bar, so the sum
        ' that follows becomes the client size. For height: label top 12, label height 40, button
        ' height 23 gives 12 + 40 + 24 + 23 + 11 = 110. For width, the right margin after the text
        ' equals PicIkon.Left.
        frmMessagebox.Width = frmMessagebox.Width _
            - frmMessagebox.ClientSize.Width _
            + frmMessagebox.lblTekst.Left _
            + frmMessagebox.lblTekst.Width _
            + frmMessagebox.PicIkon.Left

        ' Minimum client width for the button row. With PicIkon.Left 12, button width 75 and three
        ' buttons: 12 + 225 + Fix(30) = 267.
        iBredde = CInt(frmMessagebox.PicIkon.Left _
                     + frmMessagebox.btnKnap1.Width * rKnapAntal _
                     + Fix(frmMessagebox.btnKnap1.Width / 5 * (rKnapAntal - 1)))

        ' The form is widened only when the button row needs more room than the text; otherwise
        ' the text-based width stays.
        If iBredde > frmMessagebox.ClientSize.Width Then
            frmMessagebox.Width = frmMessagebox.Width _
                                - frmMessagebox.ClientSize.Width _
                                + iBredde
        End If

        If rKnapAntal >= 1 Then
            frmMessagebox.btnKnap1.Visible = True
        Else
            frmMessagebox.btnKnap1.Visible = False
        End If
        If rKnapAntal >= 2 Then
            frmMessagebox.btnKnap2.Visible = True
        Else
            frmMessagebox.btnKnap2.Visible = False
        End If
        If rKnapAntal >= 3 Then
            frmMessagebox.btnKnap3.Visible = True
        Else
            frmMessagebox.btnKnap3.Visible = False
        End If
        ' The cases above set rKnapAntal to at most 3, so btnKnap4 stays hidden.
        If rKnapAntal >= 4 Then
            frmMessagebox.btnKnap4.Visible = True
        Else
            frmMessagebox.btnKnap4.Visible = False
        End If

        ' Centres the row of rKnapAntal buttons with gaps of one fifth of a button width. With
        ' client width 300, button width 75 and three buttons: (300 - 225 - 30) / 2 = 22.5,
        ' truncated to 22.
        frmMessagebox.btnKnap1.Left = CInt(Fix((frmMessagebox.ClientSize.Width _
                                           - frmMessagebox.btnKnap1.Width * rKnapAntal _
                                           - frmMessagebox.btnKnap1.Width / 5 * (rKnapAntal - 1)) / 2))
        ' Each button starts at the previous one's right edge plus Fix(width / 5). Continuing the
        ' example, btnKnap2 goes to 22 + 75 + 15 = 112 and btnKnap3 to 202. Hidden buttons are
        ' positioned too.
        frmMessagebox.btnKnap2.Left = CInt(frmMessagebox.btnKnap1.Right + Fix(frmMessagebox.btnKnap1.Width / 5))
        frmMessagebox.btnKnap3.Left = CInt(frmMessagebox.btnKnap2.Right + Fix(frmMessagebox.btnKnap1.Width / 5))
        frmMessagebox.btnKnap4.Left = CInt(frmMessagebox.btnKnap3.Right + Fix(frmMessagebox.btnKnap1.Width / 5))
        ' Mono does not move hidden anchored buttons when the reused form changes height.
        frmMessagebox.btnKnap2.Top = frmMessagebox.btnKnap1.Top
        frmMessagebox.btnKnap3.Top = frmMessagebox.btnKnap1.Top
        frmMessagebox.btnKnap4.Top = frmMessagebox.btnKnap1.Top
        ' Focus is set before the dialog is shown. Button4 and any other value select nothing
        ' here.
        Select Case DefaultKnap
            Case MessageBoxDefaultButton.Button1
                frmMessagebox.btnKnap1.Select()
            Case MessageBoxDefaultButton.Button2
                frmMessagebox.btnKnap2.Select()
            Case MessageBoxDefaultButton.Button3
                frmMessagebox.btnKnap3.Select()
            Case Else
        End Select

        frmMessagebox.lblTopicId.Text = TopicId
        ' The form receives CloseSeconds unchanged, including 0.
        frmMessagebox.Nedlukningstid = CloseSeconds

        ' ShowDialog blocks until the form closes. If it throws, the exception is swallowed and rc
        ' keeps DialogResult.None.
        Try
            rc = frmMessagebox.ShowDialog
        Catch ex As Exception
            rKnapAntal = 1
        End Try

        ' Callers compare the result against DialogResult members just as they would with
        ' MessageBox.Show.
        Return rc

    End Function

End Module
