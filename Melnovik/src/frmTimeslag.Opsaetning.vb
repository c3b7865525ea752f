' Loads the chime settings in PubData.Slag into this dialog and keeps its fields consistent while
' the user edits them. The load handler handles the four quarter positions (00, 15, 30, 45) first:
' names, output combos, counts, pulse and pause values, and hour type. It then fills the per-hour
' combos on four tab pages, six hours per page with four quarters each. Last, it calls
' OpsaetNyType or OpsaetGammelType, chosen by PubData.DataIndhold.TimeslagType, to set which
' controls are editable. In the old layout the Leave handlers copy the 15 values into the 45
' fields, which the user cannot edit there.
Imports Melnovik.GenerelleData
Imports Melnovik.GenerelleFunktionerFelter
Imports Melnovik.GenerelleFunktionerForm
Imports Melnovik.GenerelleFunktionerGrant
Imports Melnovik.GenerelleFunktionerHjaelp


Partial Public Class frmTimeslag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting the button moves focus to it, so the Leave handler of the field that had focus
    ''' runs its formatting before the dialog closes with Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.[Select]()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each combo's items are added before its Text or SelectedIndex is set, so the stored value
    ''' can match an entry. The enable/disable setup runs last, after every value is in place.
    ''' </summary>
    Private Sub frmTimeslag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim J As Integer
        Dim k As Integer
        Dim ss As String
        Dim x As String
        Dim y As String

        ' A function name that is stored as an empty string is replaced by the default name from
        ' the resources.
        txtNavn00.Text = PubData.GetFunktionsnavn("H00")
        If txtNavn00.Text = "" Then txtNavn00.Text = My.Resources.funknavnH00
        txtNavn15.Text = PubData.GetFunktionsnavn("H15")
        If txtNavn15.Text = "" Then txtNavn15.Text = My.Resources.funknavnH15
        txtNavn30.Text = PubData.GetFunktionsnavn("H30")
        If txtNavn30.Text = "" Then txtNavn30.Text = My.Resources.funknavnH30
        txtNavn45.Text = PubData.GetFunktionsnavn("H45")
        If txtNavn45.Text = "" Then txtNavn45.Text = My.Resources.funknavnH45

        ' GetFunktionsmap returns a comma-separated string: the first part is the quarter output
        ' and the second is the hour output. For example, "3,5" selects output 3 for the quarter
        ' chime and output 5 for the hour chime. The string must have at least two parts, or
        ' strArr(1) does not exist. When no hour chime is set up, every output combo starts at 0.
        If PubData.Slag.TimeslagFindes Then
            Dim strArr() As String

            strArr = Split(GenerelleData.PubData.GetFunktionsmap("H00"), ",")
            UdfyldCboUdgang(cboKvarterUdgang00, Str2Tal(strArr(0)))
            UdfyldCboUdgang(cboTimeUdgang00, Str2Tal(strArr(1)))

            strArr = Split(GenerelleData.PubData.GetFunktionsmap("H15"), ",")
            UdfyldCboUdgang(cboKvarterUdgang15, Str2Tal(strArr(0)))
            UdfyldCboUdgang(cboTimeUdgang15, Str2Tal(strArr(1)))

            strArr = Split(GenerelleData.PubData.GetFunktionsmap("H30"), ",")
            UdfyldCboUdgang(cboKvarterUdgang30, Str2Tal(strArr(0)))
            UdfyldCboUdgang(cboTimeUdgang30, Str2Tal(strArr(1)))

            strArr = Split(GenerelleData.PubData.GetFunktionsmap("H45"), ",")
            UdfyldCboUdgang(cboKvarterUdgang45, Str2Tal(strArr(0)))
            UdfyldCboUdgang(cboTimeUdgang45, Str2Tal(strArr(1)))
        Else
            UdfyldCboUdgang(cboKvarterUdgang00, 0)
            UdfyldCboUdgang(cboKvarterUdgang15, 0)
            UdfyldCboUdgang(cboKvarterUdgang30, 0)
            UdfyldCboUdgang(cboKvarterUdgang45, 0)
            UdfyldCboUdgang(cboTimeUdgang00, 0)
            UdfyldCboUdgang(cboTimeUdgang15, 0)
            UdfyldCboUdgang(cboTimeUdgang30, 0)
            UdfyldCboUdgang(cboTimeUdgang45, 0)
        End If
        ' Yes/No lists; Boolean2Cbo later picks the text that matches one of these two items.
        cboTimeslagFindes.Items.Clear()
        cboTimeslagFindes.Items.Add(My.Resources.genJa)
        cboTimeslagFindes.Items.Add(My.Resources.genNej)


        ' Each hour-type combo gets 23 entries, and combo position i shows type
        ' cboIndx2TimeslagtypeIndx(i). The list order therefore differs from the type numbers:
        ' position 0 is type 0, positions 1–20 are types 3–22, and positions 21–22 are types 1–2.
        cboTimeslagType00.Items.Clear()
        For i = 0 To 22
            cboTimeslagType00.Items.Add(Timetype2tekst(cboIndx2TimeslagtypeIndx(i)))
        Next
        cboTimeslagType15.Items.Clear()
        For i = 0 To 22
            cboTimeslagType15.Items.Add(Timetype2tekst(cboIndx2TimeslagtypeIndx(i)))
        Next
        cboTimeslagType30.Items.Clear()
        For i = 0 To 22
            cboTimeslagType30.Items.Add(Timetype2tekst(cboIndx2TimeslagtypeIndx(i)))
        Next
        cboTimeslagType45.Items.Clear()
        For i = 0 To 22
            cboTimeslagType45.Items.Add(Timetype2tekst(cboIndx2TimeslagtypeIndx(i)))
        Next
        cboKvarterslagType.Items.Clear()
        cboKvarterslagType.Items.Add(My.Resources.genJa)
        cboKvarterslagType.Items.Add(My.Resources.genNej)
        cboLugerAabneUnderTimeslag.Items.Clear()
        cboLugerAabneUnderTimeslag.Items.Add(My.Resources.genJa)
        cboLugerAabneUnderTimeslag.Items.Add(My.Resources.genNej)

        cboTimeslagFindes.Text = Boolean2Cbo(PubData.Slag.TimeslagFindes)
        ' Counts are clamped into the control's range, because setting a NumericUpDown Value
        ' outside Minimum..Maximum throws. For example, a stored count of 5 with Maximum 3 shows
        ' as 3.
        numKvarterslagAntal00.Value = Min(Max(PubData.Slag.KvarterSlag(0).KvarterAntal, CInt(numKvarterslagAntal00.Minimum)), CInt(numKvarterslagAntal00.Maximum))
        numKvarterslagAntal15.Value = Min(Max(PubData.Slag.KvarterSlag(1).KvarterAntal, CInt(numKvarterslagAntal15.Minimum)), CInt(numKvarterslagAntal15.Maximum))
        numKvarterslagAntal30.Value = Min(Max(PubData.Slag.KvarterSlag(2).KvarterAntal, CInt(numKvarterslagAntal30.Minimum)), CInt(numKvarterslagAntal30.Maximum))
        numKvarterslagAntal45.Value = Min(Max(PubData.Slag.KvarterSlag(3).KvarterAntal, CInt(numKvarterslagAntal45.Minimum)), CInt(numKvarterslagAntal45.Maximum))

        txtKvarterslagPuls00.Text = Tal2Str(PubData.Slag.KvarterSlag(0).KvarterPuls)
        txtKvarterslagPuls15.Text = Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPuls)
        txtKvarterslagPuls30.Text = Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPuls)
        txtKvarterslagPuls45.Text = Tal2Str(PubData.Slag.KvarterSlag(3).KvarterPuls)
        txtKvarterslagPause00.Text = Tal2Str(PubData.Slag.KvarterSlag(0).KvarterPause)
        txtKvarterslagPause15.Text = Tal2Str(PubData.Slag.KvarterSlag(1).KvarterPause)
        txtKvarterslagPause30.Text = Tal2Str(PubData.Slag.KvarterSlag(2).KvarterPause)
        txtKvarterslagPause45.Text = Tal2Str(PubData.Slag.KvarterSlag(3).KvarterPause)
        txtPauseMlKvarterTime00.Text = Tal2Str(PubData.Slag.KvarterSlag(0).PauseMlKvarterTime)
        txtPauseMlKvarterTime15.Text = Tal2Str(PubData.Slag.KvarterSlag(1).PauseMlKvarterTime)
        txtPauseMlKvarterTime30.Text = Tal2Str(PubData.Slag.KvarterSlag(2).PauseMlKvarterTime)
        txtPauseMlKvarterTime45.Text = Tal2Str(PubData.Slag.KvarterSlag(3).PauseMlKvarterTime)
        ' SelectedIndex is translated back from the stored type, so type 1 selects position 21 and
        ' type 7 selects position 5.
        cboTimeslagType00.SelectedIndex = TimeslagtypeIndx2cboIndx(PubData.Slag.KvarterSlag(0).TimeType)
        cboTimeslagType15.SelectedIndex = TimeslagtypeIndx2cboIndx(PubData.Slag.KvarterSlag(1).TimeType)
        cboTimeslagType30.SelectedIndex = TimeslagtypeIndx2cboIndx(PubData.Slag.KvarterSlag(2).TimeType)
        cboTimeslagType45.SelectedIndex = TimeslagtypeIndx2cboIndx(PubData.Slag.KvarterSlag(3).TimeType)

        txtTimeslagPuls00.Text = Tal2Str(PubData.Slag.KvarterSlag(0).TimePuls)
        txtTimeslagPuls15.Text = Tal2Str(PubData.Slag.KvarterSlag(1).TimePuls)
        txtTimeslagPuls30.Text = Tal2Str(PubData.Slag.KvarterSlag(2).TimePuls)
        txtTimeslagPuls45.Text = Tal2Str(PubData.Slag.KvarterSlag(3).TimePuls)
        txtTimeslagPause00.Text = Tal2Str(PubData.Slag.KvarterSlag(0).TimePause)
        txtTimeslagPause15.Text = Tal2Str(PubData.Slag.KvarterSlag(1).TimePause)
        txtTimeslagPause30.Text = Tal2Str(PubData.Slag.KvarterSlag(2).TimePause)
        txtTimeslagPause45.Text = Tal2Str(PubData.Slag.KvarterSlag(3).TimePause)

        ' Any nonzero KvarterSlagType shows as yes.
        cboKvarterslagType.Text = Boolean2Cbo(PubData.Slag.KvarterSlagType <> 0)

        ' These pauses are stored in milliseconds and shown in whole seconds. CInt rounds half to
        ' even, so 2500 ms shows as 2 and 3500 ms shows as 4.
        txtPauseMlSlagSpil.Text = Tal2Str(CInt(PubData.Slag.PauseMlSlagSpil / 1000))
        txtPauseMlSpilSlag.Text = Tal2Str(CInt(PubData.Slag.PauseMlSpilSlag / 1000))
        cboLugerAabneUnderTimeslag.Text = Boolean2Cbo(PubData.Slag.LugerAabneUnderTimeslag)
        txtLugerAabenFoerSlag.Text = Tal2Str(CInt(PubData.Slag.LugerAabenFoerSlag / 1000))
        txtLugerLukEfterSlag.Text = Tal2Str(CInt(PubData.Slag.LugerLukEfterSlag / 1000))

        ' Tab page J (TabPageSlag00–03) holds hours J*6 through J*6+5. Each hour has four quarter
        ' combos, named from the hour and the minute k*15. For example, hour 7 at quarter k=1
        ' gives CBOSLAG0715, CBOSPIL0715 and CBOSPILEFTER0715, and these are bound to Slagene(7,
        ' 1). Names are compared in upper case, so their casing in the designer does not matter.
        For J = 0 To 3
            For Each Ctl As Control In Me.TabControl1.Controls
                If UCase(Ctl.Name) = "TABPAGESLAG" & Format(J, "00") Then
                    For i = (J * 6) To (J * 6) + 5
                        For k = 0 To 3
                            ss = "CBOSLAG" & Format(i, "00") & Format(k * 15, "00")
                            x = "CBOSPIL" & Format(i, "00") & Format(k * 15, "00")
                            y = "CBOSPILEFTER" & Format(i, "00") & Format(k * 15, "00")
                            For Each subCtl As Control In Ctl.Controls
                                If UCase(subCtl.Name) = ss Then DanSlagtyper(CType(subCtl, ComboBox), PubData.Slag.Slagene(i, k).Slagtype)
                                If UCase(subCtl.Name) = x Then DanSpilnavne(CType(subCtl, ComboBox), PubData.Slag.Slagene(i, k).ProgramkodeFoer)
                                If UCase(subCtl.Name) = y Then DanSpilnavne(CType(subCtl, ComboBox), PubData.Slag.Slagene(i, k).ProgramkodeEfter)
                            Next
                        Next
                    Next
                End If
            Next
        Next J
        ' This runs after the values are loaded. In the old layout, the narrower count ranges set
        ' by OpsaetGammelType then pull any loaded count outside them back inside, because
        ' NumericUpDown adjusts Value when its range changes.
        If PubData.DataIndhold.TimeslagType Then
            OpsaetNyType()
        Else
            OpsaetGammelType()
        End If


        ' The form always opens on the general tab, with focus on the "chime exists" choice.
        TabControl1.SelectedTab = TabPageDef
        cboTimeslagFindes.Select()

    End Sub

    ''' <summary>
    ''' Maps a position in the hour-type combo to the stored type number: 0 maps to 0, 1–20 map to
    ''' 3–22, 21–22 map to 1–2, and any other position falls back to 0. For example, position 5
    ''' gives type 7 and position 21 gives type 1.
    ''' </summary>
    Public Function cboIndx2TimeslagtypeIndx(cboindx As Integer) As Integer
        If cboindx = 0 Then
            Return 0
        ElseIf cboindx >= 1 AndAlso cboindx <= 20 Then
            Return cboindx + 2
        ElseIf cboindx >= 21 AndAlso cboindx <= 22 Then
            Return cboindx - 20
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' The inverse of cboIndx2TimeslagtypeIndx. Types 0–22 round-trip exactly (type 1 to 21, type 7
    ''' to 5), and an unknown type selects position 0.
    ''' </summary>
    Public Function TimeslagtypeIndx2cboIndx(TypeIndx As Integer) As Integer
        If TypeIndx = 0 Then
            Return 0
        ElseIf TypeIndx >= 1 AndAlso TypeIndx <= 2 Then
            Return TypeIndx + 20
        ElseIf TypeIndx >= 3 AndAlso TypeIndx <= 22 Then
            Return TypeIndx - 2
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Old layout: the 00 quarter has no quarter strokes, the 15 quarter has exactly one, the 30
    ''' quarter has one or two, and the 45 quarter has one to three. The fields for the 45 quarter,
    ''' the per-quarter hour settings and the pauses between quarter and hour are disabled. Values
    ''' for the 45 quarter are instead copied from the 15 and 30 fields by the Leave handlers below.
    ''' </summary>
    Public Sub OpsaetGammelType()

        ' If Minimum is raised above the current Maximum, NumericUpDown raises Maximum to match.
        ' Minimum is therefore set before Maximum, which lets the pairs below come out as 1..1,
        ' 1..2 and 1..3.
        numKvarterslagAntal00.Maximum = 0
        numKvarterslagAntal15.Minimum = 1
        numKvarterslagAntal15.Maximum = 1
        numKvarterslagAntal30.Minimum = 1
        numKvarterslagAntal30.Maximum = 2
        numKvarterslagAntal45.Minimum = 1
        numKvarterslagAntal45.Maximum = 3

        numKvarterslagAntal00.Enabled = False
        numKvarterslagAntal45.Enabled = False
        txtKvarterslagPuls00.Enabled = False
        txtKvarterslagPause00.Enabled = False
        txtKvarterslagPuls45.Enabled = False
        txtKvarterslagPause45.Enabled = False
        txtPauseMlKvarterTime00.Enabled = False
        txtPauseMlKvarterTime15.Enabled = False
        txtPauseMlKvarterTime30.Enabled = False
        txtPauseMlKvarterTime45.Enabled = False
        cboTimeslagType00.Enabled = False
        cboTimeslagType15.Enabled = False
        cboTimeslagType30.Enabled = False
        cboTimeslagType45.Enabled = False
        txtTimeslagPuls15.Enabled = False
        txtTimeslagPuls30.Enabled = False
        txtTimeslagPuls45.Enabled = False
        txtTimeslagPause15.Enabled = False
        txtTimeslagPause30.Enabled = False
        txtTimeslagPause45.Enabled = False
        txtNavn45.Enabled = False
        cboKvarterUdgang00.Enabled = False
        cboKvarterUdgang45.Enabled = False
        cboTimeUdgang15.Enabled = False
        cboTimeUdgang30.Enabled = False
        cboTimeUdgang45.Enabled = False
        cboKvarterslagType.Enabled = False


    End Sub

    ''' <summary>
    ''' Re-enables exactly the controls that OpsaetGammelType disables. It changes only Enabled and
    ''' leaves the Minimum/Maximum ranges as they are.
    ''' </summary>
    Public Sub OpsaetNyType()
        numKvarterslagAntal00.Enabled = True
        numKvarterslagAntal45.Enabled = True
        txtKvarterslagPuls00.Enabled = True
        txtKvarterslagPause00.Enabled = True
        txtKvarterslagPuls45.Enabled = True
        txtKvarterslagPause45.Enabled = True
        txtPauseMlKvarterTime00.Enabled = True
        txtPauseMlKvarterTime15.Enabled = True
        txtPauseMlKvarterTime30.Enabled = True
        txtPauseMlKvarterTime45.Enabled = True
        cboTimeslagType00.Enabled = True
        cboTimeslagType15.Enabled = True
        cboTimeslagType30.Enabled = True
        cboTimeslagType45.Enabled = True
        txtTimeslagPuls15.Enabled = True
        txtTimeslagPuls30.Enabled = True
        txtTimeslagPuls45.Enabled = True
        txtTimeslagPause15.Enabled = True
        txtTimeslagPause30.Enabled = True
        txtTimeslagPause45.Enabled = True
        txtNavn45.Enabled = True
        cboKvarterUdgang00.Enabled = True
        cboKvarterUdgang45.Enabled = True
        cboTimeUdgang15.Enabled = True
        cboTimeUdgang30.Enabled = True
        cboTimeUdgang45.Enabled = True
        cboKvarterslagType.Enabled = True
    End Sub

    ''' <summary>
    ''' Entries 0 and 1 are always offered. Entries 2–4 are added only when the chime function is
    ''' allowed, and entry 5 also needs the new layout. The stored type is then shown by its text.
    ''' </summary>
    Public Sub DanSlagtyper(ByRef cbo As ComboBox, Slagtype As Integer)
            cbo.Items.Clear()
            cbo.Items.Add(Slagtype2cbo(0))
            cbo.Items.Add(Slagtype2cbo(1))
            If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
                cbo.Items.Add(Slagtype2cbo(2))
                cbo.Items.Add(Slagtype2cbo(3))
                cbo.Items.Add(Slagtype2cbo(4))
                If PubData.DataIndhold.TimeslagType Then cbo.Items.Add(Slagtype2cbo(5))
            End If
            cbo.Text = Slagtype2cbo(Slagtype)

    End Sub

    ''' <summary>
    ''' Without permission for the chime function the combo is hidden and left unfilled. With
    ''' permission, entry 0 is a "not used" placeholder, followed by one "code name" entry per chime
    ''' program.
    ''' </summary>
    Public Sub DanSpilnavne(ByRef cbo As ComboBox, Programkode As String)
        Dim k As Integer
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
            cbo.Visible = True
            cbo.Items.Clear()
            cbo.Items.Add("-- " & My.Resources.slagAnvendesIkke)
            If PubData.Klokkespil IsNot Nothing Then
                For k = 0 To PubData.Klokkespil.GetUpperBound(0)
                    ' Programs whose code starts with "CZ" are left out unless it starts with
                    ' "CZZ", and the test ignores case. For example, "B12" and "CZZ1" are listed,
                    ' but "CZA1" is not.
                    If (PubData.Klokkespil(k).Programkode.ToUpper.StartsWith("CZZ")) Or (Not (PubData.Klokkespil(k).Programkode.ToUpper.StartsWith("CZ"))) Then
                        cbo.Items.Add(PubData.Klokkespil(k).Programkode & " " & PubData.Klokkespil(k).Programnavn)
                    End If
                Next
            End If
            ' The shown text is rebuilt as the code plus the name looked up through
            ' GetProgramKlokkespilNavn, in the same "code name" form as the list entries. An empty
            ' code selects the placeholder.
            If Programkode <> "" Then
                cbo.Text = Programkode & " " & PubData.GetProgramKlokkespilNavn(Programkode)
            Else
                cbo.SelectedIndex = 0
            End If
        Else
            cbo.Visible = False
        End If
    End Sub
    Private Sub txtKvarterslagPuls00_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPuls00.Leave
        ' Every numeric field is normalised through FormatInputTal when focus leaves it.
        txtKvarterslagPuls00.Text = FormatInputTal(txtKvarterslagPuls00.Text, 0)
    End Sub

    Private Sub txtKvarterslagPuls15_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPuls15.Leave
        txtKvarterslagPuls15.Text = FormatInputTal(txtKvarterslagPuls15.Text, 0)
        ' In the old layout the 45 pulse field is disabled and copies the 15 value, so both
        ' quarters always hold the same number.
        If Not (PubData.DataIndhold.TimeslagType) Then
            txtKvarterslagPuls45.Text = txtKvarterslagPuls15.Text
        End If
    End Sub

    Private Sub txtKvarterslagPuls30_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPuls30.Leave
        txtKvarterslagPuls30.Text = FormatInputTal(txtKvarterslagPuls30.Text, 0)
    End Sub

    Private Sub txtKvarterslagPuls45_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPuls45.Leave
        txtKvarterslagPuls45.Text = FormatInputTal(txtKvarterslagPuls45.Text, 0)
    End Sub

    Private Sub txtKvarterslagPause00_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPause00.Leave
        txtKvarterslagPause00.Text = FormatInputTal(txtKvarterslagPause00.Text, 0)
    End Sub

    Private Sub txtKvarterslagPause15_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPause15.Leave
        txtKvarterslagPause15.Text = FormatInputTal(txtKvarterslagPause15.Text, 0)
        ' The same mirroring for the pause: in the old layout the 45 value always follows the 15
        ' value.
        If Not (PubData.DataIndhold.TimeslagType) Then
            txtKvarterslagPause45.Text = txtKvarterslagPause15.Text
        End If
    End Sub

    Private Sub txtKvarterslagPause30_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPause30.Leave
        txtKvarterslagPause30.Text = FormatInputTal(txtKvarterslagPause30.Text, 0)
    End Sub

    Private Sub txtKvarterslagPause45_Leave(sender As Object, e As EventArgs) Handles txtKvarterslagPause45.Leave
        txtKvarterslagPause45.Text = FormatInputTal(txtKvarterslagPause45.Text, 0)
    End Sub

    Private Sub txtPauseMlKvarterTime00_Leave(sender As Object, e As EventArgs) Handles txtPauseMlKvarterTime00.Leave
        txtPauseMlKvarterTime00.Text = FormatInputTal(txtPauseMlKvarterTime00.Text, 0)
    End Sub

    Private Sub txtPauseMlKvarterTime15_Leave(sender As Object, e As EventArgs) Handles txtPauseMlKvarterTime15.Leave
        txtPauseMlKvarterTime15.Text = FormatInputTal(txtPauseMlKvarterTime15.Text, 0)
    End Sub

    Private Sub txtPauseMlKvarterTime30_Leave(sender As Object, e As EventArgs) Handles txtPauseMlKvarterTime30.Leave
        txtPauseMlKvarterTime30.Text = FormatInputTal(txtPauseMlKvarterTime30.Text, 0)
    End Sub

    Private Sub txtPauseMlKvarterTime45_Leave(sender As Object, e As EventArgs) Handles txtPauseMlKvarterTime45.Leave
        txtPauseMlKvarterTime45.Text = FormatInputTal(txtPauseMlKvarterTime45.Text, 0)
    End Sub

    Private Sub txtTimeslagPuls00_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPuls00.Leave
        txtTimeslagPuls00.Text = FormatInputTal(txtTimeslagPuls00.Text, 0)
    End Sub

    Private Sub txtTimeslagPuls15_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPuls15.Leave
        txtTimeslagPuls15.Text = FormatInputTal(txtTimeslagPuls15.Text, 0)
    End Sub

    Private Sub txtTimeslagPuls30_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPuls30.Leave
        txtTimeslagPuls30.Text = FormatInputTal(txtTimeslagPuls30.Text, 0)
    End Sub

    Private Sub txtTimeslagPuls45_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPuls45.Leave
        txtTimeslagPuls45.Text = FormatInputTal(txtTimeslagPuls45.Text, 0)
    End Sub

    Private Sub txtTimeslagPause00_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPause00.Leave
        txtTimeslagPause00.Text = FormatInputTal(txtTimeslagPause00.Text, 0)
    End Sub

    Private Sub txtTimeslagPause15_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPause15.Leave
        txtTimeslagPause15.Text = FormatInputTal(txtTimeslagPause15.Text, 0)
    End Sub

    Private Sub txtTimeslagPause30_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPause30.Leave
        txtTimeslagPause30.Text = FormatInputTal(txtTimeslagPause30.Text, 0)
    End Sub

    Private Sub txtTimeslagPause45_Leave(sender As Object, e As EventArgs) Handles txtTimeslagPause45.Leave
        txtTimeslagPause45.Text = FormatInputTal(txtTimeslagPause45.Text, 0)
    End Sub

    Private Sub txtNavn00_Leave(sender As Object, e As EventArgs) Handles txtNavn00.Leave
        txtNavn00.Text = FormatInputString(txtNavn00.Text)
    End Sub

    Private Sub txtNavn15_Leave(sender As Object, e As EventArgs) Handles txtNavn15.Leave
        txtNavn15.Text = FormatInputString(txtNavn15.Text)
        ' In the old layout the 45 name field is disabled and takes the 15 name.
        If Not (PubData.DataIndhold.TimeslagType) Then
            txtNavn45.Text = txtNavn15.Text
        End If
    End Sub

    Private Sub txtNavn30_Leave(sender As Object, e As EventArgs) Handles txtNavn30.Leave
        txtNavn30.Text = FormatInputString(txtNavn30.Text)
    End Sub

    Private Sub txtNavn45_Leave(sender As Object, e As EventArgs) Handles txtNavn45.Leave
        txtNavn45.Text = FormatInputString(txtNavn45.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F1 and the Help key both open the help page for this form. Marking the key as handled
        ' keeps it from being processed further.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmTimeslag)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Only an unmodified PrintScreen prints the form. Alt, Ctrl or Shift combinations are
        ' passed on. The check is on key-up because Windows does not normally report a key-down
        ' for PrintScreen.
        If e.KeyCode = Keys.PrintScreen AndAlso Not (e.Alt) AndAlso Not (e.Control) AndAlso Not (e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub numKvarterslagAntal30_Leave(sender As Object, e As EventArgs) Handles numKvarterslagAntal30.Leave
        ' In the old layout the count for the 45 quarter follows the count for the 30 quarter. A
        ' count of 1 at the 30 quarter sets 1 at the 45 quarter, and any other count, which can
        ' only be 2 there, sets 3.
        If Not (PubData.DataIndhold.TimeslagType) Then
            If numKvarterslagAntal30.Value = 1 Then
                numKvarterslagAntal45.Value = 1
            Else
                numKvarterslagAntal45.Value = 3
            End If
        End If
    End Sub

    Private Sub cboKvarterUdgang15_Leave(sender As Object, e As EventArgs) Handles cboKvarterUdgang15.Leave
        ' In the old layout the output for the 45 quarter is disabled and copies the output chosen
        ' for the 15 quarter.
        If Not (PubData.DataIndhold.TimeslagType) Then
            cboKvarterUdgang45.Text = cboKvarterUdgang15.Text
        End If
    End Sub

    Private Sub lblPauseMlSlagSpil_Click(sender As Object, e As EventArgs) Handles lblPauseMlSlagSpil.Click

    End Sub

    Private Sub lblTimeslagFindes_Click(sender As Object, e As EventArgs) Handles lblTimeslagFindes.Click

    End Sub
End Class

Friend Class StartDateFrom

End Class
