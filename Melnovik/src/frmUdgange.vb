''' <summary>
''' Dialog for editing the output list held in PubData.HW.Udgang. Load copies that array into list
''' view rows, and Add, Modify and Delete change only those rows. The shared array is rebuilt from
''' the rows only when OK is pressed while the list is being browsed. OpdaterType holds the mode:
''' "-" while browsing, "A" while adding, "M" while modifying. While editing, OK goes through
''' Opdater to validate and commit one row, and Cancel returns to browsing instead of closing.
''' </summary>
Public Class frmUdgange

    ''' <summary>
    ''' Mode flag read by OK and Cancel; SaetEnabled("VisListe") resets it to "-", and btnAdd_Click
    ''' or Ret sets it to "A" or "M".
    ''' </summary>
    Private OpdaterType As String
#Region "Knapper"


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim itm As ListViewItem

        ' Moving focus here first lets a text box's Leave handler reformat its value before
        ' Opdater reads it.
        OK_Button.Select()
        If OpdaterType <> "-" Then
            Opdater()
        Else
            ' The array is cleared and then grown by one element per row, so with no rows it stays
            ' Nothing, which Load checks for.
            PubData.HW.Udgang = Nothing
            For Each itm In livUdgange.Items
                If PubData.HW.Udgang Is Nothing Then
                    ReDim PubData.HW.Udgang(0)
                Else
                    ReDim Preserve PubData.HW.Udgang(PubData.HW.Udgang.GetUpperBound(0) + 1)
                End If
                PubData.HW.Udgang(PubData.HW.Udgang.GetUpperBound(0)).Nr = Str2Tal(itm.SubItems(0).Text)
                PubData.HW.Udgang(PubData.HW.Udgang.GetUpperBound(0)).Navn = itm.SubItems(1).Text
                ' The type is stored as the position of the exact name among the five combo items;
                ' a name that is not found gives -1.
                PubData.HW.Udgang(PubData.HW.Udgang.GetUpperBound(0)).UdgangType = cboUdgType.FindStringExact(itm.SubItems(2).Text)
                PubData.HW.Udgang(PubData.HW.Udgang.GetUpperBound(0)).VisesIControl = Cbo2Boolean(itm.SubItems(3).Text)
            Next itm
            RegistrerRettelse(PubLogonNiveau, Me.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' During an edit this discards the typed values and returns to the list without closing the
    ''' dialog.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Dim indeks As Integer

        Cancel_Button.Select()
        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            livUdgange.Select()
            If livUdgange.SelectedIndices.Count > 0 Then
                indeks = livUdgange.SelectedIndices(0)
                ' Deselecting and then reselecting raises SelectedIndexChanged, which refills the
                ' fields from the row and overwrites the abandoned edits.
                livUdgange.Items(indeks).Selected = False
                livUdgange.Items(indeks).Selected = True
                livUdgange.Items(indeks).Focused = True
                livUdgange.Items(indeks).EnsureVisible()
            End If
            ' None keeps the dialog open after this click.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
#End Region


