''' <summary>
''' Dialog for choosing the date/time display format, the hardware start mode and the start status,
''' all stored in the shared PubData settings. Load fills the combo boxes and selects the stored
''' values. Changing the format shows a sample in the preview labels. OK writes the choices back,
''' applies the format and registers the change, while Cancel closes the dialog without storing
''' anything.
''' </summary>
Public Class frmIndstilVisning


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        OK_Button.Select()

        PubData.DatoTidFormat = Me.cboDatoTidFormat.SelectedIndex
        SetPubDatoTidFormater(PubData.DatoTidFormat)

        PubData.HW.StartComm = Me.cboStartComm.SelectedIndex
        PubData.Visning.StartStatus = Cbo2Boolean(Me.cboStartStatus.Text)

        RegistrerRettelse(PubLogonNiveau, Me.Text)

        DialogResult = DialogResult.OK
        Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    Private Sub frmIndstilVis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim c() As String
        Dim i As Integer


        Me.cboDatoTidFormat.Items.Clear()
        ' Each comma-separated entry becomes one item, so an item's position is the index saved in
        ' PubData.DatoTidFormat.
        c = Split(PubAllDatoTidFormat, ",")
        For i = c.GetLowerBound(0) To c.GetUpperBound(0)
            Me.cboDatoTidFormat.Items.Add(c(i))
        Next

        Me.cboStartComm.Items.Clear()
        ' The item order defines the stored StartComm value: the first item is 0 and the second is
        ' 1.
        Me.cboStartComm.Items.Add(My.Resources.hwStartKode0)
        Me.cboStartComm.Items.Add(My.Resources.hwStartKode1)
        Me.cboStartStatus.Items.Clear()
        Me.cboStartStatus.Items.Add(My.Resources.genJa)
        Me.cboStartStatus.Items.Add(My.Resources.genNej)

        ' Setting SelectedIndex here raises SelectedIndexChanged, which fills the preview labels.
        Me.cboDatoTidFormat.SelectedIndex = PubData.DatoTidFormat
        Me.cboStartComm.SelectedIndex = PubData.HW.StartComm
        Me.cboStartStatus.Text = Boolean2Cbo(PubData.Visning.StartStatus)

        Me.cboDatoTidFormat.Select()
    End Sub


    Private Sub cboDatoTidFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDatoTidFormat.SelectedIndexChanged
        Dim d As DateTime

        d = HentNu()

        SetPubDatoTidFormater(Me.cboDatoTidFormat.SelectedIndex)

        lblEksempelDato.Text = Dato2ShortDateString(d)

        lblEksempelTTMMSS.Text = Dato2LongTimeString(d)

        ' Milliseconds are padded to three digits, so 7 ms appears as "007".
        lblEksempelTTMMSSSSS.Text = Dato2LongTimeString(d) & PubNumberDecimalSeparator & Format(d.Millisecond, "000")

        SetPubDatoTidFormater(PubData.DatoTidFormat)
    End Sub


    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F1 Or e.KeyCode = System.Windows.Forms.Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmIndstilVis)
            e.Handled = True
        End If
    End Sub


    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen prints the form; with Alt, Ctrl or Shift held, the key is left
        ' unhandled.
        If e.KeyCode = System.Windows.Forms.Keys.Snapshot And e.Alt = False And e.Control = False And e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


End Class
