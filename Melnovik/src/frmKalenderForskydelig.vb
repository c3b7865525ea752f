''' <summary>
''' Lets the user maintain the fixed shiftable programs in PubData.FasteForskydeligeProgrammer, each
''' with a date range, a shift choice, a time and a program code. Load copies the array into a
''' sorted list view and fills the shift and program combo boxes. Selecting a row in the list view
''' fills the edit fields through SelectedIndexChanged. OpdaterType sets the mode: "-" while
''' browsing, "A" or "M" after Add or Modify. In those two modes OK and Cancel act only on the edit.
''' Only OK in browsing mode writes the rows back to PubData and closes the dialog with OK.
''' </summary>
Public Class frmKalenderForskydelig
    ''' <summary>
    ''' Mode flag: "-" while the list is browsed, "A" while a new row is typed, "M" while the
    ''' selected row is edited; only SaetEnabled("VisListe") resets it to "-".
    ''' </summary>
    Private OpdaterType As String

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Taking focus raises Leave on the edit box that had it, so its formatting handler runs
        ' before Opdater validates the text.
        OK_Button.Select()

        ' In add or modify mode OK only commits the edit to the list and keeps the dialog open.
        If OpdaterType <> "-" Then
            Opdater()
            Return
        End If

        ' The array is rebuilt from the list rows in their sorted order; with no rows the upper
        ' bound is -1 and the array ends up empty.
        ReDim PubData.FasteForskydeligeProgrammer(livProgrammer.Items.Count - 1)
        Dim I As Integer = 0
        For Each LinjeItem As ListViewItem In livProgrammer.Items
            ' Columns are read back by position: 0 from-date, 1 to-date, 2 shift name turned back
            ' into a day count, 3 time, 4 program code; the name and duration columns are display
            ' only.
            PubData.FasteForskydeligeProgrammer(I).DatoFra = DatoVaerdi(LinjeItem.SubItems(0).Text)
            PubData.FasteForskydeligeProgrammer(I).DatoTil = DatoVaerdi(LinjeItem.SubItems(1).Text)
            PubData.FasteForskydeligeProgrammer(I).AntalDage = Forskydeligdag2Antal(LinjeItem.SubItems(2).Text)
            PubData.FasteForskydeligeProgrammer(I).Tid = TimeValue(LinjeItem.SubItems(3).Text)
            ' RelativTil is written as 0 for every row.
            PubData.FasteForskydeligeProgrammer(I).RelativTil = 0
            PubData.FasteForskydeligeProgrammer(I).Programkode = LinjeItem.SubItems(4).Text
            I += 1
        Next

        ' Logs the change under the current logon level and the form caption.
        RegistrerRettelse(PubLogonNiveau, Me.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        ' In edit mode Cancel drops the typed values instead of closing the dialog.
        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            livProgrammer.Select()
            If livProgrammer.SelectedIndices.Count > 0 Then
                Dim I As Integer = livProgrammer.SelectedIndices(0)
                ' Deselecting and reselecting the same row raises SelectedIndexChanged, which
                ' reloads the edit fields from the row and re-enables Modify and Delete after
                ' SaetEnabled has turned them off.
                livProgrammer.Items(I).Selected = False
                livProgrammer.Items(I).Selected = True
                livProgrammer.Items(I).Focused = True
                livProgrammer.Items(I).EnsureVisible()
            End If
            ' None keeps the dialog open.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmKalenderForskydelig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim I As Integer
        Dim Idx As Integer
        '-----------------Cbo fyldes komboer-----------------------

        cboForskyd.Items.Clear()
        ' Combo entries follow the ForskydeligDag array order, so index 0 is its first entry.
        If PubData.ForskydeligDag IsNot Nothing Then
            For I = PubData.ForskydeligDag.GetLowerBound(0) To PubData.ForskydeligDag.GetUpperBound(0)
                cboForskyd.Items.Add(PubData.ForskydeligDag(I).Navn)
            Next
        End If
        cboForskyd.SelectedIndex = 0


        cboProgrammer.Items.Clear()
        If PubData.Ringeprogram IsNot Nothing Then
            For I = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                ' Each entry reads "code name (duration)"; FindProgramkode, FindProgramnavn and
                ' FindProgramVarighed split this exact layout, and SelectedIndexChanged rebuilds
                ' it to show the matching entry.
                cboProgrammer.Items.Add(PubData.Ringeprogram(I).Programkode _
                                          & " " & PubData.Ringeprogram(I).Programnavn _
                                          & " (" & MSek2HmsEdit(PubData.Ringeprogram(I).Varighed) & ")")
            Next
        End If

        ' Chime programs follow the ringing programs in the same combo and differ only by their
        ' codes.
        If PubData.Klokkespil IsNot Nothing Then
            For I = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                cboProgrammer.Items.Add(PubData.Klokkespil(I).Programkode _
                                          & " " & PubData.Klokkespil(I).Programnavn _
                                          & " (" & MSek2HmsEdit(PubData.Klokkespil(I).Varighed) & ")")
            Next
        End If

        If (cboProgrammer.Items.Count > 0) Then
            cboProgrammer.SelectedIndex = 0  '-Første falder automatisk til
        End If
        '------------------Listen sættes hér------------------------
        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.AllowColumnReorder = True
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = True
        ' With a sorter set, rows are placed in sorted order as they are added, so row positions
        ' can shift after every insert.
        livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)

        livProgrammer.Columns.Add(My.Resources.kalgDatofra, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgDatotil, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgForskyd, 110, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgTidspunkt, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgm, 45, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.kalgPgmnavn, 190, HorizontalAlignment.Left)
        ' The six columns above take 555 pixels together; the last column gets the list width less
        ' 561.
        livProgrammer.Columns.Add(My.Resources.kalgVarighed, livProgrammer.Width - 561, HorizontalAlignment.Left)

        If PubData.FasteForskydeligeProgrammer IsNot Nothing Then
            For I = PubData.FasteForskydeligeProgrammer.GetLowerBound(0) To PubData.FasteForskydeligeProgrammer.GetUpperBound(0)
                '--Hvert element i array oprettes som et listview item
                Dim LinjeItem As ListViewItem = New ListViewItem(Dato2ShortDateString(PubData.FasteForskydeligeProgrammer(I).DatoFra))
                ' The row is rebuilt column by column in the order the columns were added, with
                ' Text filling column 0.
                LinjeItem.SubItems.Clear()
                '-- Dato
                LinjeItem.Text = Dato2ShortDateString(PubData.FasteForskydeligeProgrammer(I).DatoFra)
                LinjeItem.SubItems.Add(Dato2ShortDateString(PubData.FasteForskydeligeProgrammer(I).DatoTil))
                LinjeItem.SubItems.Add(Antal2Forskydeligdag(PubData.FasteForskydeligeProgrammer(I).AntalDage))
                ' TimeOfDay.ToString gives hh:mm:ss, e.g. 07:45:00.
                LinjeItem.SubItems.Add(PubData.FasteForskydeligeProgrammer(I).Tid.TimeOfDay.ToString)
                LinjeItem.SubItems.Add(PubData.FasteForskydeligeProgrammer(I).Programkode)

                ' Codes starting with "C" are looked up among the chimes and all others among the
                ' ringing programs, to fill the name and duration columns.
                If Mid(PubData.FasteForskydeligeProgrammer(I).Programkode, 1, 1) = "C" Then
                    Idx = PubData.GetKlokkespilIndex(PubData.FasteForskydeligeProgrammer(I).Programkode)
                    LinjeItem.SubItems.Add(PubData.Klokkespil(Idx).Programnavn)
                    LinjeItem.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(Idx).Varighed))
                Else
                    Idx = PubData.GetProgramIndex(PubData.FasteForskydeligeProgrammer(I).Programkode)
                    LinjeItem.SubItems.Add(PubData.Ringeprogram(Idx).Programnavn)
                    LinjeItem.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(Idx).Varighed))
                End If
                livProgrammer.Items.Add(LinjeItem)
            Next
        End If

        '-----------------Sæt datoer og andre ting

        Dim ThisYear As Int32 = Now.Year
        ' Starting values for the edit fields; they remain only when there is no row to select,
        ' since a selected row overwrites them.
        txtDatoFra.Text = Dato2ShortDateString(New Date(ThisYear, 1, 1))
        txtDatoTil.Text = Dato2ShortDateString(New Date(2050, 12, 31))

        SaetEnabled("VisListe")

        If (livProgrammer.Items.Count > 0) Then
            For I = 0 To livProgrammer.Items.Count - 1
                livProgrammer.Items.Item(I).Selected = False
            Next
            ' Selecting the first row raises SelectedIndexChanged, which fills the edit fields and
            ' enables Modify and Delete.
            livProgrammer.Items(0).Selected = True
            livProgrammer.Items(0).Focused = True
            livProgrammer.Items(0).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub
    ''' <summary>
    ''' Switches between browsing ("VisListe": list and Add live, edit fields locked) and editing
    ''' ("Opdater": only the edit fields live). Modify and Delete are off in both cases; a later row
    ''' selection turns them on again.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)
        '--------------Sæt felterne enabled eller disabled
        '--------------Når listen vises, og der ikke skal rettes i felterne
        Select Case type
            Case "VisListe"
                livProgrammer.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtDatoFra.Enabled = False
                txtDatoTil.Enabled = False
                cboForskyd.Enabled = False
                txtTid.Enabled = False
                cboProgrammer.Enabled = False
                ' Only this case resets the mode; for "Opdater" the caller sets OpdaterType
                ' afterwards.
                OpdaterType = "-"

            Case "Opdater"
                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtDatoFra.Enabled = True
                txtDatoTil.Enabled = True
                cboForskyd.Enabled = True
                txtTid.Enabled = True
                cboProgrammer.Enabled = True

        End Select
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        SaetEnabled("Opdater")
        ' The edit fields keep the values of the row last selected, or the defaults, so a new row
        ' starts as a copy to adjust.
        OpdaterType = "A"
        txtDatoFra.Select()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub livProgrammer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livProgrammer.DoubleClick
        Ret()
    End Sub
    ''' <summary>
    ''' Edits the selected row; reached from the Modify button and from a double-click on the list.
    ''' </summary>
    Public Sub Ret()
        SaetEnabled("Opdater")
        OpdaterType = "M"
        txtDatoFra.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Hvis der kun er èt item i listen, skal der stadig kunne slettes, derfor index -1 herover...
        Dim i As Integer = livProgrammer.SelectedIndices(0)
        ' Removing the selected row raises SelectedIndexChanged with no selection, which clears
        ' the edit fields.
        livProgrammer.Items.RemoveAt(i)
        ' After the last row is removed the selection moves to the new last row; otherwise the row
        ' that moved up into the freed position is selected. E.g. with three rows, deleting index
        ' 2 makes i 1, while deleting index 0 selects the old row 1, now at 0.
        If i > livProgrammer.Items.Count - 1 Then i = i - 1
        ' SaetEnabled runs before the new selection so that the SelectedIndexChanged it raises can
        ' re-enable Modify and Delete.
        SaetEnabled("VisListe")
        If i >= 0 Then
            livProgrammer.Items(i).Selected = True
            livProgrammer.Items(i).Focused = True
            livProgrammer.Items(i).EnsureVisible()
        End If
        livProgrammer.Select()
    End Sub
    ''' <summary>
    ''' Validates the edit fields, rejects a duplicate, then adds the row (mode "A") or replaces the
    ''' selected row (mode "M") and returns to browsing. A failed check puts focus on the field
    ''' concerned and leaves the form in edit mode.
    ''' </summary>
    Private Sub Opdater()
        Dim index As Integer
        Dim NytItem As ListViewItem

        ' Checks run in field order and stop at the first failure; the label text is passed so the
        ' message can name the field.
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select() : Return
        ElseIf Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select() : Return
        ElseIf Not IsValidHms(txtTid.Text, lblTidspunkt.Text) Then
            txtTid.Select() : Return
        ElseIf Not IsValidStreng(cboProgrammer.Text, 1, 100, lblProgram.Text) Then
            cboProgrammer.Select() : Return
        ElseIf DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then
            SkrivFejl(2060, "N", My.Resources.medd2060, "", "", "")
            txtDatoTil.Select() : Return
        End If

        If OpdaterType = "A" Then
            ' No row has index -2, so in add mode every row takes part in the duplicate check; in
            ' modify mode the edited row is skipped so it does not match itself.
            index = -2
        Else
            index = livProgrammer.SelectedIndices(0)
        End If

        For Each LinjeItem As ListViewItem In livProgrammer.Items
            If LinjeItem.Index <> index Then
                ' Rows count as duplicates when from-date, to-date, shift and time all match,
                ' whatever their program; the match is on the shown text, not on parsed values.
                If LinjeItem.SubItems(0).Text = txtDatoFra.Text And
                   LinjeItem.SubItems(1).Text = txtDatoTil.Text And
                   LinjeItem.SubItems(2).Text = cboForskyd.Text And
                   LinjeItem.SubItems(3).Text = txtTid.Text Then
                    SkrivFejl(2071, "N", My.Resources.medd2071, txtDatoFra.Text, "", "")
                    txtDatoFra.Select() : Return
                End If
            End If
        Next

        '----------Opdater listen
        NytItem = New ListViewItem(txtDatoFra.Text)
        ' Same column layout as the rows built in Load.
        NytItem.SubItems.Clear()
        NytItem.Text = txtDatoFra.Text
        NytItem.SubItems.Add(txtDatoTil.Text)
        NytItem.SubItems.Add(cboForskyd.Text)
        NytItem.SubItems.Add(txtTid.Text)
        ' Code, name and duration are cut back out of the combo's "code name (duration)" text.
        NytItem.SubItems.Add(FindProgramkode(cboProgrammer.Text))
        NytItem.SubItems.Add(FindProgramnavn(cboProgrammer.Text))
        NytItem.SubItems.Add(FindProgramVarighed(cboProgrammer.Text))

        ' The old row is removed and a new one added rather than edited in place, so the sorter
        ' files it at its sorted position.
        If OpdaterType = "M" Then livProgrammer.Items.RemoveAt(index)
        livProgrammer.Items.Add(NytItem)

        ' Done before selecting the new row, for the same reason as in btnDelete_Click.
        SaetEnabled("VisListe")

        ' The position is looked up again because sorting may have placed the new row anywhere.
        index = livProgrammer.Items.IndexOf(NytItem)
        livProgrammer.Items(index).Selected = True
        livProgrammer.Items(index).Focused = True
        livProgrammer.Items(index).EnsureVisible()
        livProgrammer.Select()
    End Sub
    ''' <summary>
    ''' Copies the selected row into the edit fields, or clears them when nothing is selected, and
    ''' sets Modify and Delete to match.
    ''' </summary>
    Private Sub livProgrammer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livProgrammer.SelectedIndexChanged
        If livProgrammer.SelectedIndices.Count = 0 Then
            'No selection
            txtDatoFra.Text = ""
            txtDatoTil.Text = ""
            cboForskyd.SelectedIndex = 0
            txtTid.Text = ""
            If cboProgrammer.Items.Count > 0 Then
                cboProgrammer.SelectedIndex = 0
            Else
                cboProgrammer.SelectedIndex = -1
            End If
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            ' If several rows are selected, the values of the last one remain.
            For Each index In livProgrammer.SelectedIndices
                txtDatoFra.Text = livProgrammer.Items.Item(index).SubItems(0).Text
                txtDatoTil.Text = livProgrammer.Items.Item(index).SubItems(1).Text
                cboForskyd.Text = livProgrammer.Items.Item(index).subItems(2).Text
                txtTid.Text = livProgrammer.Items.Item(index).SubItems(3).Text

                ' Rebuilds the "code name (duration)" text from columns 4 to 6 so it matches the
                ' entry text built in Load.
                cboProgrammer.Text = livProgrammer.Items.Item(index).subitems(4).text & " " & livProgrammer.Items.Item(index).subitems(5).text & " (" & livProgrammer.Items.Item(index).subitems(6).text & ")"
            Next
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

    Private Sub Pickdate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatoFra.Leave
        ' Reformats the typed date when focus leaves; OK_Button.Select relies on this before
        ' saving.
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)
    End Sub

    Private Sub PickDateTil_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatoTil.Leave
        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)
    End Sub

    Private Sub PickTime_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTid.Leave
        txtTid.Text = FormatInputHms(txtTid.Text)
    End Sub

    ''' <summary>
    ''' Returns the text before the first space, e.g. "R01 Morgen (00:05:00)" gives "R01".
    ''' </summary>
    Public Function FindProgramkode(ByVal Programnavn As String) As String
        Dim tmpString() As String
        tmpString = Split(Programnavn, " ", 2)
        Return tmpString(0)
    End Function
    ''' <summary>
    ''' Takes the part after the first space and cuts it at its last space: "R01 Morgen (00:05:00)"
    ''' gives "Morgen (00:05:00)", whose last space is at 7, giving "Morgen". A name with inner
    ''' spaces stays whole because only the last space is used.
    ''' </summary>
    Public Function FindProgramnavn(ByVal Programnavn As String) As String
        Dim tmpString() As String
        tmpString = Split(Programnavn, " ", 2)
        Dim blankpos As Integer = InStrRev(tmpString(1), " ")
        If (blankpos > 0) Then
            Return Mid(tmpString(1), 1, blankpos - 1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Starts two characters past the last space to skip "(" and leaves out the final ")": for "R01
    ''' Morgen (00:05:00)", length 21 and last space at 11, Mid from 13 for 8 characters gives
    ''' "00:05:00".
    ''' </summary>
    Public Function FindProgramVarighed(ByVal Programnavn As String) As String
        Dim blankpos As Integer = InStrRev(Programnavn, " ")
        If (blankpos > 0) Then
            Return (Mid(Programnavn, blankpos + 2, Len(Programnavn) - blankpos - 2))
        Else
            Return ""
        End If
    End Function


    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 or the Help key opens the help page for this form.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKalenderForskydelig)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Plain PrintScreen without Alt, Ctrl or Shift prints the form; any other combination is
        ' passed on.
        If e.KeyCode = Keys.PrintScreen AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Sort order for the program list view, set in Load.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        ''' <summary>
        ''' Sort mode; Compare handles only 0, which both constructors can set.
        ''' </summary>
        Private styp As Integer = 0

        Friend Sub New()
            styp = 0
        End Sub

        Friend Sub New(ByVal sortering As Integer)
            styp = sortering
        End Sub

        ''' <summary>
        ''' In mode 0 each row becomes one string joining from-date, to-date, shift day count, time
        ''' text and program code in that order, and the two strings are compared. Any other mode
        ''' leaves res at 0, so all rows compare equal.
        ''' </summary>
        Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim res As Integer
            Select Case styp
                Case 0  '-Komplet liste
                    ' Adding 400 and padding to four digits makes text order match number order
                    ' for day counts from -400 to 9599: -3 gives "0397" and 5 gives "0405", so -3
                    ' sorts first.
                    res = String.Compare((Date2Str(GenerelleFunktionerFelter.DatoVaerdi(CType(x, ListViewItem).SubItems(0).Text))) + Date2Str(GenerelleFunktionerFelter.DatoVaerdi(CType(x, ListViewItem).SubItems(1).Text)) + Format(Forskydeligdag2Antal(CType(x, ListViewItem).SubItems(2).Text) + 400, "0000") + CType(x, ListViewItem).SubItems(3).Text + CType(x, ListViewItem).SubItems(4).Text, (Date2Str(GenerelleFunktionerFelter.DatoVaerdi(CType(y, ListViewItem).SubItems(0).Text))) + Date2Str(GenerelleFunktionerFelter.DatoVaerdi(CType(y, ListViewItem).SubItems(1).Text)) + Format(Forskydeligdag2Antal(CType(y, ListViewItem).SubItems(2).Text) + 400, "0000") + CType(y, ListViewItem).SubItems(3).Text + CType(y, ListViewItem).SubItems(4).Text)
            End Select
            Return res
        End Function
    End Class
End Class
