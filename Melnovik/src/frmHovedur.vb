' Lets the user edit three stored clock settings in GenerelleData.PubData.Hovedur: Indstilling,
' Tidszone and Sommertid. Load fills the three combo boxes with fixed item lists and selects each
' stored value, so the item order doubles as the stored encoding. OK copies the selected indexes
' back and records the change under the current logon level. Cancel closes without writing
' anything. Key handlers open help on F1 or Help and print the form on an unmodified Print Screen.
Option Explicit On
Option Infer Off
Option Strict On
Public Class frmHovedur

    ''' <summary>
    ''' Writes back only on OK, then records the edit with the form caption before returning
    ''' DialogResult.OK to the caller.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Moves focus onto the button before the combo box values are read.
        Me.OK_Button.Select()
        GenerelleData.PubData.Hovedur.Indstilling = Me.cboIndstilling.SelectedIndex
        ' Undoes the +12 shift applied in Load, so index 0 is stored as -12 and index 25 as +13;
        ' for example, GMT +02:00 at index 14 is stored as 2.
        GenerelleData.PubData.Hovedur.Tidszone = Me.cboTidszone.SelectedIndex - 12
        GenerelleData.PubData.Hovedur.Sommertid = Me.cboSommertid.SelectedIndex
        Call GenerelleFunktionerFelter.RegistrerRettelse(GenerelleData.PubLogonNiveau, Me.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the shared settings untouched and returns DialogResult.Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Cancel_Button.Select()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmHovedur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears each list before adding items, so a repeated Load does not duplicate entries.
        Me.cboIndstilling.Items.Clear()
        Me.cboIndstilling.Items.Add(My.Resources.Resources.rtcUrIndstilling0)
        Me.cboIndstilling.Items.Add(My.Resources.Resources.rtcUrIndstilling2)
        Me.cboTidszone.Items.Clear()
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -12:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -11:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -10:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -09:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -08:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -07:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -06:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -05:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -04:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -03:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -02:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " -01:00")
        ' Index 12 is the zero offset and uses its own resource text instead of a GMT label.
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcTidszone0)
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +01:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +02:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +03:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +04:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +05:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +06:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +07:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +08:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +09:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +10:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +11:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +12:00")
        Me.cboTidszone.Items.Add(My.Resources.Resources.rtcGMT + " +13:00")
        Me.cboSommertid.Items.Clear()
        Me.cboSommertid.Items.Add(My.Resources.Resources.rtcSommertid0)
        Me.cboSommertid.Items.Add(My.Resources.Resources.rtcSommertid1)


        ' The stored values must match the item lists. Indstilling and Sommertid must be 0 or 1,
        ' and Tidszone must be between -12 and 13. A value outside that range makes the
        ' SelectedIndex assignment throw.
        Me.cboIndstilling.SelectedIndex = GenerelleData.PubData.Hovedur.Indstilling
        Me.cboTidszone.SelectedIndex    = GenerelleData.PubData.Hovedur.Tidszone + 12
        Me.cboSommertid.SelectedIndex   = GenerelleData.PubData.Hovedur.Sommertid
        Me.cboIndstilling.Select()

        ' Balloon tooltips explain the setting, summer time and RTC box controls.
        Me.ToolTipGPS.IsBalloon = True
        Me.ToolTipGPS.SetToolTip(Me.cboIndstilling, My.Resources.Resources.rtctool1)
        Me.ToolTipGPS.SetToolTip(Me.cboSommertid, My.Resources.Resources.rtctool2)
        Me.ToolTipGPS.SetToolTip(Me.boxRTC, My.Resources.Resources.rtctool3)

    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Both the F1 key and the dedicated Help key open the help topic for this form.
        If e.KeyCode = System.Windows.Forms.Keys.F1 Or e.KeyCode = System.Windows.Forms.Keys.Help Then
            GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmHovedur)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Prints only when Alt, Control and Shift are all released; any other key release is
        ' passed on unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            Call GenerelleData.jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