#Region "Load"

    Private Sub frmUdgange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim indeks As Integer

        'Mulige udgangstyper fremfinde
        cboUdgType.Items.Clear()
        ' Items 0 to 4 hold the type names, so a stored UdgangType doubles as an item index, both
        ' here and when saving.
        For indeks = 0 To 4
            cboUdgType.Items.Add(PubData.GetUdgangstypenavn(indeks))
        Next indeks

        'Ja/nej fremfinde
        cboVises.Items.Clear()
        ' "No" sits at index 0 and "Yes" at index 1; index 0 is what the fields reset to when
        ' nothing is selected.
        cboVises.Items.Add(My.Resources.genNej)
        cboVises.Items.Add(My.Resources.genJa)

        'Udgange til oversigt fremfinde
        livUdgange.Clear()
        livUdgange.View = View.Details
        livUdgange.AllowColumnReorder = True
        livUdgange.FullRowSelect = True
        livUdgange.GridLines = True
        ' The sorter is set before any rows are added, so every added row, including those from
        ' Opdater, lands in output-number order.
        livUdgange.ListViewItemSorter = New ListViewItemComparer(0)

        livUdgange.Columns.Add(My.Resources.udgNr, 40, HorizontalAlignment.Right)
        livUdgange.Columns.Add(My.Resources.udgNavn, 200, HorizontalAlignment.Left)
        livUdgange.Columns.Add(My.Resources.udgType, 100, HorizontalAlignment.Left)
        livUdgange.Columns.Add(My.Resources.udgVises, 40, HorizontalAlignment.Left)
        If PubData.HW.Udgang IsNot Nothing Then
            For indeks = PubData.HW.Udgang.GetLowerBound(0) To PubData.HW.Udgang.GetUpperBound(0)
                ' The sub-items are cleared and rebuilt so their order matches the four columns:
                ' number, name, type and shown flag.
                Dim lvi As ListViewItem = New ListViewItem(PubData.HW.Udgang(indeks).Nr)
                lvi.SubItems.Clear()
                lvi.Text() = Tal2Str(PubData.HW.Udgang(indeks).Nr)
                lvi.SubItems.Add(PubData.HW.Udgang(indeks).Navn)
                ' UdgangType is used directly as a combo item index, so it must lie between 0 and
                ' 4.
                lvi.SubItems.Add(cboUdgType.Items(PubData.HW.Udgang(indeks).UdgangType)).text
                lvi.SubItems.Add(Boolean2Cbo(PubData.HW.Udgang(indeks).VisesIControl))
                livUdgange.Items.Add(lvi)
            Next indeks
        End If
        ' Browsing mode; Modify and Delete stay disabled until the selection below raises
        ' SelectedIndexChanged.
        SaetEnabled("VisListe")
        If (livUdgange.Items.Count) > 0 Then
            For indeks = 0 To (livUdgange.Items.Count - 1)
                livUdgange.Items(indeks).Selected = False
            Next indeks
            livUdgange.Items(0).Selected = True
            livUdgange.Items(0).Focused = True
            livUdgange.Items(0).EnsureVisible()
        End If
        livUdgange.Select()
    End Sub


    ''' <summary>
    ''' Switches the controls between list browsing and field editing. Modify and Delete are off in
    ''' both modes and are enabled again only by SelectedIndexChanged. Only "VisListe" changes
    ''' OpdaterType, so callers entering "Opdater" must set the mode afterwards.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)

        Select Case type
            Case "VisListe"
                livUdgange.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtUdgangNr.Enabled = False
                txtUdgangNavn.Enabled = False
                cboUdgType.Enabled = False
                cboVises.Enabled = False
                OpdaterType = "-"
            Case "Opdater"
                livUdgange.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtUdgangNr.Enabled = True
                txtUdgangNavn.Enabled = True
                cboUdgType.Enabled = True
                cboVises.Enabled = True
        End Select
    End Sub
#End Region

