''' <summary>
''' Lets the user edit a list of fixed weekly entries while the dialog is open; each entry has a
''' weekday, a time of day, a from/to day-month range and a program code, and the list is held in
''' livProgrammer. Load fills that list from PubData.FasteUgeProgrammer and fills the program combo
''' from PubData.Ringeprogram and PubData.Klokkespil. OpdaterType drives the flow. Add, Modify and
''' Copy switch the form into an edit state through SaetEnabled and set the mode. OK or Cancel then
''' either finish that edit or, back in list mode, close the dialog. The nested comparer keeps the
''' list sorted by weekday, time and date range.
''' </summary>
Public Class FrmKalenderFastUge
    ''' <summary>
    ''' Current mode. "-" means list mode and is set only by SaetEnabled("VisListe"). "A" means
    ''' adding, "M" means modifying the selected row, and "K" means copying one weekday to the next.
    ''' The button handlers read it to decide whether OK and Cancel act on an edit or on the whole
    ''' dialog.
    ''' </summary>
    Private OpdaterType As String

    ''' <summary>
    ''' OK does two different jobs. In an edit mode it validates and applies that edit and keeps the
    ''' dialog open. In list mode it commits the whole list and closes the dialog.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        OK_Button.Select()

        If OpdaterType = "K" Then
            Kopier()
        Else
            If OpdaterType <> "-" Then
                Opdater()
            Else
                ' The stored array is rebuilt from scratch with one slot per list row, so rows
                ' deleted in the dialog disappear from PubData. An empty list gives a zero-length
                ' array.
                ReDim PubData.FasteUgeProgrammer(livProgrammer.Items.Count - 1)
                Dim i As Integer = 0
                For Each j As ListViewItem In livProgrammer.Items
                    ' Each row is parsed back from its display text: the day name becomes a
                    ' number, the time text becomes a Date, and the day-month texts become
                    ' numbers. Columns 5 and 6 (name, duration) are display-only and are not
                    ' saved.
                    PubData.FasteUgeProgrammer(i).Ugedag = Ugedag2Nr(j.SubItems(0).Text)
                    PubData.FasteUgeProgrammer(i).Tid = DateAndTime.TimeValue(j.SubItems(1).Text)
                    PubData.FasteUgeProgrammer(i).MaanedDagFra = DagMaanedString2Tal(j.SubItems(2).Text)
                    PubData.FasteUgeProgrammer(i).MaanedDagTil = DagMaanedString2Tal(j.SubItems(3).Text)
                    ' RelativTil is set to 0 for every entry written from this dialog.
                    PubData.FasteUgeProgrammer(i).RelativTil = 0
                    PubData.FasteUgeProgrammer(i).Programkode = j.SubItems(4).Text
                    i += 1
                Next
                RegistrerRettelse(PubLogonNiveau, Me.Text)
                DialogResult = DialogResult.OK
                Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel in an edit mode only abandons the edit and returns to list mode without closing. In
    ''' list mode it closes the dialog with Cancel, leaving PubData untouched.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            livProgrammer.Select()
            If livProgrammer.SelectedIndices.Count > 0 Then
                Dim Ind As Integer = livProgrammer.SelectedIndices(0)
                ' Deselecting and reselecting the same row fires SelectedIndexChanged again. That
                ' reloads the edit fields from the row, discarding typed changes, and re-enables
                ' Modify/Delete, which SaetEnabled just disabled.
                livProgrammer.Items(Ind).Selected = False
                livProgrammer.Items(Ind).Selected = True
                livProgrammer.Items(Ind).Focused = True
                livProgrammer.Items(Ind).EnsureVisible()
            End If
            ' Keeps the form open, since the button click alone would otherwise be treated as a
            ' dialog result.
            DialogResult = DialogResult.None
        Else
            DialogResult = DialogResult.Cancel
            Close()
        End If
    End Sub

    Private Sub FrmKalenderFastUge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        ' The hint labels for the from/to fields follow the configured date order. Format 1 shows
        ' month before day; any other value shows day before month.
        If PubData.DatoTidFormat = 1 Then
            lblFra1.Text = My.Resources.kalgMaanedDag
            lblTil1.Text = My.Resources.kalgMaanedDag
        Else
            lblFra1.Text = My.Resources.kalgDagMaaned
            lblTil1.Text = My.Resources.kalgDagMaaned
        End If

        ' Udfyld tabel med dagnavne
        cboUgedag.Items.Clear()
        ' The weekday combo is filled in the order of PubDagnavneCurrentCulture. That order is
        ' also what the comparer and Kopier rely on, because they use positions in this list.
        For i As Integer = PubDagnavneCurrentCulture.GetLowerBound(0) To PubDagnavneCurrentCulture.GetUpperBound(0)
            cboUgedag.Items.Add(PubDagnavneCurrentCulture(i))
        Next i
        cboUgedag.SelectedIndex = 0

        ' Udfyld tabel med programmer
        cboProgrammer.Items.Clear()
        If PubData.Ringeprogram IsNot Nothing Then
            For i As Integer = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                ' Each combo entry has the form "code name (duration)". FindProgramkode,
                ' FindProgramnavn and FindProgramVarighed split this exact shape back apart, so
                ' the three must stay in step.
                cboProgrammer.Items.Add(PubData.Ringeprogram(i).Programkode & " " & PubData.Ringeprogram(i).Programnavn _
                                                                   & " (" & MSek2HmsEdit(PubData.Ringeprogram(i).Varighed) & ")")
            Next
        End If
        If PubData.Klokkespil IsNot Nothing Then
            For i As Integer = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                cboProgrammer.Items.Add(PubData.Klokkespil(i).Programkode & " " & PubData.Klokkespil(i).Programnavn _
                                                                   & " (" & MSek2HmsEdit(PubData.Klokkespil(i).Varighed) & ")")
            Next
        End If
        If cboProgrammer.Items.Count > 0 Then
            cboProgrammer.SelectedIndex = 0
        End If


        ' ListView klargøres
        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.AllowColumnReorder = True
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = True
        ' With a sorter set, every Items.Add inserts in sorted position rather than at the end.
        ' For that reason the code finds new rows with IndexOf afterwards.
        livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)
        livProgrammer.Columns.Add(My.Resources.kalgUgedag, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgTidspunkt, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgFra, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgTil, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgm, 45, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgmnavn, 190, HorizontalAlignment.Left)
        livProgrammer.Columns.Add(My.Resources.kalgVarighed, livProgrammer.Width - 381, HorizontalAlignment.Left)
        ' ListView'et udfyldes
        If PubData.FasteUgeProgrammer IsNot Nothing Then
            Dim Ind As Integer
            For i As Integer = PubData.FasteUgeProgrammer.GetLowerBound(0) To PubData.FasteUgeProgrammer.GetUpperBound(0)
                ' Every entry is shown when periods are enabled. Otherwise only entries spanning
                ' 101 to 1231 are shown, which is the same span BtnAdd fills in as 01-01 to 12-31
                ' when periods are off.
                If PubData.DataIndhold.FastUgeMedPeriode _
                    Or ((PubData.FasteUgeProgrammer(i).MaanedDagFra = 101) And (PubData.FasteUgeProgrammer(i).MaanedDagTil = 1231)) Then
                    Dim J As New ListViewItem(Tal2Str(PubData.FasteUgeProgrammer(i).Ugedag))
                    ' Text is set after clearing, so subitem 0 holds the day name and the
                    ' following Adds fill columns 1 to 6 in the order OK_Button_Click and Kopier
                    ' read them.
                    J.SubItems.Clear()
                    J.Text = PubDagnavne(PubData.FasteUgeProgrammer(i).Ugedag)
                    J.SubItems.Add(PubData.FasteUgeProgrammer(i).Tid.TimeOfDay.ToString())
                    J.SubItems.Add(MaanedDag2String(PubData.FasteUgeProgrammer(i).MaanedDagFra))
                    J.SubItems.Add(MaanedDag2String(PubData.FasteUgeProgrammer(i).MaanedDagTil))
                    J.SubItems.Add(PubData.FasteUgeProgrammer(i).Programkode)
                    ' Program codes beginning with "C" are looked up in Klokkespil and all others
                    ' in Ringeprogram, to fetch the name and duration shown in columns 5 and 6.
                    If Mid(PubData.FasteUgeProgrammer(i).Programkode, 1, 1) = "C" Then
                        Ind = PubData.GetKlokkespilIndex(PubData.FasteUgeProgrammer(i).Programkode)
                        J.SubItems.Add(PubData.Klokkespil(Ind).Programnavn)
                        J.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(Ind).Varighed))
                    Else
                        Ind = PubData.GetProgramIndex(PubData.FasteUgeProgrammer(i).Programkode)
                        J.SubItems.Add(PubData.Ringeprogram(Ind).Programnavn)
                        J.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(Ind).Varighed))
                    End If
                    livProgrammer.Items.Add(J)
                End If
            Next
        End If
        ' Called before selecting the first row, because selecting fires SelectedIndexChanged,
        ' which re-enables Modify/Delete after SaetEnabled has disabled them.
        SaetEnabled("VisListe")
        If livProgrammer.Items.Count > 0 Then
            For i As Integer = 0 To livProgrammer.Items.Count - 1
                livProgrammer.Items(i).Selected = False
            Next
            livProgrammer.Items(0).Selected = True
            livProgrammer.Items(0).Focused = True
            livProgrammer.Items(0).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Sets which controls are usable for each form state. Only "VisListe" resets OpdaterType, to
    ''' "-", so callers entering "Opdater" or "Kopier" must set the mode themselves afterwards.
    ''' </summary>
    Private Sub SaetEnabled(type As String)
        Select Case type
            Case "VisListe"
                livProgrammer.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                If livProgrammer.Items.Count > 0 Then
                    btnKopierUgedag.Enabled = True
                Else
                    btnKopierUgedag.Enabled = False
                End If
                cboUgedag.Enabled = False
                txtTid.Enabled = False
                txtFra.Enabled = False
                txtTil.Enabled = False
                cboProgrammer.Enabled = False
                OpdaterType = "-"
            Case "Opdater"
                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                btnKopierUgedag.Enabled = False
                cboUgedag.Enabled = True
                txtTid.Enabled = True
                ' The from/to fields are editable only when periods are enabled. Otherwise they
                ' keep the full-year values that BtnAdd fills in.
                If PubData.DataIndhold.FastUgeMedPeriode Then
                    txtFra.Enabled = True
                    txtTil.Enabled = True
                Else
                    txtFra.Enabled = False
                    txtTil.Enabled = False
                End If
                cboProgrammer.Enabled = True
            ' Copy mode leaves only the weekday combo enabled, since the weekday chosen there is
            ' the source day that Kopier copies to the following day.
            Case "Kopier"
                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                btnKopierUgedag.Enabled = False
                cboUgedag.Enabled = True
                txtTid.Enabled = False
                txtFra.Enabled = False
                txtTil.Enabled = False
                cboProgrammer.Enabled = False
        End Select
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Without periods the range fields are disabled, so they are prefilled with the whole year
        ' in the configured date order, for example "01" separator "01" to "31" separator "12" for
        ' day-first.
        If Not PubData.DataIndhold.FastUgeMedPeriode Then
            If PubData.DatoTidFormat = 1 Then
                txtFra.Text = "01" & PubDateSeparator & "01"
                txtTil.Text = "12" & PubDateSeparator & "31"
            Else
                txtFra.Text = "01" & PubDateSeparator & "01"
                txtTil.Text = "31" & PubDateSeparator & "12"
            End If
        End If
        SaetEnabled("Opdater")
        OpdaterType = "A"
        cboUgedag.Select()
    End Sub

    Private Sub BtnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub LivProgrammer_DoubleClick(sender As Object, e As EventArgs) Handles livProgrammer.DoubleClick
        Ret()
    End Sub

    Public Sub Ret()
        SaetEnabled("Opdater")
        OpdaterType = "M"
        cboUgedag.Select()
    End Sub

    ''' <summary>
    ''' Removes the selected row and moves the selection to the row that took its place, or to the
    ''' new last row. When the list becomes empty, Ind ends at -1 and nothing is selected.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim Ind As Integer = livProgrammer.SelectedIndices(0)
        livProgrammer.Items.RemoveAt(Ind)
        If Ind > livProgrammer.Items.Count - 1 Then Ind -= 1
        SaetEnabled("VisListe")
        If Ind >= 0 Then
            livProgrammer.Items(Ind).Selected = True
            livProgrammer.Items(Ind).Focused = True
            livProgrammer.Items(Ind).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub

    Private Sub BtnKopierUgedag_Click(sender As Object, e As EventArgs) Handles btnKopierUgedag.Click
        SaetEnabled("Kopier")
        OpdaterType = "K"
        cboUgedag.Select()
    End Sub

    ''' <summary>
    ''' Validates the edit fields in order and focuses the first invalid one. It then rejects a from
    ''' date later than the to date, so a range cannot wrap over year end, and rejects duplicates
    ''' before writing the row.
    ''' </summary>
    Private Sub Opdater()
        If Not IsValidHms(txtTid.Text, lblTidspunkt.Text) Then
            txtTid.Select()
            Return
        End If

        If Not IsValidDagMaaned(txtFra.Text, lblFra.Text) Then
            txtFra.Select()
            Return
        End If

        If Not IsValidDagMaaned(txtTil.Text, lblTil.Text) Then
            txtTil.Select()
            Return
        End If

        If Not IsValidStreng(cboProgrammer.Text, 1, 100, lblProgram.Text) Then
            cboProgrammer.Select()
            Return
        End If

        If DagMaanedString2Tal(txtFra.Text) > DagMaanedString2Tal(txtTil.Text) Then
            SkrivFejl(2230, "N", My.Resources.medd2230, "", "", "")
            Return
        End If

        Dim SelInd As Integer
        If OpdaterType = "A" Then
            ' -2 matches no row index, so in add mode every existing row takes part in the
            ' duplicate check. In modify mode the row being edited is skipped.
            SelInd = -2
        Else
            SelInd = livProgrammer.SelectedIndices(0)
        End If

        For Each J As ListViewItem In livProgrammer.Items
            If J.Index <> SelInd Then
                ' A duplicate is the same day, time, from and to text; the program is not
                ' compared. For example, two rows with Monday, 08:00:00, 01-01 and 31-12 clash
                ' even with different programs.
                If (J.SubItems(0).Text = cboUgedag.Text) And (J.SubItems(1).Text = txtTid.Text) _
                        And (J.SubItems(2).Text = txtFra.Text) And (J.SubItems(3).Text = txtTil.Text) Then
                    SkrivFejl(2231, "N", My.Resources.medd2231, "", "", "")
                    cboUgedag.Select()
                    Return
                End If
            End If
        Next

        Dim J2 As New ListViewItem(cboUgedag.Text)
        J2.SubItems.Clear()
        J2.Text = cboUgedag.Text
        J2.SubItems.Add(txtTid.Text)
        J2.SubItems.Add(txtFra.Text)
        J2.SubItems.Add(txtTil.Text)
        J2.SubItems.Add(FindProgramkode(cboProgrammer.Text))
        J2.SubItems.Add(FindProgramnavn(cboProgrammer.Text))
        J2.SubItems.Add(FindProgramVarighed(cboProgrammer.Text))

        ' Modify replaces the row by removing the old one and adding a new one. The sorter then
        ' places it by its new key, and IndexOf finds where it landed.
        If OpdaterType = "M" Then livProgrammer.Items.RemoveAt(SelInd)
        livProgrammer.Items.Add(J2)
        SaetEnabled("VisListe")
        SelInd = livProgrammer.Items.IndexOf(J2)
        livProgrammer.Items(SelInd).Selected = True
        livProgrammer.Items(SelInd).Focused = True
        livProgrammer.Items(SelInd).EnsureVisible()
        livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Copies every row of the chosen weekday to the following weekday. It first asks before
    ''' replacing rows already on that target day, then rebuilds the copies so they sort into place.
    ''' </summary>
    Public Sub Kopier()
        Dim SelInd As Integer = -1
        Dim J3 As New ListView
        Dim Dagnavn As String = cboUgedag.Text
        Dim Ok As Boolean = False
        For Ind2 As Integer = 0 To livProgrammer.Items.Count - 1
            If livProgrammer.Items(Ind2).Text = Dagnavn Then
                Ok = True
                Exit For
            End If
        Next
        If Not Ok Then
            SkrivFejl(2232, "I", My.Resources.medd2232, Dagnavn, "", "")
            cboUgedag.Select()
            Return
        End If
        Dim DagnavnNy As String
        ' The seventh combo entry wraps round to the first, so copying from the last day targets
        ' the first day of the list.
        If cboUgedag.SelectedIndex = 6 Then
            DagnavnNy = cboUgedag.Items(0)
        Else
            DagnavnNy = cboUgedag.Items(cboUgedag.SelectedIndex + 1)
        End If

        Ok = False
        For i As Integer = 0 To livProgrammer.Items.Count - 1
            If livProgrammer.Items(i).Text = DagnavnNy Then
                Ok = True
                Exit For
            End If
        Next
        If Ok Then
            If SkrivSpg(2233, "I", My.Resources.medd2233a & vbCrLf & My.Resources.medd2233b _
                        & vbCrLf & vbCrLf & My.Resources.medd2233c, MessageBoxButtons.YesNo, _
                        MessageBoxDefaultButton.Button2, DagnavnNy, "", "", 0) = DialogResult.No Then
                cboUgedag.Select()
                Return
            Else
                ' Rows are removed from the end backwards, so removing one does not shift the
                ' indexes still to be visited.
                For i As Integer = livProgrammer.Items.Count - 1 To 0 Step -1
                    If livProgrammer.Items(i).Text = DagnavnNy Then
                        livProgrammer.Items(i).Remove()
                    End If
                Next
            End If
        End If

        ' The copies are first collected in the separate ListView J3. Adding directly to
        ' livProgrammer during this loop would insert sorted rows and shift the indexes being
        ' iterated.
        For i As Integer = 0 To livProgrammer.Items.Count - 1
            If livProgrammer.Items(i).Text = Dagnavn Then
                Dim J2 As New ListViewItem(DagnavnNy)
                J2.SubItems.Clear()
                J2.Text = DagnavnNy
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(1).Text)
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(2).Text)
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(3).Text)
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(4).Text)
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(5).Text)
                J2.SubItems.Add(livProgrammer.Items(i).SubItems(6).Text)
                J3.Items.Add(J2)
            End If
        Next

        For i As Integer = 0 To J3.Items.Count - 1
            ' A ListViewItem can belong to only one ListView, so each copy held by J3 is rebuilt
            ' as a fresh item before being added. SelInd ends on the last one added.
            Dim J2 As New ListViewItem(DagnavnNy)
            J2.SubItems.Clear()
            J2.Text = DagnavnNy
            J2.SubItems.Add(J3.Items(i).SubItems(1).Text)
            J2.SubItems.Add(J3.Items(i).SubItems(2).Text)
            J2.SubItems.Add(J3.Items(i).SubItems(3).Text)
            J2.SubItems.Add(J3.Items(i).SubItems(4).Text)
            J2.SubItems.Add(J3.Items(i).SubItems(5).Text)
            J2.SubItems.Add(J3.Items(i).SubItems(6).Text)
            livProgrammer.Items.Add(J2)
            SelInd = livProgrammer.Items.IndexOf(J2)
        Next

        SaetEnabled("VisListe")
        If SelInd >= 0 Then
            livProgrammer.Items(SelInd).Selected = True
            livProgrammer.Items(SelInd).Focused = True
            livProgrammer.Items(SelInd).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Mirrors the selected row into the edit fields so that Modify starts from its values. With no
    ''' selection the fields are reset and Modify/Delete are disabled.
    ''' </summary>
    Private Sub LivUgeProgrammer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livProgrammer.SelectedIndexChanged
        If livProgrammer.SelectedIndices.Count = 0 Then
            cboUgedag.SelectedIndex = 0
            txtTid.Text = ""
            txtFra.Text = ""
            txtTil.Text = ""
            If cboProgrammer.Items.Count > 0 Then
                cboProgrammer.SelectedIndex = 0
            Else
                cboProgrammer.SelectedIndex = -1
            End If
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Return
        End If

        For Each J As Object In livProgrammer.SelectedIndices
            cboUgedag.Text = livProgrammer.Items(J).subItems(0).Text
            txtTid.Text = livProgrammer.Items(J).SubItems(1).Text
            txtFra.Text = livProgrammer.Items(J).SubItems(2).Text
            txtTil.Text = livProgrammer.Items(J).SubItems(3).Text
            ' Rebuilds the "code name (duration)" text used in the combo, so the Find helpers can
            ' later split it again in Opdater.
            cboProgrammer.Text = livProgrammer.Items(J).subitems(4).text & " " & livProgrammer.Items(J).subitems(5).text & " (" & livProgrammer.Items(J).subitems(6).text & ")"
        Next

        btnModify.Enabled = True
        btnDelete.Enabled = True
    End Sub

    ''' <summary>
    ''' The three Leave handlers normalise typed text through the shared format helpers. Opdater's
    ''' duplicate check compares text exactly, so it relies on this normalising.
    ''' </summary>
    Private Sub TxtTid_Leave(sender As Object, e As EventArgs) Handles txtTid.Leave
        txtTid.Text = FormatInputHms(txtTid.Text)
    End Sub

    Private Sub TxtFra_Leave(sender As Object, e As EventArgs) Handles txtFra.Leave
        txtFra.Text = FormatInputDagMaaned(txtFra.Text)
    End Sub

    Private Sub TxtTil_Leave(sender As Object, e As EventArgs) Handles txtTil.Leave
        txtTil.Text = FormatInputDagMaaned(txtTil.Text)
    End Sub

    ''' <summary>
    ''' Returns the text before the first space. For example, "P1 Bell (00:05:00)" gives "P1".
    ''' </summary>
    Public Function FindProgramkode(ByVal Programnavn As String) As String
        Dim ProgramInfo As String() = Split(Programnavn, " ", 2)
        Return (ProgramInfo(0))
    End Function

    ''' <summary>
    ''' Splits off the code, then cuts the rest at its last space. For example, "Bell (00:05:00)"
    ''' gives "Bell", and a name with spaces keeps them. It returns an empty string if the rest has
    ''' no space.
    ''' </summary>
    Public Function FindProgramnavn(ByVal Programnavn As String) As String
        Dim ProgramInfo As String() = Split(Programnavn, " ", 2)
        Dim Ind As Integer = InStrRev(ProgramInfo(1), " ")
        If Ind > 0 Then
            Return (Mid(ProgramInfo(1), 1, Ind - 1))
        Else
            Return ("")
        End If
    End Function

    ''' <summary>
    ''' Takes the text after the last space without its brackets. For "P1 Bell (00:05:00)" (length
    ''' 18) the last space is at 8, so Mid starts at 10 with length 18-8-2=8, giving "00:05:00".
    ''' </summary>
    Public Function FindProgramVarighed(ByVal Programnavn As String) As String
        Dim Ind As Integer = InStrRev(Programnavn, " ")
        If Ind > 0 Then
            Return (Mid(Programnavn, Ind + 2, Len(Programnavn) - Ind - 2))
        Else
            Return ("")
        End If
    End Function

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.F1) Or (e.KeyCode = Keys.Help) Then
            VisHjaelp(Me, bmHjaelp.frmKalenderFastUge)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Only a plain PrintScreen, with no Alt, Control or Shift, prints the form. Other keys are
        ' marked unhandled and pass on.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Sort order for livProgrammer. A key is built by concatenating the weekday's position in
    ''' PubDagnavneCurrentCulture, the time text and both dates passed through DagMaanedString2Tal
    ''' and Tal2MMDD, and the keys are compared as strings.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Dim styp As Integer

        Friend Sub New()
            styp = 0
        End Sub

        Friend Sub New(ByVal sortering As Integer)
            styp = sortering
        End Sub

        Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim returnVal As Integer
            ' Only sort type 0 has a rule. Any other value leaves returnVal at 0, so all items
            ' compare equal.
            Select Case styp
                Case 0
                    ' The weekday position comes first in the key. For example, a row on day index
                    ' 1 at "08:00:00" sorts before day index 2 at "06:00:00", because "1…"
                    ' precedes "2…" whatever the time.
                    returnVal = String.Compare(Array.IndexOf(PubDagnavneCurrentCulture, DirectCast(x, ListViewItem).SubItems(0).Text) & DirectCast(x, ListViewItem).SubItems(1).Text _
                                                      & Tal2MMDD(DagMaanedString2Tal(DirectCast(x, ListViewItem).SubItems(2).Text)) & Tal2MMDD(DagMaanedString2Tal(DirectCast(x, ListViewItem).SubItems(3).Text)), _
                                                      Array.IndexOf(PubDagnavneCurrentCulture, DirectCast(y, ListViewItem).SubItems(0).Text) & DirectCast(y, ListViewItem).SubItems(1).Text _
                                                      & Tal2MMDD(DagMaanedString2Tal(DirectCast(y, ListViewItem).SubItems(2).Text)) & Tal2MMDD(DagMaanedString2Tal(DirectCast(y, ListViewItem).SubItems(3).Text)))
            End Select
            Return returnVal
        End Function
    End Class

End Class
