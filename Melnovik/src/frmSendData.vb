''' <summary>
''' Edits the PubData.HW fields that frmDP2000 leaves alone (transfer limits and pauses, protocol
''' version, CRC sound, PGM zeros, PLNOTE) and the PubData.DataIndhold switches.
''' </summary>
Public Class frmSendData

    ''' <summary>
    ''' Checks the six numeric boxes in a fixed order and stops at the first one that fails,
    ''' focusing that box and leaving the dialog open. PubData is only written once all six pass, so
    ''' a rejected value never half-updates the settings.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Moving focus here fires the Leave handler of the box being edited, so its text is
        ' formatted before it is validated.
        OK_Button.Select()

        ' Sizes are bytes and pauses milliseconds.
        If Not IsValidTal(txtMaxPortWrite.Text, 0, 1, 9999, lblMaxPortWrite.Text) Then
            ' Sizes must be at least 1 and pauses may be 0. For example, a port sleep of 0 is
            ' accepted, but a max port write of 0 fails and lands here.
            txtMaxPortWrite.Select()
        ElseIf Not IsValidTal(txtPortSleep.Text, 0, 0, 9999, lblPortSleep.Text) Then
            txtPortSleep.Select()
        ElseIf Not IsValidTal(txtMaxBlockWrite.Text, 0, 1, 9999999, lblMaxBlockWrite.Text) Then
            txtMaxBlockWrite.Select()
        ElseIf Not IsValidTal(txtMaxBlockWriteSleep.Text, 0, 0, 9999, lblMaxBlockWriteSleep.Text) Then
            txtMaxBlockWriteSleep.Select()
        ElseIf Not IsValidTal(txtMaxBytesKonfig.Text, 0, 1, 9999999, lblMaxBytesKonfig.Text) Then
            txtMaxBytesKonfig.Select()
        ElseIf Not IsValidTal(txtPauseEfterCFWRIT.Text, 0, 0, 99999, lblPauseEfterCFWRIT.Text) Then
            txtPauseEfterCFWRIT.Select()
        Else
            With PubData.HW
                ' Each box was formatted on Leave and checked above, so Str2Tal reads a value
                ' already known to be inside its range.
                .MaxPortWrite = Str2Tal(txtMaxPortWrite.Text)
                .PortSleep = Str2Tal(txtPortSleep.Text)
                .MaxBlockWrite = Str2Tal(txtMaxBlockWrite.Text)
                .MaxBlockWriteSleep = Str2Tal(txtMaxBlockWriteSleep.Text)
                .MaxBytesKonfig = Str2Tal(txtMaxBytesKonfig.Text)
                .PauseEfterCFWRIT = Str2Tal(txtPauseEfterCFWRIT.Text)
                ' The item order added in Load is the stored version number.
                .CommVersion = cboCommVersion.SelectedIndex
                .CRCErrorSound = Cbo2Boolean(cboCRCErrorSound.Text)
                ' The PGM zeros setting is stored as the integer 1 or 0, not as a Boolean.
                .MedsendNullerIPGM = If(Cbo2Boolean(cboMedsendNuller.Text), 1, 0)
                .PLNOTE = Cbo2Boolean(cboPLNOTE.Text)
            End With
            With PubData.DataIndhold
                .FastUgeMedPeriode = Cbo2Boolean(cboFastUgeMedPeriode.Text)
                .TimeslagType = Cbo2Boolean(cboTimeslagType.Text)
                .FlereUdgangeAfunktioner = Cbo2Boolean(cboFlereUdgange.Text)
                .ResetSendFirmware = Cbo2Boolean(cboResetSendFirmware.Text)
            End With
            ' The change is registered only after both HW and DataIndhold are written, using the
            ' current logon level and the form caption.
            RegistrerRettelse(PubLogonNiveau, Me.Text)
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Selecting the button still runs the Leave formatting of the edited box, but nothing from
        ' the boxes is copied, so PubData stays as it was.
        Cancel_Button.Select()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the lists, sets the labels, then shows the stored HW and DataIndhold values. The three
    ''' steps must run in this order because the combo boxes can only show a stored Ja or Nej once
    ''' both items exist.
    ''' </summary>
    Private Sub frmSendData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The lists are filled before the stored values are selected.
        For Each cbo As ComboBox In {cboCRCErrorSound, cboMedsendNuller, cboPLNOTE, cboFastUgeMedPeriode,
                                     cboTimeslagType, cboFlereUdgange, cboResetSendFirmware}
            cbo.Items.Clear()
            cbo.Items.Add(My.Resources.genJa)
            cbo.Items.Add(My.Resources.genNej)
        Next
        cboCommVersion.Items.Clear()
        cboCommVersion.Items.Add(My.Resources.sdCommVersion0)
        cboCommVersion.Items.Add(My.Resources.sdCommVersion1)

        ' The labels use the texts of the dealer menu.
        lblMaxPortWrite.Text = My.Resources.dmnuMaxBytesDelblok
        ' lblPortSleep, lblMaxBlockWriteSleep and the labels of the PGM zeros and firmware reset
        ' boxes are not set here and keep their designer texts.
        lblMaxBlockWrite.Text = My.Resources.dmnuMaxBytesSendBlok
        lblMaxBytesKonfig.Text = My.Resources.dmnuMaxBytesKonfiguration
        lblPauseEfterCFWRIT.Text = My.Resources.dmnuVentetidEfterSend
        lblCRCErrorSound.Text = My.Resources.dmnuLydVedCRCfejl
        lblPLNOTE.Text = My.Resources.dmnuNoderSomPLNOTE
        lblFastUgeMedPeriode.Text = My.Resources.dmnuPeriodeFasteUgeProgrammer
        lblTimeslagType.Text = My.Resources.dmnuTimeslagMed4Kvarter
        lblFlereUdgange.Text = My.Resources.dmnuFlereUdgangeAfunktioner

        With PubData.HW
            txtMaxPortWrite.Text = Tal2Str(.MaxPortWrite)
            txtPortSleep.Text = Tal2Str(.PortSleep)
            txtMaxBlockWrite.Text = Tal2Str(.MaxBlockWrite)
            txtMaxBlockWriteSleep.Text = Tal2Str(.MaxBlockWriteSleep)
            txtMaxBytesKonfig.Text = Tal2Str(.MaxBytesKonfig)
            txtPauseEfterCFWRIT.Text = Tal2Str(.PauseEfterCFWRIT)
            ' Only versions 0 and 1 exist; any other stored value shows as 1, which is how
            ' frmControl treats it.
            If .CommVersion = 0 Then cboCommVersion.SelectedIndex = 0 Else cboCommVersion.SelectedIndex = 1
            cboCRCErrorSound.Text = Boolean2Cbo(.CRCErrorSound)
            ' Any non-zero stored value shows as yes, so saving the form turns a stored 5 into 1.
            cboMedsendNuller.Text = Boolean2Cbo(.MedsendNullerIPGM <> 0)
            cboPLNOTE.Text = Boolean2Cbo(.PLNOTE)
        End With
        With PubData.DataIndhold
            cboFastUgeMedPeriode.Text = Boolean2Cbo(.FastUgeMedPeriode)
            cboTimeslagType.Text = Boolean2Cbo(.TimeslagType)
            cboFlereUdgange.Text = Boolean2Cbo(.FlereUdgangeAfunktioner)
            cboResetSendFirmware.Text = Boolean2Cbo(.ResetSendFirmware)
        End With
        ' Editing starts at the first numeric box, the same one OK checks first.
        txtMaxPortWrite.Select()
    End Sub

    ''' <summary>
    ''' One handler serves all six numeric boxes, so the cast of sender to TextBox holds for every
    ''' event it receives. Each box is formatted with 0 decimals, matching the 0 that OK passes to
    ''' IsValidTal.
    ''' </summary>
    Private Sub txtTal_Leave(sender As Object, e As EventArgs) Handles txtMaxPortWrite.Leave, txtPortSleep.Leave,
            txtMaxBlockWrite.Leave, txtMaxBlockWriteSleep.Leave, txtMaxBytesKonfig.Leave, txtPauseEfterCFWRIT.Leave
        Dim txt As TextBox = CType(sender, TextBox)
        txt.Text = FormatInputTal(txt.Text, 0)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so this works from any control.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' Marking the key handled keeps F1 from also reaching the focused control.
            VisHjaelp(Me, bmHjaelp.frmSendData)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen prints the form. With Shift, Alt or Ctrl held, the key is
        ' marked unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
