''' <summary>
''' Edits the list of fixed-date program entries, working on a ListView copy of
''' PubData.FasteDatoProgrammer. Load fills the program combo from Ringeprogram and Klokkespil,
''' builds the list and selects its first row. SaetEnabled switches between list mode and edit mode,
''' and OpdaterType records which mode is active: "-" for the list, "A" for adding, "M" for
''' modifying. In edit mode OK commits one row through Opdater and Cancel leaves edit mode, and the
''' form stays open in both cases. In list mode OK writes every row back to the shared array and
''' closes the form.
''' </summary>
Public Class frmKalenderDato

    ''' <summary>
    ''' Holds "-" after SaetEnabled("VisListe"), "A" after BtnAdd_Click and "M" after Ret. OK and
    ''' Cancel branch on it, and Opdater uses it to choose between inserting and replacing a row.
    ''' </summary>
    Private OpdaterType As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Moving focus to the button fires the Leave handler of the text box being edited, so its
        ' text is normalised before Opdater reads it.
        OK_Button.Select()
        If OpdaterType <> "-" Then
            Opdater()
        Else
            ' The array is rebuilt with exactly one element per row. With no rows the upper bound
            ' is -1, which gives an empty array.
            ReDim PubData.FasteDatoProgrammer(livProgrammer.Items.Count - 1)
            Dim pos As Integer = 0
            ' Rows are copied in list order, which is the order kept by ListViewItemComparer.
            For Each artikel As ListViewItem In livProgrammer.Items
                PubData.FasteDatoProgrammer(pos).DatoFra = DatoVaerdi(artikel.SubItems(0).Text)
                PubData.FasteDatoProgrammer(pos).DatoTil = DatoVaerdi(artikel.SubItems(1).Text)
                PubData.FasteDatoProgrammer(pos).MaanedDag = DagMaanedString2Tal(artikel.SubItems(2).Text)
                PubData.FasteDatoProgrammer(pos).Tid = TimeValue(artikel.SubItems(3).Text)
                PubData.FasteDatoProgrammer(pos).RelativTil = 0
                ' Only the code in sub-item 4 is stored. The name and duration columns are for
                ' display and are rebuilt from the catalogs on the next Load.
                PubData.FasteDatoProgrammer(pos).Programkode = artikel.SubItems(4).Text
                pos = pos + 1
            Next
            ' Logs the change with the current logon level and the form's title before the dialog
            ' closes with OK.
            RegistrerRettelse(PubLogonNiveau, Me.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        ' In edit mode Cancel only leaves edit mode.
        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            livProgrammer.Select()
            If livProgrammer.SelectedIndices.Count > 0 Then
                Dim pos As Integer = livProgrammer.SelectedIndices(0)
                ' Deselecting and then reselecting the same row raises SelectedIndexChanged, which
                ' refills the fields with the row's stored values and discards the typed edits.
                livProgrammer.Items(pos).Selected = False
                livProgrammer.Items(pos).Selected = True
                livProgrammer.Items(pos).Focused = True
                livProgrammer.Items(pos).EnsureVisible()
            End If
            ' None keeps the dialog open.
            Me.DialogResult = DialogResult.None
        Else
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub FrmKalenderDato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        btnDelete.Text = My.Resources.btnDelete
        ' A DatoTidFormat of 1 shows month-day; any other value shows day-month. The list column
        ' header below uses the same rule.
        If PubData.DatoTidFormat = 1 Then
            lblDagMaaned.Text = My.Resources.kalgMaanedDag
        Else
            lblDagMaaned.Text = My.Resources.kalgDagMaaned
        End If

        cboProgrammer.Items.Clear()
        Dim pos As Integer
        Dim progindex As Integer
        If PubData.Ringeprogram IsNot Nothing Then
            For pos = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                ' Each combo entry has the form "code name (duration)". FindProgramkode,
                ' FindProgramnavn and FindProgramVarighed take this exact layout apart again, so
                ' both must change together.
                cboProgrammer.Items.Add(PubData.Ringeprogram(pos).Programkode + " " + PubData.Ringeprogram(pos).Programnavn + " (" + MSek2HmsEdit(PubData.Ringeprogram(pos).Varighed) + ")")
            Next
        End If
        If PubData.Klokkespil IsNot Nothing Then
            For pos = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                cboProgrammer.Items.Add(PubData.Klokkespil(pos).Programkode + " " + PubData.Klokkespil(pos).Programnavn + " (" + MSek2HmsEdit(PubData.Klokkespil(pos).Varighed) + ")")
            Next
        End If
        ' When both catalogs are empty the combo has no selection.
        If cboProgrammer.Items.Count > 0 Then cboProgrammer.SelectedIndex = 0

        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.AllowColumnReorder = True
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = True
        ' The sorter is set before any items are added, so each Add places its row in sorted
        ' order.
        livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)
        livProgrammer.Columns.Add(My.Resources.kalgDatofra, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgDatotil, 70, HorizontalAlignment.Right)
        If PubData.DatoTidFormat = 1 Then
            livProgrammer.Columns.Add(My.Resources.kalgMaanedDag, 70, HorizontalAlignment.Right)
        Else
            livProgrammer.Columns.Add(My.Resources.kalgDagMaaned, 70, HorizontalAlignment.Right)
        End If
        livProgrammer.Columns.Add(My.Resources.kalgTidspunkt, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgm, 45, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgmnavn, 190, HorizontalAlignment.Left)
        ' The last column takes the width left over. For example, with a list width of 600 it gets
        ' 600 - 515 - 36 = 49.
        livProgrammer.Columns.Add(My.Resources.kalgVarighed, livProgrammer.Width - 70 - 70 - 70 - 70 - 45 - 190 - 36, HorizontalAlignment.Left)

        If PubData.FasteDatoProgrammer IsNot Nothing Then
            For pos = PubData.FasteDatoProgrammer.GetLowerBound(0) To PubData.FasteDatoProgrammer.GetUpperBound(0)
                Dim programlinje As New ListViewItem(Dato2ShortDateString(PubData.FasteDatoProgrammer(pos).DatoFra))
                ' Clearing the sub-items and setting Text again leaves the date-from at index 0,
                ' so the Adds that follow fill indices 1 to 6 in the same layout Opdater builds.
                programlinje.SubItems.Clear()
                programlinje.Text = Dato2ShortDateString(PubData.FasteDatoProgrammer(pos).DatoFra)
                programlinje.SubItems.Add(Dato2ShortDateString(PubData.FasteDatoProgrammer(pos).DatoTil))
                programlinje.SubItems.Add(MaanedDag2String(PubData.FasteDatoProgrammer(pos).MaanedDag))
                programlinje.SubItems.Add(PubData.FasteDatoProgrammer(pos).Tid.TimeOfDay.ToString)
                programlinje.SubItems.Add(PubData.FasteDatoProgrammer(pos).Programkode)
                ' A code whose first character is "C" is looked up in Klokkespil; any other code
                ' is looked up in Ringeprogram.
                If Mid(PubData.FasteDatoProgrammer(pos).Programkode, 1, 1) = "C" Then
                    progindex = PubData.GetKlokkespilIndex(PubData.FasteDatoProgrammer(pos).Programkode)
                    programlinje.SubItems.Add(PubData.Klokkespil(progindex).Programnavn)
                    programlinje.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(progindex).Varighed))
                Else
                    progindex = PubData.GetProgramIndex(PubData.FasteDatoProgrammer(pos).Programkode)
                    programlinje.SubItems.Add(PubData.Ringeprogram(progindex).Programnavn)
                    programlinje.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(progindex).Varighed))
                End If
                livProgrammer.Items.Add(programlinje)
            Next
        End If

        ' These defaults cover 1 January of the current year to 31 December 2099. Selecting a row
        ' replaces them through SelectedIndexChanged.
        Dim aarstal As Integer = Now.Year
        txtDatofra.Text = Dato2ShortDateString(New Date(aarstal, 1, 1))
        txtDatoTil.Text = Dato2ShortDateString(New Date(2099, 12, 31))
        SaetEnabled("VisListe")
        If livProgrammer.Items.Count > 0 Then
            ' Every row is cleared first so that selecting row 0 raises SelectedIndexChanged and
            ' fills the edit fields.
            For pos = 0 To livProgrammer.Items.Count - 1
                livProgrammer.Items(pos).Selected = False
            Next
            livProgrammer.Items(0).Selected = True
            livProgrammer.Items(0).Focused = True
            livProgrammer.Items(0).EnsureVisible()
        End If
        livProgrammer.Select()


    End Sub

    ''' <summary>
    ''' "VisListe" enables the list and Add only, and resets OpdaterType to "-". Modify and Delete
    ''' are then re-enabled by SelectedIndexChanged when a row is selected. "Opdater" locks the list
    ''' and opens the fields but leaves OpdaterType unchanged, so callers set it afterwards. Any
    ''' other value changes nothing.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)
        Select Case type
            Case "VisListe"
                livProgrammer.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtDatofra.Enabled = False
                txtDatoTil.Enabled = False
                txtDagMaaned.Enabled = False
                txtTid.Enabled = False
                cboProgrammer.Enabled = False
                OpdaterType = "-"
            Case "Opdater"
                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtDatofra.Enabled = True
                txtDatoTil.Enabled = True
                txtDagMaaned.Enabled = True
                txtTid.Enabled = True
                cboProgrammer.Enabled = True
        End Select
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' OpdaterType is set after SaetEnabled and not before it; "VisListe" is the only case that
        ' resets it.
        SaetEnabled("Opdater")
        OpdaterType = "A"
        txtDatofra.Select()
    End Sub

    Private Sub BtnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub LivProgrammer_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livProgrammer.DoubleClick
        Ret()
    End Sub

    ''' <summary>
    ''' Shared by the Modify button and a double-click. The row being edited is the selected one,
    ''' whose index Opdater reads.
    ''' </summary>
    Sub Ret()
        SaetEnabled("Opdater")
        OpdaterType = "M"
        txtDatofra.Select()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The button is enabled only while a row is selected, so index 0 of SelectedIndices is
        ' present.
        Dim pos As Integer = livProgrammer.SelectedIndices(0)
        livProgrammer.Items.RemoveAt(pos)
        ' When the last row was removed, the previous row is selected instead. For example,
        ' deleting index 2 of 3 rows leaves a count of 2, so pos becomes 1. Deleting the only row
        ' gives -1, and nothing is selected.
        If pos > (livProgrammer.Items.Count - 1) Then pos = pos - 1
        SaetEnabled("VisListe")
        If pos >= 0 Then
            livProgrammer.Items(pos).Selected = True
            livProgrammer.Items(pos).Focused = True
            livProgrammer.Items(pos).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub

    Private Sub Opdater()
        ' Checks run in a fixed order. The first failure focuses its field and returns, leaving
        ' the form in edit mode.
        If IsValidDagMaaned(txtDagMaaned.Text, lblDagMaaned.Text) = False Then
            txtDagMaaned.Select()
            Exit Sub
        End If
        If IsValidHms(txtTid.Text, lblTidspunkt.Text) = False Then
            txtTid.Select()
            Exit Sub
        End If
        If IsValidStreng(cboProgrammer.Text, 1, 100, lblProgram.Text) = False Then
            cboProgrammer.Select()
            Exit Sub
        End If
        ' The dates are compared as values and not as text, so a date-to earlier than the
        ' date-from is rejected whatever the display format.
        If DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatofra.Text) Then
            SkrivFejl(2060, "N", My.Resources.medd2060, "", "", "")
            txtDatoTil.Select()
            Exit Sub
        End If
        Dim pos As Integer
        Dim opdposition As Integer
        If OpdaterType = "A" Then
            ' -2 never matches an item Index, so an added row is checked against every row. A
            ' modified row skips only itself.
            opdposition = -2
        Else
            opdposition = livProgrammer.SelectedIndices(0)
        End If
        For Each artikel As ListViewItem In livProgrammer.Items
            If artikel.Index <> opdposition Then
                ' Two rows count as duplicates when date-from, date-to, day-month and time all
                ' match as text. The program code is not part of the test.
                If (artikel.SubItems(0).Text = txtDatofra.Text) And
                        (artikel.SubItems(1).Text = txtDatoTil.Text) And
                        (artikel.SubItems(2).Text = txtDagMaaned.Text) And
                        (artikel.SubItems(3).Text = txtTid.Text) Then
                    SkrivFejl(2061, "N", My.Resources.medd2061, lblDagMaaned.Text, "", "")
                    txtDatofra.Select()
                    Exit Sub
                End If
            End If
        Next

        Dim programlinje As New ListViewItem(txtDatofra.Text)
        programlinje.SubItems.Clear()
        programlinje.Text = txtDatofra.Text
        programlinje.SubItems.Add(txtDatoTil.Text)
        programlinje.SubItems.Add(txtDagMaaned.Text)
        programlinje.SubItems.Add(txtTid.Text)
        ' The three Find functions split the combo text that was built at Load or in
        ' SelectedIndexChanged.
        programlinje.SubItems.Add(FindProgramkode(cboProgrammer.Text))
        programlinje.SubItems.Add(FindProgramnavn(cboProgrammer.Text))
        programlinje.SubItems.Add(FindProgramVarighed(cboProgrammer.Text))
        ' Modifying is done as remove plus add, and the sorter may move the new row to a different
        ' position.
        If OpdaterType = "M" Then livProgrammer.Items.RemoveAt(opdposition)
        livProgrammer.Items.Add(programlinje)

        SaetEnabled("VisListe")
        ' The row's final position is found with IndexOf because the sorted insert decides where
        ' it lands.
        pos = livProgrammer.Items.IndexOf(programlinje)
        livProgrammer.Items(pos).Selected = True
        livProgrammer.Items(pos).Focused = True
        livProgrammer.Items(pos).EnsureVisible()
        livProgrammer.Select()
    End Sub

    Private Sub LivProgrammer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livProgrammer.SelectedIndexChanged
        ' With no selection the fields are cleared and the combo falls back to its first entry, or
        ' to no entry when it is empty.
        If livProgrammer.SelectedIndices.Count = 0 Then
            txtDatofra.Text = ""
            txtDatoTil.Text = ""
            txtDagMaaned.Text = ""
            txtTid.Text = ""
            If cboProgrammer.Items.Count > 0 Then
                cboProgrammer.SelectedIndex = 0
            Else
                cboProgrammer.SelectedIndex = -1
            End If
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            ' If several rows are selected, the values of the last one remain in the fields.
            For Each artikel In livProgrammer.SelectedIndices
                txtDatofra.Text = livProgrammer.Items(artikel).SubItems(0).Text
                txtDatoTil.Text = livProgrammer.Items(artikel).SubItems(1).Text
                txtDagMaaned.Text = livProgrammer.Items(artikel).subItems(2).Text
                txtTid.Text = livProgrammer.Items(artikel).SubItems(3).Text
                ' Rebuilds the same "code name (duration)" text used at Load so that the combo
                ' shows the matching entry.
                cboProgrammer.Text = livProgrammer.Items(artikel).subitems(4).text + " " + livProgrammer.Items(artikel).subitems(5).text + " (" + livProgrammer.Items(artikel).subitems(6).text + ")"
            Next
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

    Private Sub TxtDatoFra_Leave(sender As System.Object, ByVal e As System.EventArgs) Handles txtDatofra.Leave
        ' Each Leave handler normalises the typed text when focus leaves its field, before Opdater
        ' validates and compares it.
        txtDatofra.Text = FormatInputDato(txtDatofra.Text)
    End Sub

    Private Sub TxtDatoTil_Leave(sender As System.Object, ByVal e As System.EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub TxtDagMaaned_Leave(sender As Object, e As EventArgs) Handles txtDagMaaned.Leave
        txtDagMaaned.Text = FormatInputDagMaaned(txtDagMaaned.Text)
    End Sub

    Private Sub TxtTid_Leave(sender As System.Object, ByVal e As System.EventArgs) Handles txtTid.Leave
        txtTid.Text = FormatInputHms(txtTid.Text)
    End Sub

    ''' <summary>
    ''' Returns the text before the first space. For "R1 Morning (00:05)" it returns "R1"; text with
    ''' no space is returned whole.
    ''' </summary>
    Function FindProgramkode(ByVal Programnavn As String) As String
        Dim Matchpos() As String
        Dim findstr As String
        Matchpos = Split(Programnavn, " ", 2)
        findstr = Matchpos(0)
        Return findstr
    End Function

    Function FindProgramnavn(ByVal Programnavn As String) As String
        Dim Matchpos() As String
        Dim findstr As String
        Dim matchindex As Integer
        Matchpos = Split(Programnavn, " ", 2)
        ' Takes the text after the first space, then cuts it at the last space. "Morning (00:05)"
        ' has its last space at 8, so Mid(1, 7) gives "Morning". A name that contains spaces stays
        ' whole.
        findstr = Matchpos(1)
        matchindex = InStrRev(findstr, " ")
        If matchindex > 0 Then
            Return Mid(findstr, 1, matchindex - 1)
        Else
            Return ""
        End If
    End Function

    Function FindProgramVarighed(ByVal Programnavn As String) As String
        Dim findstr As String
        Dim matchindex As Integer
        matchindex = InStrRev(Programnavn, " ")
        If matchindex > 0 Then
            ' Starting at the last space + 2 skips the space and "(", and the length leaves off
            ' ")". For "R1 Morning (00:05)" the last space is at 11, so Mid(13, 18 - 11 - 2 = 5)
            ' gives "00:05".
            findstr = Mid(Programnavn, matchindex + 2, Len(Programnavn) - matchindex - 2)
            Return findstr
        Else
            Return ""
        End If
    End Function

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 or the Help key opens the help topic for this form.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKalenderDato)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Print Screen pressed with no modifier keys prints the form through jpPrtForm. Any other
        ' key is left unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


    ''' <summary>
    ''' Sorts the rows for livProgrammer. The form uses sort type 0, and only type 0 is implemented.
    ''' </summary>
    Class ListViewItemComparer
        Implements IComparer
        Private ReadOnly styp As Integer

        Friend Sub New()
            styp = 0
        End Sub


        Friend Sub New(ByVal sortering As Integer)
            styp = sortering
        End Sub

        Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returvalue As Integer
            Select Case styp
                Case 0
                    ' The dates are parsed with DatoVaerdi and re-rendered with Date2Str, so the
                    ' order follows that form and not the displayed short-date text. The key then
                    ' adds the day-month, time and code text, so ties on date-from are broken by
                    ' date-to, then by the remaining columns.
                    returvalue = String.Compare(
                        Date2Str(DatoVaerdi(CType(x, ListViewItem).SubItems(0).Text)) +
                        Date2Str(DatoVaerdi(CType(x, ListViewItem).SubItems(1).Text)) +
                        CType(x, ListViewItem).SubItems(2).Text +
                        CType(x, ListViewItem).SubItems(3).Text +
                        CType(x, ListViewItem).SubItems(4).Text,
                        Date2Str(DatoVaerdi(CType(y, ListViewItem).SubItems(0).Text)) +
                        Date2Str(DatoVaerdi(CType(y, ListViewItem).SubItems(1).Text)) +
                        CType(y, ListViewItem).SubItems(2).Text +
                        CType(y, ListViewItem).SubItems(3).Text +
                        CType(y, ListViewItem).SubItems(4).Text)
            End Select
            ' For any sort type other than 0 the result is 0, so all rows compare as equal.
            Return returvalue
        End Function
    End Class
End Class
