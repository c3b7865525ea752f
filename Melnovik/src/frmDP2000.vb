''' <summary>
''' Dialog that edits the DP2000 hardware settings held in PubData.HW. Load fills the combo boxes,
''' copies the stored values into the controls, and locks fields depending on whether the program is
''' online and on the logon level. OK checks each field in turn and writes the values back only when
''' all checks pass. Leave handlers reformat text fields as focus moves, and the form's key handlers
''' open help or print the form.
''' </summary>
Public Class frmDP2000
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Moving focus to the button fires the Leave handler of the field being edited, so its
        ' text is reformatted before it is checked below.
        OK_Button.Select()
        'tjek om indtastning OK FW version
        If Not IsValidStreng(txtFirmwareVersion.Text, 5, 16, lblFirmwareVersion.Text) Then
            txtFirmwareVersion.Select()
            'tjek om indtastning OK serienummer
        ElseIf Not IsValidStreng(txtSerialNumber.Text, 1, 16, lblSerialNumber.Text) Then
            txtSerialNumber.Select()
            'tjek om indtastning OK Installationskode
        ElseIf Not IsValidStreng(txtInstallationskode.Text, 5, 5, lblInstallationskode.Text) Then
            txtInstallationskode.Select()
            'tjek om indtastning OK 
        ElseIf Not IsValidTal(txtPauseEfterProgAfbrydelse.Text, 0, 0, 999, lblPauseEfterProgAfbrydelse.Text) Then
            txtPauseEfterProgAfbrydelse.Select()
        ElseIf txtSerialNumber.Text = "0000000000000000" Then
            SkrivFejl(3070, "N", My.Resources.medd3070, "", "", "")
            txtSerialNumber.Select()
        Else
            ' Combo boxes are stored by SelectedIndex, so the order of items added in Load must
            ' match the stored codes.
            With PubData.HW
                .HWid = cboDP2000Type.Text
                .FirmwareVersion = txtFirmwareVersion.Text
                .SerialNumber = txtSerialNumber.Text
                .Installationskode = txtInstallationskode.Text
                .CommType = "COM"
                .Simulation = cboSimulering.SelectedIndex
                .SimulationDelay = nudSimForsinkelse.Value
                .StartComm = cboStartComm.SelectedIndex
                .SekunderMellemStatus = nudSekMlStatus.Value
                ' The field is entered in seconds and stored in milliseconds, e.g. an entry of 5
                ' is stored as 5000.
                .PauseEfterProgAfbrydelse = Str2Tal(txtPauseEfterProgAfbrydelse.Text) * 1000
                .Forbindelse = cboForbindelse.SelectedIndex
            End With
            ' The change is recorded with the current logon level and the form caption before the
            ' dialog closes with OK.
            RegistrerRettelse(PubLogonNiveau, Me.Text)
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub frmHW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'determin dp2000 type
        Dim typeArray() As String
        Dim index As Integer
        cboDP2000Type.Items.Clear()
        ' The type list is hard-coded. The stored HWid is written to the combo's text further down
        ' rather than matched to an index.
        typeArray = Split("DP2010,DP2020,DP2030,DP2031,DP2040,DP2050,DP2051", ",")
        For index = typeArray.GetLowerBound(0) To typeArray.GetUpperBound(0)
            cboDP2000Type.Items.Add(typeArray(index))
        Next
        ' The firmware field and its labels are shown only when ErFunkTilladt allows it for the
        ' Brimeno level.
        If ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True) Then
            txtFirmwareVersion.Visible = True
            lblFirmwareVersion.Visible = True
            lblKunEmulering.Visible = True
        Else
            txtFirmwareVersion.Visible = False
            lblFirmwareVersion.Visible = False
            lblKunEmulering.Visible = False
        End If
        ' Every combo box is filled before its SelectedIndex is set below. A stored index outside
        ' the item range would make that assignment throw.
        cboForbindelse.Items.Clear()
        cboForbindelse.Items.Add(My.Resources.hwForbindelseTrådløs)
        cboForbindelse.Items.Add(My.Resources.hwForbindelseFast)

        cboSimulering.Items.Clear()
        cboSimulering.Items.Add(My.Resources.hwSimuleringKode0)
        cboSimulering.Items.Add(My.Resources.hwSimuleringKode1)
        cboSimulering.Items.Add(My.Resources.hwSimuleringKode2)

        cboStartComm.Items.Clear()
        cboStartComm.Items.Add(My.Resources.hwStartKode0)
        cboStartComm.Items.Add(My.Resources.hwStartKode1)

        cboDP2000Type.Text = PubData.HW.HWid

        ' An empty stored firmware version gets the default "20.03.00".
        If PubData.HW.FirmwareVersion = "" Then
            txtFirmwareVersion.Text = "20.03.00"
        Else
            txtFirmwareVersion.Text = PubData.HW.FirmwareVersion
        End If

        txtSerialNumber.Text = PubData.HW.SerialNumber
        cboForbindelse.SelectedIndex = PubData.HW.Forbindelse

        txtInstallationskode.Text = PubData.HW.Installationskode
        cboSimulering.SelectedIndex = PubData.HW.Simulation
        nudSimForsinkelse.Value = PubData.HW.SimulationDelay
        cboStartComm.SelectedIndex = PubData.HW.StartComm
        nudSekMlStatus.Value = PubData.HW.SekunderMellemStatus
        ' This reverses the save conversion: 5000 ms is shown as 5.
        txtPauseEfterProgAfbrydelse.Text = Str2Tal(PubData.HW.PauseEfterProgAfbrydelse / 1000)

        ' While online, the type, firmware and serial fields are locked, and focus starts on the
        ' connection combo instead.
        If PubOnline Then
            cboDP2000Type.Enabled = False
            txtFirmwareVersion.Enabled = False
            txtSerialNumber.Enabled = False
            cboForbindelse.Select()
        Else
            cboDP2000Type.Enabled = True
            txtFirmwareVersion.Enabled = True
            txtSerialNumber.Enabled = True
            cboDP2000Type.Select()
        End If
        ' The simulation choice can be changed only from the Forhandler level up, and only while
        ' offline.
        If PubLogonNiveau < bmLogonNiveau.Forhandler Or PubOnline Then
            cboSimulering.Enabled = False
        Else
            cboSimulering.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Each Leave handler writes the formatted text back into its field, so OK validates what the
    ''' user sees.
    ''' </summary>
    Private Sub txtFirmwareVersion_Leave(sender As Object, e As EventArgs) Handles txtFirmwareVersion.Leave
        txtFirmwareVersion.Text = FormatInputString(txtFirmwareVersion.Text)
    End Sub
    Private Sub txtSerialNumber_Leave(sender As Object, e As EventArgs) Handles txtSerialNumber.Leave
        txtSerialNumber.Text = FormatInputString(txtSerialNumber.Text)
    End Sub
    Private Sub txtInstallationskode_Leave(sender As Object, e As EventArgs) Handles txtInstallationskode.Leave
        txtInstallationskode.Text = FormatInputString(txtInstallationskode.Text)
    End Sub
    Private Sub txtPauseEfterProgAfbrydelse_Leave(sender As Object, e As EventArgs) Handles txtPauseEfterProgAfbrydelse.Leave
        ' The pause field is formatted as a number with 0 decimals.
        txtPauseEfterProgAfbrydelse.Text = FormatInputTal(txtPauseEfterProgAfbrydelse.Text, 0)
    End Sub
    Private Sub Sub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmDP2000)
            e.Handled = True
        End If
    End Sub
    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a bare PrintScreen prints the form. With Alt, Ctrl or Shift held, the key is left
        ' unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