#Region "Opdater"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        SaetEnabled("Opdater")
        OpdaterType = "A"
        txtUdgangNr.Select()

    End Sub


    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click

        Ret()

    End Sub


    Private Sub livUdgange_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livUdgange.DoubleClick

        Ret()

    End Sub

    ''' <summary>
    ''' Shared by the Modify button and a double click on the list; the fields already show the
    ''' selected row.
    ''' </summary>
    Sub Ret()

        SaetEnabled("Opdater")
        OpdaterType = "M"
        txtUdgangNr.Select()

    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim idx As Integer
        Dim udgangnr As String
        Dim indeks As Integer

        idx = livUdgange.SelectedIndices(0)
        udgangnr = livUdgange.Items.Item(idx).SubItems(0).Text
        ' A non-negative result is an index into PubData.Funktionsnavn for a function using this
        ' output, and an output in use cannot be deleted.
        indeks = PubData.BrugesUdgangIFunktion(udgangnr)
        If indeks >= 0 Then
            SkrivFejl(3061, "N", My.Resources.medd3061, udgangnr, PubData.Funktionsnavn(indeks).Funktion, "")
            livUdgange.Select()
            Exit Sub
        End If

        idx = livUdgange.SelectedIndices(0)
        livUdgange.Items.RemoveAt(idx)
        ' When the last row is removed, selection moves to the new last row; an emptied list gives
        ' -1 and nothing is selected.
        If idx > (livUdgange.Items.Count - 1) Then
            idx = idx - 1
        End If
        SaetEnabled("VisListe")

        If idx >= 0 Then
            livUdgange.Items.Item(idx).Selected = True
            livUdgange.Items.Item(idx).Focused = True
            livUdgange.Items.Item(idx).EnsureVisible()
        End If
        livUdgange.Select()

    End Sub


    ''' <summary>
    ''' Validates the fields and commits them as a list row, used for both adding and modifying. Any
    ''' failed check shows a message, focuses the field and stays in edit mode.
    ''' </summary>
    Sub Opdater()
        Dim idx As Integer
        Dim itm As ListViewItem
        Dim itm2 As ListViewItem
        Dim udgangnr As String
        Dim temp As Integer

        If Not IsValidTal(txtUdgangNr.Text, 0, 1, 96, lblUdgang.Text()) Then
            txtUdgangNr.Select()
            Exit Sub
        End If
        If Not IsValidStreng(txtUdgangNavn.Text, 1, 30, lblNavn.Text()) Then
            txtUdgangNavn.Select()
            Exit Sub
        End If
        If OpdaterType = "A" Then
            ' -2 matches no row index, so an added number is checked against every row, while a
            ' modified row is skipped. For example, with rows 1, 5 and 9, changing 5 to 9 hits row
            ' 9 and raises error 3060.
            idx = -2
        Else
            idx = livUdgange.SelectedIndices(0)
        End If
        For Each itm In livUdgange.Items
            If itm.Index <> idx Then
                ' The comparison is on text, which relies on the Leave formatting making equal
                ' numbers look the same.
                If itm.Text = txtUdgangNr.Text Then
                    SkrivFejl(3060, "N", My.Resources.medd3060, txtUdgangNr.Text, "", "")
                    txtUdgangNr.Select()
                    Exit Sub
                End If
            End If
        Next
        If OpdaterType = "M" Then
            idx = livUdgange.SelectedIndices(0)
            udgangnr = livUdgange.Items.Item(idx).SubItems(0).Text
            ' Renumbering an output that a function still uses is refused, just as deleting it is.
            If udgangnr <> txtUdgangNr.Text Then
                temp = PubData.BrugesUdgangIFunktion(Str2Tal(udgangnr))
                If temp >= 0 Then
                    SkrivFejl(3062, "N", My.Resources.medd3062, udgangnr, PubData.Funktionsnavn(temp).Funktion, "")
                    txtUdgangNr.Select()
                    Exit Sub
                End If
            End If
        End If

        itm2 = New ListViewItem(txtUdgangNr.Text)
        itm2.SubItems.Clear()
        itm2.Text = txtUdgangNr.Text
        itm2.SubItems.Add(txtUdgangNavn.Text)
        itm2.SubItems.Add(cboUdgType.Text)
        itm2.SubItems.Add(cboVises.Text)

        If OpdaterType = "M" Then
            ' A modify removes the old row and adds a new one, so the sorter can place the changed
            ' number correctly.
            livUdgange.Items.RemoveAt(livUdgange.SelectedIndices(0))
        End If
        livUdgange.Items.Add(itm2)

        ' Browsing mode is restored before the new row is selected, so the selection event can
        ' enable Modify and Delete again.
        SaetEnabled("VisListe")
        ' The row's position comes from IndexOf because sorting may have placed it anywhere.
        idx = livUdgange.Items.IndexOf(itm2)
        livUdgange.Items(idx).Selected = True
        livUdgange.Items(idx).Focused = True
        livUdgange.Items(idx).EnsureVisible()
        livUdgange.Select()

    End Sub

    ''' <summary>
    ''' Mirrors the selection into the edit fields; if several rows are selected, the last one's
    ''' values remain.
    ''' </summary>
    Private Sub livUdgange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livUdgange.SelectedIndexChanged

        If livUdgange.SelectedIndices.Count = 0 Then
            txtUdgangNr.Text = ""
            txtUdgangNavn.Text = ""
            cboUdgType.SelectedIndex = 0
            cboVises.SelectedIndex = 0
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            For Each indeks In livUdgange.SelectedIndices
                txtUdgangNr.Text = livUdgange.Items.Item(indeks).SubItems(0).Text
                txtUdgangNavn.Text = livUdgange.Items.Item(indeks).SubItems(1).Text
                cboUdgType.Text = livUdgange.Items.Item(indeks).SubItems(2).Text
                cboVises.Text = livUdgange.Items.Item(indeks).SubItems(3).Text
            Next indeks
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub


#End Region

#Region "Leave"
    Private Sub txtUdgangNr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUdgangNr.Leave
        ' Normalises the number on leaving the field; OK moves focus first so this runs before
        ' validation.
        txtUdgangNr.Text = FormatInputTal(txtUdgangNr.Text, 0)
    End Sub

    Private Sub txtUdgangNavn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUdgangNavn.Leave
        txtUdgangNavn.Text = FormatInputString(txtUdgangNavn.Text)
    End Sub


#End Region

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 or Help opens the help topic for this dialog.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmUdgange)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'Print skærm
        If e.KeyCode = Keys.PrintScreen AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Orders list rows by their output number.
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
        'sortering
        Friend Overloads Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = 0

            Select Case styp
                Case 0
                    ' Numbers are padded to three digits so the text comparison follows numeric
                    ' order: 9 becomes "009" and sorts before 10 as "010". Any sort type other
                    ' than 0 treats all rows as equal.
                    returnVal = String.Compare(Format(Str2Tal(CType(x, ListViewItem).SubItems(0).Text), "000"), Format(Str2Tal(CType(y, ListViewItem).SubItems(0).Text), "000"))
            End Select
            Return returnVal
        End Function 'IComparer.Compare
    End Class ' ListViewItemComparer
End Class
