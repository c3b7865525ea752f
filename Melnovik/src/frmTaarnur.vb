''' <summary>
''' Edits PubData.Taarnur and the two pulse functions MA and MB of the tower clock, in the way
''' frmLuger edits the hatches and HO/HC. OK saves or removes them; Cancel changes nothing.
''' </summary>
Public Class frmTaarnur

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim Udgange(0) As Integer
        Dim Linie As Integer

        ' Moving focus here raises Leave on the box being edited, so its text is formatted before
        ' it is read.
        OK_Button.Select()

        If Cbo2Boolean(cboTaarnurFindes.Text) Then
            ' Pulse and pause are milliseconds.
            If Not IsValidTal(txtStepPuls.Text, 0, 1, 9999, lblStepPuls.Text) Then
                txtStepPuls.Select()
                Exit Sub
            End If
            If Not IsValidTal(txtMinPause.Text, 0, 0, 9999, lblMinPause.Text) Then
                txtMinPause.Select()
                Exit Sub
            End If
            If Not IsValidHms(txtMaxVent.Text, lblMaxVent.Text) Then
                txtMaxVent.Select()
                Exit Sub
            End If
            If Not IsValidStreng(txtPulsA.Text, 1, 20, lblNavn.Text) Then
                txtPulsA.Select()
                Exit Sub
            End If
            If Not IsValidStreng(txtPulsB.Text, 1, 20, lblNavn.Text) Then
                txtPulsB.Select()
                Exit Sub
            End If
            ' The output lists are DropDownList, so empty Text means no output is chosen.
            If cboPulsAUdgang.Text = "" Then
                SkrivFejl(2023, "N", My.Resources.medd2023, lblUdgang.Text, "", "")
                cboPulsAUdgang.Select()
                Exit Sub
            End If
            If cboPulsBUdgang.Text = "" Then
                SkrivFejl(2023, "N", My.Resources.medd2023, lblUdgang.Text, "", "")
                cboPulsBUdgang.Select()
                Exit Sub
            End If

            ' Nothing is written until every check has passed.
            With PubData.Taarnur
                .TaarnurFindes = True
                .StepPulslaengde = Str2Tal(txtStepPuls.Text)
                .MinPauseMellemStep = Str2Tal(txtMinPause.Text)
                .Frekvens = cboFrekvens.SelectedIndex
                .MaxVentHvisUrForanRTC = CInt(DateAndTime.TimeValue(txtMaxVent.Text).TimeOfDay.TotalMilliseconds)
                .UrHarDatoVisning = Cbo2Boolean(cboDatoVisning.Text)
                .UrHarSekundVisning = Cbo2Boolean(cboSekundVisning.Text)
                .UrHarUgedagVisning = Cbo2Boolean(cboUgedagVisning.Text)
            End With

            ' Each pulse function lasts one step pulse and drives one output.
            Udgange(0) = UdgangFraCbo(cboPulsAUdgang)
            PubData.OpdaterFunktion("MA", txtPulsA.Text, PubData.Taarnur.StepPulslaengde, False, True, Udgange)
            Udgange(0) = UdgangFraCbo(cboPulsBUdgang)
            PubData.OpdaterFunktion("MB", txtPulsB.Text, PubData.Taarnur.StepPulslaengde, False, True, Udgange)
        Else
            ' Removal is refused while a ring program still uses MA or MB.
            For Each Funk As String In {"MA", "MB"}
                Linie = PubData.BrugesFunktionIProgram(Funk)
                If Linie >= 0 Then
                    SkrivFejl(2027, "N", My.Resources.medd2027, Funk,
                              PubData.Ringeprogram(Linie).Programkode,
                              PubData.Ringeprogram(Linie).Programnavn)
                    cboTaarnurFindes.Select()
                    Exit Sub
                End If
            Next
            PubData.Taarnur.TaarnurFindes = False
            PubData.SletFunktion("MA")
            PubData.SletFunktion("MB")
        End If

        RegistrerRettelse(PubLogonNiveau, Me.Text)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTaarnur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim UdgangsCifre() As String

        ' The lists are filled before the stored values are set, because a DropDownList can only
        ' select an existing item.
        For Each cbo As ComboBox In {cboTaarnurFindes, cboDatoVisning, cboSekundVisning, cboUgedagVisning}
            cbo.Items.Clear()
            cbo.Items.Add(My.Resources.genJa)
            cbo.Items.Add(My.Resources.genNej)
        Next
        ' The item order is the stored frequency 0 to 3.
        cboFrekvens.Items.Clear()
        cboFrekvens.Items.Add(My.Resources.taarnurFrekvens0)
        cboFrekvens.Items.Add(My.Resources.taarnurFrekvens1)
        cboFrekvens.Items.Add(My.Resources.taarnurFrekvens2)
        cboFrekvens.Items.Add(My.Resources.taarnurFrekvens3)

        ' The labels use the texts of the dealer menu's printout.
        lblStepPuls.Text = My.Resources.dmnuStepPuls
        lblMinPause.Text = My.Resources.dmnuMinPause
        lblFrekvens.Text = My.Resources.dmnuFrekvens
        lblMaxVent.Text = My.Resources.dmnuMaxVentHvisForan
        lblDatoVisning.Text = My.Resources.dmnuDatoVisning
        lblSekundVisning.Text = My.Resources.dmnuSekundVisning
        lblUgedagVisning.Text = My.Resources.dmnuUgedagvisning
        lblPulsA.Text = My.Resources.dmnuPuls & " A"
        lblPulsB.Text = My.Resources.dmnuPuls & " B"
        lblNavn.Text = My.Resources.dmnuNavn
        lblUdgang.Text = My.Resources.dmnuUdgang

        With PubData.Taarnur
            cboTaarnurFindes.Text = Boolean2Cbo(.TaarnurFindes)
            txtStepPuls.Text = Tal2Str(.StepPulslaengde)
            txtMinPause.Text = Tal2Str(.MinPauseMellemStep)
            ' A stored frequency outside 0 to 3 shows the first one.
            If .Frekvens >= 0 And .Frekvens <= 3 Then cboFrekvens.SelectedIndex = .Frekvens Else cboFrekvens.SelectedIndex = 0
            txtMaxVent.Text = MSek2HmsEdit(.MaxVentHvisUrForanRTC)
            cboDatoVisning.Text = Boolean2Cbo(.UrHarDatoVisning)
            cboSekundVisning.Text = Boolean2Cbo(.UrHarSekundVisning)
            cboUgedagVisning.Text = Boolean2Cbo(.UrHarUgedagVisning)
        End With

        ' Falls back to the resource names when MA or MB does not exist yet.
        txtPulsA.Text = PubData.GetFunktionsnavn("MA")
        If txtPulsA.Text = "" Then txtPulsA.Text = My.Resources.taarnurUrPulsA
        txtPulsB.Text = PubData.GetFunktionsnavn("MB")
        If txtPulsB.Text = "" Then txtPulsB.Text = My.Resources.taarnurUrPulsB

        ' Only the first output of each map is used; a missing function gives output 0.
        UdgangsCifre = Split(PubData.GetFunktionsmap("MA"), ",", 2)
        UdfyldCboUdgang(cboPulsAUdgang, Str2Tal(UdgangsCifre(0)))
        UdgangsCifre = Split(PubData.GetFunktionsmap("MB"), ",", 2)
        UdfyldCboUdgang(cboPulsBUdgang, Str2Tal(UdgangsCifre(0)))

        cboTaarnurFindes.Select()
    End Sub

    Private Sub txtStepPuls_Leave(sender As Object, e As EventArgs) Handles txtStepPuls.Leave
        txtStepPuls.Text = FormatInputTal(txtStepPuls.Text, 0)
    End Sub

    Private Sub txtMinPause_Leave(sender As Object, e As EventArgs) Handles txtMinPause.Leave
        txtMinPause.Text = FormatInputTal(txtMinPause.Text, 0)
    End Sub

    Private Sub txtMaxVent_Leave(sender As Object, e As EventArgs) Handles txtMaxVent.Leave
        txtMaxVent.Text = FormatInputHms(txtMaxVent.Text)
    End Sub

    Private Sub txtPulsA_Leave(sender As Object, e As EventArgs) Handles txtPulsA.Leave
        txtPulsA.Text = FormatInputString(txtPulsA.Text)
    End Sub

    Private Sub txtPulsB_Leave(sender As Object, e As EventArgs) Handles txtPulsB.Leave
        txtPulsB.Text = FormatInputString(txtPulsB.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so F1 or Help reaches the form whichever control has focus.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmTaarnur)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen prints the form.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
