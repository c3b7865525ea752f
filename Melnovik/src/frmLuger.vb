Option Explicit On
Option Infer Off
Option Strict On

Public Class frmLuger

  ''' <summary>
  ''' Each check shows its message, focuses the bad control and exits before PubData is touched. All
  ''' checks come before the first write, so a rejected dialog never leaves a partial save.
  ''' </summary>
  Private Sub OK_Button_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
            Handles OK_Button.Click

    Dim Udgange(1) As Integer
    Dim Varighed As Integer

    ' Moving focus to the button raises Leave on the text box that had focus, so its
    ' FormatInputTal normalization runs before the checks below read the text.
    OK_Button.Select()

    If Cbo2Boolean(Me.cboLugerFindes.Text) Then

      ' Pulses must be at least 1 and waits may be 0, both up to 59. The label text is passed so
      ' the error message can name the field.
      If Not IsValidTal(Me.txtAabenPuls1.Text, 0, 1, 59, Me.lblAabenpuls1.Text) Then
        Me.txtAabenPuls1.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtAabenPuls2.Text, 0, 1, 59, Me.lblAabenpuls2.Text) Then
        Me.txtAabenPuls2.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtVentAaben.Text, 0, 0, 59, Me.lblVentAaben.Text) Then
        Me.txtVentAaben.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtLukPuls1.Text, 0, 1, 59, Me.lblLukPuls1.Text) Then
        Me.txtLukPuls1.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtLukPuls2.Text, 0, 1, 59, Me.lblLukPuls2.Text) Then
        Me.txtLukPuls2.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtVentLuk.Text, 0, 0, 59, Me.lblVentLuk.Text) Then
        Me.txtVentLuk.Select()
        Exit Sub
      End If

      ' The two waits after a power failure or program interruption allow a wider range, up to
      ' 999.
      If Not IsValidTal(Me.txtVentLukEfterUdfald.Text, 0, 0, 999, Me.lblVentLukEfterUdfald.Text) Then
        Me.txtVentLukEfterUdfald.Select()
        Exit Sub
      End If

      If Not IsValidTal(Me.txtVentLukEfterprogAfbrydelse.Text, 0, 0, 999, Me.lblVentLukEfterProgAfbrydelse.Text) Then
        Me.txtVentLukEfterprogAfbrydelse.Select()
        Exit Sub
      End If

      ' Both names must be 1 to 20 characters, and both use the same label in the message.
      If Not IsValidStreng(Me.txtAaben.Text, 1, 20, Me.lblNavn.Text) Then
        Me.txtAaben.Select()
        Exit Sub
      End If

      If Not IsValidStreng(Me.txtLuk.Text, 1, 20, Me.lblNavn.Text) Then
        Me.txtLuk.Select()
        Exit Sub
      End If

      ' Each of the four output combos needs a value, and all four share message 2130.
      If Me.cboAabenLuge1Udgang.Text = "" Then
        SkrivFejl(2130, "N", My.Resources.medd2130, "", "", "")
        Me.cboAabenLuge1Udgang.Select()
        Exit Sub
      End If

      If Me.cboAabenLuge2Udgang.Text = "" Then
        SkrivFejl(2130, "N", My.Resources.medd2130, "", "", "")
        Me.cboAabenLuge2Udgang.Select()
        Exit Sub
      End If

      If Me.cboLukLuge1Udgang.Text = "" Then
        SkrivFejl(2130, "N", My.Resources.medd2130, "", "", "")
        Me.cboLukLuge1Udgang.Select()
        Exit Sub
      End If

      If Me.cboLukLuge2Udgang.Text = "" Then
        SkrivFejl(2130, "N", My.Resources.medd2130, "", "", "")
        Me.cboLukLuge2Udgang.Select()
        Exit Sub
      End If

      ' The opening must fit inside the time PubData.Slag allows before the strike. For the first
      ' type only pulse 1 counts; otherwise it is the longer of pulse 1 and wait plus pulse 2. For
      ' example, pulse 1 = 5, wait = 3 and pulse 2 = 4 give max(5000, 7000) = 7000 ms.
      If PubData.Slag.TimeslagFindes Then
        If PubData.Slag.LugerAabneUnderTimeslag Then
          If Me.cboLugetype.SelectedIndex + 1 = 1 Then
            Varighed = Str2Tal(CStr(Str2Tal(Me.txtAabenPuls1.Text) * 1000))
          Else
            Varighed = Max((Str2Tal(Me.txtAabenPuls1.Text) * 1000),
                           (Str2Tal(Me.txtVentAaben.Text) * 1000) + (Str2Tal(Me.txtAabenPuls2.Text) * 1000))
          End If
          ' The message shows both values in seconds by dividing by 1000.
          If Varighed > PubData.Slag.LugerAabenFoerSlag Then
            SkrivFejl(2131, "N", My.Resources.medd2131,
                      CStr(Varighed / 1000),
                      CStr(PubData.Slag.LugerAabenFoerSlag / 1000), "")
            Me.cboLukLuge2Udgang.Select()
            Exit Sub
          End If
        End If
      End If

      ' Writing starts here, and on this branch the flag is always True.
      PubData.Luger.LugerFindes = Cbo2Boolean(Me.cboLugerFindes.Text)

      ' The combo index is 0-based and the stored type is 1-based; Load subtracts 1 again.
      PubData.Luger.Lugetype = Me.cboLugetype.SelectedIndex + 1
      PubData.Luger.AabneLukkeType = Me.cboAabenLukkeType.SelectedIndex + 1

      ' Seconds are stored as milliseconds, and Load divides by 1000 to show them.
      PubData.Luger.AabenPuls1 = Str2Tal(Me.txtAabenPuls1.Text) * 1000
      PubData.Luger.AabenPuls2 = Str2Tal(Me.txtAabenPuls2.Text) * 1000
      PubData.Luger.VentMellemAaben = Str2Tal(Me.txtVentAaben.Text) * 1000
      PubData.Luger.LukPuls1 = Str2Tal(Me.txtLukPuls1.Text) * 1000
      PubData.Luger.LukPuls2 = Str2Tal(Me.txtLukPuls2.Text) * 1000
      PubData.Luger.VentMellemLuk = Str2Tal(Me.txtVentLuk.Text) * 1000
      PubData.Luger.VentMedLukEfterStroemudfald = Str2Tal(Me.txtVentLukEfterUdfald.Text) * 1000
      PubData.Luger.VentMedLukEfterProgAfbrydelse = Str2Tal(Me.txtVentLukEfterprogAfbrydelse.Text) * 1000

      ' Uses the same formula as the check above, but from the stored milliseconds, so the
      ' registered duration equals the value that was checked.
      If PubData.Luger.Lugetype = 1 Then
        Varighed = PubData.Luger.AabenPuls1
      Else
        Varighed = Max(PubData.Luger.AabenPuls1, (PubData.Luger.VentMellemAaben + PubData.Luger.AabenPuls2))
      End If
      ' The two-element array is reused for both functions and holds the first and second output.
      Udgange(0) = UdgangFraCbo(Me.cboAabenLuge1Udgang)
      Udgange(1) = UdgangFraCbo(Me.cboAabenLuge2Udgang)

      ' Updates function "HO" with its name, duration and both outputs.
      PubData.OpdaterFunktion("HO", Me.txtAaben.Text, Varighed, False, True, Udgange)

      ' For the second type the closing duration is the longer of close pulse 2 alone and wait
      ' plus close pulse 1. For example, 4, 3 and 5 give max(4000, 8000) = 8000 ms.
      If PubData.Luger.Lugetype = 1 Then
        Varighed = PubData.Luger.LukPuls1
      Else
        Varighed = Max(PubData.Luger.LukPuls2, (PubData.Luger.VentMellemLuk + PubData.Luger.LukPuls1))
      End If
      Udgange(0) = UdgangFraCbo(Me.cboLukLuge1Udgang)
      Udgange(1) = UdgangFraCbo(Me.cboLukLuge2Udgang)

      PubData.OpdaterFunktion("HC", Me.txtLuk.Text, Varighed, False, True, Udgange)
    Else
      ' Disabling is refused while any ring program uses "HO" or "HC". The first match shows
      ' message 2134 with that program's code and name and leaves PubData unchanged. A Nothing
      ' array means there are no programs, so nothing is scanned.
      If PubData.Ringeprogram IsNot Nothing Then
        For Rgp As Integer = PubData.Ringeprogram.GetLowerBound(0) To _
                             PubData.Ringeprogram.GetUpperBound(0)
          For Fkt As Integer = PubData.Ringeprogram(Rgp).ProgramFunktion.GetLowerBound(0) To _
                               PubData.Ringeprogram(Rgp).ProgramFunktion.GetUpperBound(0)
            If (PubData.Ringeprogram(Rgp).ProgramFunktion(Fkt).Funktion = "HO") Or
               (PubData.Ringeprogram(Rgp).ProgramFunktion(Fkt).Funktion = "HC") Then
              SkrivFejl(2134, "N", My.Resources.medd2134,
                        PubData.Ringeprogram(Rgp).Programkode,
                        PubData.Ringeprogram(Rgp).Programnavn, "")
              Me.cboLugerFindes.Select()
              Exit Sub
            End If
          Next Fkt
        Next Rgp
      End If

      ' This runs only after the scan passes: the flag is stored and both functions are removed.
      PubData.Luger.LugerFindes = Cbo2Boolean(Me.cboLugerFindes.Text)

      PubData.SletFunktion("HO")
      PubData.SletFunktion("HC")
    End If

    ' Runs on both branches, after the functions are updated or deleted, so the new durations are
    ' included.
    PubData.BeregnKlokkespilVarigheder()

    ' Logs the change with the current logon level and the dialog title.
    RegistrerRettelse(PubLogonNiveau, Me.Text)

    Me.DialogResult = DialogResult.OK
    Me.Close()

  End Sub

  ''' <summary>
  ''' Closes the dialog without writing anything to PubData.
  ''' </summary>
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
               Handles Cancel_Button.Click

    Cancel_Button.Select()
    Me.DialogResult = DialogResult.Cancel
    Me.Close()

  End Sub

  ''' <summary>
  ''' The combos are filled before their SelectedIndex is set below, because that index must refer
  ''' to an item that already exists.
  ''' </summary>
  Private Sub frmLuger_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
              Handles MyBase.Load

    Dim UdgangsCifre(1) As String

    Me.cboLugerFindes.Items.Clear()
    Me.cboLugerFindes.Items.Add(My.Resources.genJa)
    Me.cboLugerFindes.Items.Add(My.Resources.genNej)

    Me.cboLugetype.Items.Clear()
    Me.cboLugetype.Items.Add(My.Resources.haLugetype1)
    Me.cboLugetype.Items.Add(My.Resources.haLugetype2)

    Me.cboAabenLukkeType.Items.Clear()
    Me.cboAabenLukkeType.Items.Add(My.Resources.haAabenLukketype1)
    Me.cboAabenLukkeType.Items.Add(My.Resources.haAabenLukketype2)
    Me.lblVentLukEfterProgAfbrydelse.Text = My.Resources.dmnuVentLukEfterProgAfbrydelse

    Me.lblVentLukEfterUdfald.Text = My.Resources.dmnuVentLukEfterUdfald
    ' The third type is offered only when ErFunkTilladt allows it. The stored AabneLukkeType must
    ' stay within the items added here for the SelectedIndex assignment to succeed.
    If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.IngenOK, True) Then
      Me.cboAabenLukkeType.Items.Add(My.Resources.haAabenLukketype3)
    End If

    Me.cboLugerFindes.Text = Boolean2Cbo(PubData.Luger.LugerFindes)
    Me.cboLugetype.SelectedIndex = PubData.Luger.Lugetype - 1
    Me.cboAabenLukkeType.SelectedIndex = PubData.Luger.AabneLukkeType - 1

    ' Milliseconds are turned back into seconds. CInt rounds to the nearest value, with halves
    ' going to the even number, so 2500 ms shows as 2.
    Me.txtAabenPuls1.Text = Tal2Str(CInt(PubData.Luger.AabenPuls1 / 1000))
    Me.txtAabenPuls2.Text = Tal2Str(CInt(PubData.Luger.AabenPuls2 / 1000))
    Me.txtVentAaben.Text = Tal2Str(CInt(PubData.Luger.VentMellemAaben / 1000))
    Me.txtLukPuls1.Text = Tal2Str(CInt(PubData.Luger.LukPuls1 / 1000))
    Me.txtLukPuls2.Text = Tal2Str(CInt(PubData.Luger.LukPuls2 / 1000))
    Me.txtVentLuk.Text = Tal2Str(CInt(PubData.Luger.VentMellemLuk / 1000))
    Me.txtVentLukEfterUdfald.Text = Tal2Str(CInt(PubData.Luger.VentMedLukEfterStroemudfald / 1000))
    Me.txtVentLukEfterprogAfbrydelse.Text = Tal2Str(CInt(PubData.Luger.VentMedLukEfterProgAfbrydelse / 1000))
    ' An empty stored name falls back to the default name from the resources.
    Me.txtAaben.Text = PubData.GetFunktionsnavn("HO")
    If Me.txtAaben.Text = "" Then
      Me.txtAaben.Text = My.Resources.haAabneLuger
    End If
    Me.txtLuk.Text = PubData.GetFunktionsnavn("HC")
    If Me.txtLuk.Text = "" Then
      Me.txtLuk.Text = My.Resources.haLukLuger
    End If

    If PubData.Luger.LugerFindes Then
      ' The map holds the outputs as "first,second". Limit 2 keeps anything after the first comma
      ' in the second part, and index 1 needs a comma to be present.
      UdgangsCifre = Split(PubData.GetFunktionsmap(("HO")), ",", 2)
      UdfyldCboUdgang(Me.cboAabenLuge1Udgang, Str2Tal(UdgangsCifre(0)))
      UdfyldCboUdgang(Me.cboAabenLuge2Udgang, Str2Tal(UdgangsCifre(1)))
      UdgangsCifre = Split(PubData.GetFunktionsmap(("HC")), ",", 2)
      UdfyldCboUdgang(Me.cboLukLuge1Udgang, Str2Tal(UdgangsCifre(0)))
      UdfyldCboUdgang(Me.cboLukLuge2Udgang, Str2Tal(UdgangsCifre(1)))
    Else
      ' With the feature off, all four combos are filled with 0 instead of a stored map.
      UdfyldCboUdgang(Me.cboAabenLuge1Udgang, 0)
      UdfyldCboUdgang(Me.cboAabenLuge2Udgang, 0)
      UdfyldCboUdgang(Me.cboLukLuge1Udgang, 0)
      UdfyldCboUdgang(Me.cboLukLuge2Udgang, 0)
    End If


    Me.cboLugerFindes.Select()

  End Sub

  ''' <summary>
  ''' Each Leave handler normalizes typed numbers when focus moves away, including the focus move
  ''' made by the OK button.
  ''' </summary>
  Private Sub txtAabenPuls1_Leave(sender As Object, e As EventArgs) _
          Handles txtAabenPuls1.Leave
    Me.txtAabenPuls1.Text = FormatInputTal(Me.txtAabenPuls1.Text, 0)
  End Sub

  Private Sub txtAabenPuls2_Leave(sender As Object, e As EventArgs) _
          Handles txtAabenPuls2.Leave
    Me.txtAabenPuls2.Text = FormatInputTal(Me.txtAabenPuls2.Text, 0)
  End Sub

  Private Sub txtVentAaben_Leave(sender As Object, e As EventArgs) _
          Handles txtVentAaben.Leave
    Me.txtVentAaben.Text = FormatInputTal(Me.txtVentAaben.Text, 0)
  End Sub

  Private Sub txtLukPuls1_Leave(sender As Object, e As EventArgs) _
          Handles txtLukPuls1.Leave
    Me.txtLukPuls1.Text = FormatInputTal(Me.txtLukPuls1.Text, 0)
  End Sub

  Private Sub txtLukPuls2_Leave(sender As Object, e As EventArgs) _
          Handles txtLukPuls2.Leave
    Me.txtLukPuls2.Text = FormatInputTal(Me.txtLukPuls2.Text, 0)
  End Sub

  Private Sub txtVentLuk_Leave(sender As Object, e As EventArgs) _
          Handles txtVentLuk.Leave
    Me.txtVentLuk.Text = FormatInputTal(Me.txtVentLuk.Text, 0)
  End Sub

  Private Sub txtVentLukEfterUdfald_Leave(sender As Object, e As EventArgs) _
          Handles txtVentLukEfterUdfald.Leave
    Me.txtVentLukEfterUdfald.Text = FormatInputTal(Me.txtVentLukEfterUdfald.Text, 0)
  End Sub

  Private Sub txtVentLukEfterprogAfbrydelse_Leave(sender As Object, e As EventArgs) _
          Handles txtVentLukEfterprogAfbrydelse.Leave
    Me.txtVentLukEfterprogAfbrydelse.Text = FormatInputTal(Me.txtVentLukEfterprogAfbrydelse.Text, 0)
  End Sub

  ''' <summary>
  ''' Normalizes the names in the same way when focus leaves the field.
  ''' </summary>
  Private Sub txtAaben_Leave(sender As Object, e As EventArgs) _
          Handles txtAaben.Leave
    Me.txtAaben.Text = FormatInputString(Me.txtAaben.Text)
  End Sub

  Private Sub txtLuk_Leave(sender As Object, e As EventArgs) _
          Handles txtLuk.Leave
    Me.txtLuk.Text = FormatInputString(Me.txtLuk.Text)
  End Sub


  ''' <summary>
  ''' F1 or the Help key opens this form's help topic, and the key is marked handled.
  ''' </summary>
  Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) _
          Handles Me.KeyDown
    If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
      VisHjaelp(Me, bmHjaelp.frmLuger)
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' Print Screen with no modifier keys prints the form; any other key is passed on unhandled.
  ''' </summary>
  Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    If (e.KeyCode = Keys.Snapshot) AndAlso
      ((Not e.Alt) AndAlso
      (Not e.Control) AndAlso
      (Not e.Shift)) Then
      Call jpPrtForm.Print(Me)
      e.Handled = True
    Else
      e.Handled = False
    End If

  End Sub

End Class
