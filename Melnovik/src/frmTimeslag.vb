' Validates and saves the settings edited in this dialog when OK is pressed. If cboTimeslagFindes
' reads false, the handler first refuses to continue while any Ringeprogram still uses the "HSB"
' or "HSF" function, and otherwise deletes the H00, H15, H30, H45, HSB and HSF functions. If it
' reads true, it checks every field in a fixed order; the first failure shows its tab, focuses the
' field and leaves with nothing written. Next, two identical walks go over the combos on pages
' TABPAGESLAG00 to TABPAGESLAG03: the first checks them and the second stores them into
' PubData.Slag.Slagene. The change is recorded with RegistrerRettelse and the dialog closes with
' DialogResult.OK only when every check passes.
Partial Public Class frmTimeslag
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' Two-element buffer (indices 0 and 1) for the output numbers passed to each
        ' OpdaterFunktion call; it is overwritten before each slot's call and then resized to
        ' empty for HSB and HSF.
        Dim KvFunkUdgang(1) As Integer

        ' View changes
        OK_Button.Select()

        ' Switching the feature off would delete HSB and HSF in the Else branch below, so this is
        ' refused while any program still refers to either code. Only the first matching program
        ' is reported, with error 2210 showing its code and name, and the handler exits with the
        ' dialog still open and PubData unchanged.
        If Not Cbo2Boolean(cboTimeslagFindes.Text) Then
            If PubData.Ringeprogram IsNot Nothing Then
                ' Bounds come from GetLowerBound and GetUpperBound, so the loops follow whatever
                ' base and length the arrays were created with.
                For iProg = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                    For iFunk = PubData.Ringeprogram(iProg).ProgramFunktion.GetLowerBound(0) To PubData.Ringeprogram(iProg).ProgramFunktion.GetUpperBound(0)
                        If PubData.Ringeprogram(iProg).ProgramFunktion(iFunk).Funktion = "HSB" Or PubData.Ringeprogram(iProg).ProgramFunktion(iFunk).Funktion = "HSF" Then
                            SkrivFejl(2210, "N", My.Resources.medd2210, PubData.Ringeprogram(iProg).Programkode, PubData.Ringeprogram(iProg).Programnavn, "")
                            Exit Sub
                        End If
                    Next iFunk
                Next iProg
            End If
        End If

        ' Valider felter
        If Cbo2Boolean(cboTimeslagFindes.Text) Then
            ' The checks run in the order the user should meet problems. Each failing check
            ' switches to TabPageDef, focuses the offending box and exits, so at most one field is
            ' reported per click. The pulse and pause boxes all pass 0, 0, 30000, while the later
            ' timing fields pass 300 or 59 as the last number.
            If Not IsValidTal(txtKvarterslagPuls00.Text, 0, 0, 30000, lblKvarterslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls00.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPuls15.Text, 0, 0, 30000, lblKvarterslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls15.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPuls30.Text, 0, 0, 30000, lblKvarterslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls30.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPuls45.Text, 0, 0, 30000, lblKvarterslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls45.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPause00.Text, 0, 0, 30000, lblKvarterslagPause.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPause00.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPause15.Text, 0, 0, 30000, lblKvarterslagPause.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPause15.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPause30.Text, 0, 0, 30000, lblKvarterslagPause.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPause30.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtKvarterslagPause45.Text, 0, 0, 30000, lblKvarterslagPause.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPause45.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtPauseMlKvarterTime00.Text, 0, 0, 30000, lblPauseMlKvarterTime.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlKvarterTime00.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtPauseMlKvarterTime15.Text, 0, 0, 30000, lblPauseMlKvarterTime.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlKvarterTime15.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtPauseMlKvarterTime30.Text, 0, 0, 30000, lblPauseMlKvarterTime.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlKvarterTime30.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtPauseMlKvarterTime45.Text, 0, 0, 30000, lblPauseMlKvarterTime.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlKvarterTime45.Select()
                Exit Sub
            End If

            ' The same check pattern repeats for the TimeslagPuls boxes of the four slots suffixed
            ' 00, 15, 30 and 45.
            If Not IsValidTal(txtTimeslagPuls00.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls00.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPuls15.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls15.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPuls30.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls30.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPuls45.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls45.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPause00.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPause00.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPause15.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPause15.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPause30.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPause30.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtTimeslagPause45.Text, 0, 0, 30000, lblTimeslagPuls.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPause45.Select()
                Exit Sub
            End If

            ' IsValidStreng takes 1 and 20 here, applied to each of the four name boxes that are
            ' later passed to OpdaterFunktion.
            If Not IsValidStreng(txtNavn00.Text, 1, 20, lblNavn.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtNavn00.Select()
                Exit Sub
            End If

            If Not IsValidStreng(txtNavn15.Text, 1, 20, lblNavn.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtNavn15.Select()
                Exit Sub
            End If

            If Not IsValidStreng(txtNavn30.Text, 1, 20, lblNavn.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtNavn30.Select()
                Exit Sub
            End If

            If Not IsValidStreng(txtNavn45.Text, 1, 20, lblNavn.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtNavn45.Select()
                Exit Sub
            End If

            ' Each of the eight output combos must be filled in, because UdgangFraCbo reads all of
            ' them further down when the KvFunkUdgang pairs are built.
            If Not IsudfyldtCbo(cboKvarterUdgang00.Text, lblUdgangKvarterslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboKvarterUdgang00.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboKvarterUdgang15.Text, lblUdgangKvarterslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboKvarterUdgang15.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboKvarterUdgang30.Text, lblUdgangKvarterslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboKvarterUdgang30.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboKvarterUdgang45.Text, lblUdgangKvarterslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboKvarterUdgang45.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboTimeUdgang00.Text, lblUdgangTimeslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboTimeUdgang00.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboTimeUdgang15.Text, lblUdgangTimeslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboTimeUdgang15.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboTimeUdgang30.Text, lblUdgangTimeslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboTimeUdgang30.Select()
                Exit Sub
            End If

            If Not IsudfyldtCbo(cboTimeUdgang45.Text, lblUdgangTimeslag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                cboTimeUdgang45.Select()
                Exit Sub
            End If

            ' These timing fields use 300 or 59 instead of 30000. Their text is later scaled by
            ' 1000 before it is stored.
            If Not IsValidTal(txtPauseMlSlagSpil.Text, 0, 0, 300, lblPauseMlSlagSpil.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlSlagSpil.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtPauseMlSpilSlag.Text, 0, 0, 300, lblPauseMlSpilSlag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtPauseMlSpilSlag.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtLugerAabenFoerSlag.Text, 0, 0, 59, lblLugerAabenFoerSlag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtLugerAabenFoerSlag.Select()
                Exit Sub
            End If

            If Not IsValidTal(txtLugerLukEfterSlag.Text, 0, 0, 300, lblLugerLukEfterSlag.Text) Then
                TabControl1.SelectedTab = TabPageDef
                txtLugerLukEfterSlag.Select()
                Exit Sub
            End If

            ' This runs only when the combo reads true and PubData.Luger.LugerFindes is set. The
            ' field is scaled by 1000 to compare with GetLugeAabningstid. Example: with
            ' GetLugeAabningstid = 15000 and a field of 10, 10000 < 15000, so error 2216 is shown
            ' with "15" (15000 / 1000) as its argument.
            If Cbo2Boolean(cboLugerAabneUnderTimeslag.Text) Then
                If PubData.Luger.LugerFindes Then
                    If Str2Tal(txtLugerAabenFoerSlag.Text) * 1000 < PubData.GetLugeAabningstid Then
                        SkrivFejl(2216, "N", My.Resources.medd2216, CStr(PubData.GetLugeAabningstid / 1000), "", "")
                        txtLugerAabenFoerSlag.Select()
                        Exit Sub
                    End If
                End If
            End If

            ' Slaganatal og pulslængder er konsistente?
            If numKvarterslagAntal00.Value > 0 And Str2Tal(txtKvarterslagPuls00.Text) = 0 Then
                ' A slot with a count above zero but a pulse of zero is rejected with error 2215
                ' and its pulse box is focused. A count of zero allows a pulse of zero.
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls00.Select()
                Exit Sub
            End If

            If numKvarterslagAntal15.Value > 0 And Str2Tal(txtKvarterslagPuls15.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls15.Select()
                Exit Sub
            End If

            If numKvarterslagAntal30.Value > 0 And Str2Tal(txtKvarterslagPuls30.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls30.Select()
                Exit Sub
            End If

            If numKvarterslagAntal45.Value > 0 And Str2Tal(txtKvarterslagPuls45.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtKvarterslagPuls45.Select()
                Exit Sub
            End If

            ' Any type other than the first combo entry needs a non-zero pulse. SelectedIndex 0,
            ' and -1 when nothing is selected, skip the check. Because `And` is used, Str2Tal runs
            ' whether or not the first condition holds.
            If cboTimeslagType00.SelectedIndex > 0 And Str2Tal(txtTimeslagPuls00.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls00.Select()
                Exit Sub
            End If

            If cboTimeslagType15.SelectedIndex > 0 And Str2Tal(txtTimeslagPuls15.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls15.Select()
                Exit Sub
            End If

            If cboTimeslagType30.SelectedIndex > 0 And Str2Tal(txtTimeslagPuls30.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls30.Select()
                Exit Sub
            End If

            If cboTimeslagType45.SelectedIndex > 0 And Str2Tal(txtTimeslagPuls45.Text) = 0 Then
                SkrivFejl(2215, "N", My.Resources.medd2215, "", "", "")
                TabControl1.SelectedTab = TabPageDef
                txtTimeslagPuls45.Select()
                Exit Sub
            End If

            ' Each of the four pages is found by case-insensitive name among TabControl1's direct
            ' children. Page iSide holds rows iSide*6 to iSide*6+5, so page 2 covers rows 12 to
            ' 17, giving 24 rows in total. Each row has four columns, suffixed 00, 15, 30 and 45.
            For iSide = 0 To 3
                For Each Ctrl As Windows.Forms.Control In TabControl1.Controls
                    If UCase(Ctrl.Name) = "TABPAGESLAG" & Format(iSide, "00") Then

                        For iSlag = iSide * 6 To iSide * 6 + 5
                            For iRelsPul = 0 To 3
                                ' The control names are built from the row and column numbers.
                                ' Example: iSlag 13 with iRelsPul 2 gives CBOSLAG1330, CBOSPIL1330
                                ' and CBOSPILEFTER1330. Names are compared whole, so the CBOSPIL
                                ' name never matches a CBOSPILEFTER control.
                                Dim tmpSlagcomboName As String = "CBOSLAG" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                Dim tmpSlagProgFeltbProgCB As String = "CBOSPIL" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                Dim tmpSlagProgFeltEfterCB As String = "CBOSPILEFTER" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                ' If a named combo is not found, these defaults stay: type 0 and
                                ' no programs. That combination passes the Case 0 rule below.
                                Dim tmpValgtSlag As Integer = 0
                                Dim tmpProgkodeFoer As String = ""
                                Dim tmpProgkodeEfter As String = ""
                                ' Only the page's direct child controls are scanned; a combo
                                ' placed inside another container on the page would not be
                                ' matched.
                                For Each CtrlSlagcombo As Windows.Forms.Control In Ctrl.Controls
                                    If UCase(CtrlSlagcombo.Name) = tmpSlagcomboName Then
                                        tmpValgtSlag = DirectCast(CtrlSlagcombo, ComboBox).SelectedIndex
                                    End If

                                    If UCase(CtrlSlagcombo.Name) = tmpSlagProgFeltbProgCB Then
                                        ' Split with a limit of 2 keeps only the text before the
                                        ' first space as the program code. Example: "P12 Morning"
                                        ' gives "P12". The entry "--" means no program. Empty text
                                        ' yields a single empty element, which also counts as
                                        ' none.
                                        Dim progarray() As String = Split(DirectCast(CtrlSlagcombo, ComboBox).Text, " ", 2)
                                        If progarray(0) = "--" Then
                                            tmpProgkodeFoer = ""
                                        Else
                                            tmpProgkodeFoer = progarray(0)
                                        End If
                                    End If

                                    If UCase(CtrlSlagcombo.Name) = tmpSlagProgFeltEfterCB Then
                                        Dim progarray() As String = Split(DirectCast(CtrlSlagcombo, ComboBox).Text, " ", 2)
                                        If progarray(0) = "--" Then
                                            tmpProgkodeEfter = ""
                                        Else
                                            tmpProgkodeEfter = progarray(0)
                                        End If
                                    End If

                                Next

                                Dim feltFindesIkke As Boolean = False

                                ' The type index decides which program combos must be set. For 0
                                ' or 1, neither may be set. For 2 or 4, only the first is required
                                ' and the second must be empty. For 3, only the second is required
                                ' and the first must be empty. For 5, both are required. Any other
                                ' index, including -1 for no selection, is not checked.
                                Select Case tmpValgtSlag
                                    Case 0, 1
                                        If tmpProgkodeFoer <> "" Or tmpProgkodeEfter <> "" Then
                                            SkrivFejl(2211, "N", My.Resources.medd2211, "", "", "")
                                            feltFindesIkke = True
                                        End If

                                    Case 2, 4
                                        If tmpProgkodeFoer = "" Or tmpProgkodeEfter <> "" Then
                                            SkrivFejl(2214, "N", My.Resources.medd2214, "", "", "")
                                            feltFindesIkke = True
                                        End If

                                    Case 3
                                        If tmpProgkodeFoer <> "" Or tmpProgkodeEfter = "" Then
                                            SkrivFejl(2213, "N", My.Resources.medd2213, "", "", "")
                                            feltFindesIkke = True
                                        End If

                                    Case 5
                                        If tmpProgkodeFoer = "" Or tmpProgkodeEfter = "" Then
                                            SkrivFejl(2212, "N", My.Resources.medd2212, "", "", "")
                                            feltFindesIkke = True
                                        End If

                                End Select

                                ' On the first failing cell, that page is shown and its type combo
                                ' is focused. The handler exits before any value is written to
                                ' PubData, because every assignment comes after this loop.
                                If feltFindesIkke = True Then
                                    TabControl1.SelectedTab = DirectCast(Ctrl, TabPage)
                                    For Each CtrlSlagcombo As Windows.Forms.Control In Ctrl.Controls
                                        If UCase(CtrlSlagcombo.Name) = tmpSlagcomboName Then
                                            DirectCast(CtrlSlagcombo, ComboBox).Select()
                                        End If

                                    Next

                                    Exit Sub
                                End If
                            Next
                        Next

                    End If
                Next
            Next

            ' Referer felter til memory
            PubData.Slag.TimeslagFindes = Cbo2Boolean(cboTimeslagFindes.Text)

            ' Array index 0 to 3 corresponds to the suffixes 00, 15, 30 and 45. CInt converts the
            ' NumericUpDown's Decimal value.
            PubData.Slag.KvarterSlag(0).KvarterAntal = CInt(numKvarterslagAntal00.Value)
            PubData.Slag.KvarterSlag(1).KvarterAntal = CInt(numKvarterslagAntal15.Value)
            PubData.Slag.KvarterSlag(2).KvarterAntal = CInt(numKvarterslagAntal30.Value)
            PubData.Slag.KvarterSlag(3).KvarterAntal = CInt(numKvarterslagAntal45.Value)

            PubData.Slag.KvarterSlag(0).KvarterPuls = Str2Tal(txtKvarterslagPuls00.Text)
            PubData.Slag.KvarterSlag(1).KvarterPuls = Str2Tal(txtKvarterslagPuls15.Text)
            PubData.Slag.KvarterSlag(2).KvarterPuls = Str2Tal(txtKvarterslagPuls30.Text)
            PubData.Slag.KvarterSlag(3).KvarterPuls = Str2Tal(txtKvarterslagPuls45.Text)

            PubData.Slag.KvarterSlag(0).KvarterPause = Str2Tal(txtKvarterslagPause00.Text)
            PubData.Slag.KvarterSlag(1).KvarterPause = Str2Tal(txtKvarterslagPause15.Text)
            PubData.Slag.KvarterSlag(2).KvarterPause = Str2Tal(txtKvarterslagPause30.Text)
            PubData.Slag.KvarterSlag(3).KvarterPause = Str2Tal(txtKvarterslagPause45.Text)

            PubData.Slag.KvarterSlag(0).PauseMlKvarterTime = Str2Tal(txtPauseMlKvarterTime00.Text)
            PubData.Slag.KvarterSlag(1).PauseMlKvarterTime = Str2Tal(txtPauseMlKvarterTime15.Text)
            PubData.Slag.KvarterSlag(2).PauseMlKvarterTime = Str2Tal(txtPauseMlKvarterTime30.Text)
            PubData.Slag.KvarterSlag(3).PauseMlKvarterTime = Str2Tal(txtPauseMlKvarterTime45.Text)

            ' The stored TimeType is the combo position translated through
            ' cboIndx2TimeslagtypeIndx, not the raw SelectedIndex.
            PubData.Slag.KvarterSlag(0).TimeType = cboIndx2TimeslagtypeIndx(cboTimeslagType00.SelectedIndex)
            PubData.Slag.KvarterSlag(1).TimeType = cboIndx2TimeslagtypeIndx(cboTimeslagType15.SelectedIndex)
            PubData.Slag.KvarterSlag(2).TimeType = cboIndx2TimeslagtypeIndx(cboTimeslagType30.SelectedIndex)
            PubData.Slag.KvarterSlag(3).TimeType = cboIndx2TimeslagtypeIndx(cboTimeslagType45.SelectedIndex)

            PubData.Slag.KvarterSlag(0).TimePuls = Str2Tal(txtTimeslagPuls00.Text)
            PubData.Slag.KvarterSlag(1).TimePuls = Str2Tal(txtTimeslagPuls15.Text)
            PubData.Slag.KvarterSlag(2).TimePuls = Str2Tal(txtTimeslagPuls30.Text)
            PubData.Slag.KvarterSlag(3).TimePuls = Str2Tal(txtTimeslagPuls45.Text)

            PubData.Slag.KvarterSlag(0).TimePause = Str2Tal(txtTimeslagPause00.Text)
            PubData.Slag.KvarterSlag(1).TimePause = Str2Tal(txtTimeslagPause15.Text)
            PubData.Slag.KvarterSlag(2).TimePause = Str2Tal(txtTimeslagPause30.Text)
            PubData.Slag.KvarterSlag(3).TimePause = Str2Tal(txtTimeslagPause45.Text)

            ' Each slot's function gets its name box and an output pair: element 0 comes from the
            ' Kvarter output combo and element 1 from the Time output combo. The pair is refilled
            ' before every call.
            KvFunkUdgang(0) = UdgangFraCbo(cboKvarterUdgang00)
            KvFunkUdgang(1) = UdgangFraCbo(cboTimeUdgang00)
            PubData.OpdaterFunktion("H00", txtNavn00.Text, 0, False, False, KvFunkUdgang)

            KvFunkUdgang(0) = UdgangFraCbo(cboKvarterUdgang15)
            KvFunkUdgang(1) = UdgangFraCbo(cboTimeUdgang15)
            PubData.OpdaterFunktion("H15", txtNavn15.Text, 0, False, False, KvFunkUdgang)

            KvFunkUdgang(0) = UdgangFraCbo(cboKvarterUdgang30)
            KvFunkUdgang(1) = UdgangFraCbo(cboTimeUdgang30)
            PubData.OpdaterFunktion("H30", txtNavn30.Text, 0, False, False, KvFunkUdgang)

            KvFunkUdgang(0) = UdgangFraCbo(cboKvarterUdgang45)
            KvFunkUdgang(1) = UdgangFraCbo(cboTimeUdgang45)
            PubData.OpdaterFunktion("H45", txtNavn45.Text, 0, False, False, KvFunkUdgang)

            ' ReDim to -1 leaves a zero-length array, so HSB and HSF are registered with no
            ' outputs. Their names come from resources and, unlike the four slot functions, they
            ' pass True as the fifth argument.
            ReDim KvFunkUdgang(-1)
            PubData.OpdaterFunktion("HSB", My.Resources.funknavnHSB, 0, False, True, KvFunkUdgang)
            PubData.OpdaterFunktion("HSF", My.Resources.funknavnHSF, 0, False, True, KvFunkUdgang)

            ' CInt of a Boolean in Visual Basic gives -1 for True and 0 for False, so
            ' KvarterSlagType is stored as -1 or 0.
            PubData.Slag.KvarterSlagType = CInt(Cbo2Boolean(cboKvarterslagType.Text))
            ' The field values are stored multiplied by 1000; for example, an entry of 5 is stored
            ' as 5000, the same scaling used in the GetLugeAabningstid comparison.
            PubData.Slag.PauseMlSlagSpil = Str2Tal(txtPauseMlSlagSpil.Text) * 1000
            PubData.Slag.PauseMlSpilSlag = Str2Tal(txtPauseMlSpilSlag.Text) * 1000
            PubData.Slag.LugerAabneUnderTimeslag = Cbo2Boolean(cboLugerAabneUnderTimeslag.Text)
            PubData.Slag.LugerAabenFoerSlag = Str2Tal(txtLugerAabenFoerSlag.Text) * 1000
            PubData.Slag.LugerLukEfterSlag = Str2Tal(txtLugerLukEfterSlag.Text) * 1000

            ' This walk repeats the validation walk over the same controls and names, now writing
            ' into Slagene(iSlag, iRelsPul). Because nothing changed in between, only values that
            ' passed the rules above are stored.
            For iSide = 0 To 3
                For Each Ctrl As Windows.Forms.Control In TabControl1.Controls
                    If UCase(Ctrl.Name) = "TABPAGESLAG" & Format(iSide, "00") Then

                        For iSlag = iSide * 6 To iSide * 6 + 5
                            For iRelsPul = 0 To 3
                                Dim tmpSlagcomboName As String = "CBOSLAG" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                Dim tmpSlagProgFeltbProgCB As String = "CBOSPIL" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                Dim tmpSlagProgFeltEfterCB As String = "CBOSPILEFTER" & Format(iSlag, "00") & Format(iRelsPul * 15, "00")
                                For Each CtrlSlagcombo As Windows.Forms.Control In Ctrl.Controls
                                    If UCase(CtrlSlagcombo.Name) = tmpSlagcomboName Then
                                        ' The type is stored as the raw SelectedIndex, unlike
                                        ' TimeType above, which goes through a mapping function.
                                        PubData.Slag.Slagene(iSlag, iRelsPul).Slagtype = DirectCast(CtrlSlagcombo, ComboBox).SelectedIndex
                                    End If

                                    If UCase(CtrlSlagcombo.Name) = tmpSlagProgFeltbProgCB Then
                                        Dim progarray() As String = Split(DirectCast(CtrlSlagcombo, ComboBox).Text, " ", 2)
                                        If progarray(0) = "--" Then
                                            PubData.Slag.Slagene(iSlag, iRelsPul).ProgramkodeFoer = ""
                                        Else
                                            PubData.Slag.Slagene(iSlag, iRelsPul).ProgramkodeFoer = progarray(0)
                                        End If
                                    End If

                                    If UCase(CtrlSlagcombo.Name) = tmpSlagProgFeltEfterCB Then
                                        Dim progarray() As String = Split(DirectCast(CtrlSlagcombo, ComboBox).Text, " ", 2)
                                        If progarray(0) = "--" Then
                                            PubData.Slag.Slagene(iSlag, iRelsPul).ProgramkodeEfter = ""
                                        Else
                                            PubData.Slag.Slagene(iSlag, iRelsPul).ProgramkodeEfter = progarray(0)
                                        End If
                                    End If
                                Next
                            Next
                        Next

                    End If
                Next
            Next
        Else
            ' When the feature is off, only the flag is stored, and the four slot functions plus
            ' HSB and HSF are deleted. The earlier Ringeprogram check ensures no program still
            ' refers to HSB or HSF at this point. Other fields on the form are not saved in this
            ' branch.
            PubData.Slag.TimeslagFindes = Cbo2Boolean(cboTimeslagFindes.Text)
            PubData.SletFunktion("H00")
            PubData.SletFunktion("H15")
            PubData.SletFunktion("H30")
            PubData.SletFunktion("H45")

            PubData.SletFunktion("HSB")
            PubData.SletFunktion("HSF")
        End If

        ' RegistrerRettelse runs on both branches, with PubLogonNiveau and the form caption. It is
        ' reached only after every check has passed and the data has been written.
        RegistrerRettelse(PubLogonNiveau, Me.Text)

        ' Luk form
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' DialogResult is set before Close, so the caller sees OK only when the settings were
        ' saved. Every early Exit Sub leaves the dialog open.
        Me.Close()

    End Sub
End Class
