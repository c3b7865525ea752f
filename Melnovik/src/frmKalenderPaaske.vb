''' <summary>
''' Maintains a list of dates, one per year: it loads them from PubData.Paaskedag when the form
''' opens and writes them back only when OK accepts the list. The form switches between a list mode
''' and an edit mode through SaetEnabled, and OpdaterType records which mode is active and whether
''' an edit adds or replaces an item. Opdater checks a typed date before it enters the list, and
''' btnBeregn appends a date that påskedag computes for the next year. OK_Button checks that the
''' years run without gaps before it copies the list back, and a custom comparer keeps the list
''' ordered by date.
''' </summary>
Public Class frmKalenderPaaske


    ''' <summary>
    ''' "-" means list mode, "A" means a new date is being added and "M" means the selected item is
    ''' being replaced. OK and Cancel test this value to decide between finishing the edit and
    ''' closing the form.
    ''' </summary>
    Private OpdaterType As String

#Region "Dynamisk Listview sortering"


    Public Class ListViewItemComparer
        Implements IComparer

        ''' <summary>
        ''' Selects the sort rule. Only 0 is handled; any other value leaves Compare returning 0, so
        ''' every pair of items counts as equal.
        ''' </summary>
        Private styp As Integer

        Friend Sub New()
            styp = 0
        End Sub

        Friend Sub New(sortering As Integer)
            styp = sortering
        End Sub


        ''' <summary>
        ''' Both item texts are parsed back to dates and rendered again with Date2Str, so the order
        ''' follows Date2Str's string rather than the displayed short date text.
        ''' </summary>
        Friend Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim d1 As String
            Dim d2 As String
            Dim returner As Integer

            Select Case styp
                Case 0
                    'Paaske
                    d1 = Date2Str(DatoVaerdi(CType(x, ListViewItem).SubItems(0).Text))
                    d2 = Date2Str(DatoVaerdi(CType(y, ListViewItem).SubItems(0).Text))
                    returner = String.Compare(d1, d2)

            End Select
            Return returner

        End Function

    End Class

#End Region

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        OK_Button.Select()

        ' While an edit is open, OK only commits it through Opdater and leaves the form open.
        If OpdaterType <> "-" Then
            Call Opdater()
        Else
            If Me.livPaaske.Items IsNot Nothing Then
                If Me.livPaaske.Items.Count > 0 Then
                    ' The first list item must not be later than the current year.
                    If DatoVaerdi(livPaaske.Items(0).Text).Year > HentNu().Year Then
                        SkrivFejl(2080, "N", My.Resources.medd2080, "", "", "")
                        Exit Sub
                    End If
                End If

            End If
            If Me.livPaaske.Items IsNot Nothing Then
                ' counter holds the previous item's year, and 0 means no previous item yet. For
                ' example, 2023 followed by 2025 fails here and reports 2024 as the missing year.
                Dim counter As Integer = 0
                For Each litm As ListViewItem In Me.livPaaske.Items
                    Dim Dato As Date = DatoVaerdi(litm.Text)
                    If counter <> 0 Then
                        If Not Dato.Year = counter + 1 Then
                            SkrivFejl(2081, "N", My.Resources.medd2081, CStr(counter + 1), "", "")
                            Exit Sub
                        End If
                    End If
                    counter = Dato.Year
                Next
            End If
            'Registrerer i arraytabel
            ReDim PubData.Paaskedag(livPaaske.Items.Count - 1)
            Dim Teller As Integer = PubData.Paaskedag.GetLowerBound(0)

            For Each item As ListViewItem In livPaaske.Items
                PubData.Paaskedag(Teller) = DatoVaerdi(item.Text)
                Teller += 1
            Next

            Call RegistrerRettelse(PubLogonNiveau, Me.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()

        ' While an edit is open, Cancel drops it and returns to list mode without closing the
        ' form.
        If OpdaterType <> "-" Then
            Call SaetEnabled("VisListe")
            Me.livPaaske.Select()
            If livPaaske.SelectedIndices.Count > 0 Then
                Dim ind As Integer = livPaaske.SelectedIndices(0)
                ' Deselecting and then reselecting the item raises SelectedIndexChanged again,
                ' which puts the item's stored text back into txtPaaskedato and throws away the
                ' typed edit.
                livPaaske.Items(ind).Selected = False
                livPaaske.Items(ind).Selected = True
                livPaaske.Items(ind).Focused = True
                livPaaske.Items(ind).EnsureVisible()
            End If
            ' None keeps the dialog open after the edit is cancelled.
            Me.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmKalenderPaaske_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.


        livPaaske.Clear()
        livPaaske.View = View.Details
        livPaaske.AllowColumnReorder = True
        livPaaske.FullRowSelect = True
        livPaaske.GridLines = True

        livPaaske.ListViewItemSorter = New ListViewItemComparer(0)

        livPaaske.Columns.Add(My.Resources.kalipDato, livPaaske.Width - 6, HorizontalAlignment.Left)
        ' Only dates between PubMinDate and PubMaxDate are shown; others are skipped. If an
        ' exception occurs, it is swallowed and the list keeps whatever was added before it.
        If Not PubData.Paaskedag Is Nothing Then
            Try
                Dim MinIndex As Integer = PubData.Paaskedag.GetLowerBound(0)
                Dim MaxIndex As Integer = PubData.Paaskedag.GetUpperBound(0)
                Dim Paaskeindeks As Integer = MinIndex
                While Paaskeindeks <= MaxIndex
                    If PubData.Paaskedag(Paaskeindeks) >= PubMinDate And PubData.Paaskedag(Paaskeindeks) <= PubMaxDate Then
                        Dim item As ListViewItem = New ListViewItem(txtPaaskedato.Text)
                        item.SubItems.Clear()
                        item.Text = Dato2ShortDateString(PubData.Paaskedag(Paaskeindeks))
                        Me.livPaaske.Items.Add(item)
                    End If
                    Paaskeindeks += 1
                End While
            Catch
            End Try
        End If
        ' This also sets OpdaterType to "-". Before this call the field is unset.
        Call SaetEnabled("VisListe")


        ' Starts with only the first item selected, so SelectedIndexChanged fills the text box and
        ' enables Modify and Delete.
        If livPaaske.Items.Count > 0 Then
            Dim ind As Integer = 0
            While ind <= livPaaske.Items.Count - 1
                livPaaske.Items(ind).Selected = False
                ind += 1
            End While
            livPaaske.Items(0).Selected = True
            livPaaske.Items(0).Focused = True
            livPaaske.Items(0).EnsureVisible()

        End If
        livPaaske.Select()
    End Sub

    Private Sub SaetEnabled(type As String)
        Select Case type
            Case "VisListe"
                livPaaske.Enabled = True
                btnAdd.Enabled = True
                ' Modify and Delete stay disabled until SelectedIndexChanged sees a selection.
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtPaaskedato.Enabled = False
                btnBeregn.Enabled = True

                ' Returning to list mode is the only place OpdaterType is reset to "-".
                OpdaterType = "-"
            Case "Opdater"

                livPaaske.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtPaaskedato.Enabled = True
                btnBeregn.Enabled = False

                txtPaaskedato.Enabled = True

        End Select
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Call SaetEnabled("Opdater")
        ' This is set after SaetEnabled because the "Opdater" case does not touch OpdaterType.
        OpdaterType = "A"
        txtPaaskedato.Select()
    End Sub

    Private Sub btnModify_Click(sender As System.Object, e As System.EventArgs) Handles btnModify.Click
        Call Ret()
    End Sub

    Private Sub livPaaske_DoubleClick(sender As System.Object, e As System.EventArgs) Handles livPaaske.DoubleClick
        Call Ret()
    End Sub

    ''' <summary>
    ''' Replacing starts with the selected item's text already in txtPaaskedato, placed there by
    ''' SelectedIndexChanged.
    ''' </summary>
    Public Sub Ret()
        Call SaetEnabled("Opdater")
        OpdaterType = "M"
        txtPaaskedato.Select()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        ' This needs a selection. The button is enabled only while SelectedIndexChanged sees one.
        Dim ind As Integer = livPaaske.SelectedIndices(0)

        livPaaske.Items.RemoveAt(ind)
        ' If the last item was removed, the selection moves to the new last item. For example,
        ' deleting index 2 of 3 items selects index 1. Deleting the only item gives -1, and
        ' nothing is selected.
        If ind > livPaaske.Items.Count - 1 Then ind = ind - 1

        Call SaetEnabled("VisListe")
        If ind >= 0 Then
            livPaaske.Items(ind).Selected = True
            livPaaske.Items(ind).Focused = True
            livPaaske.Items(ind).EnsureVisible()
        End If
        livPaaske.Select()

    End Sub

    Public Sub Opdater()

        If Not IsValidDato(txtPaaskedato.Text, lblPaaskedato.Text) Then
            txtPaaskedato.Select()
            Exit Sub
        End If
        Dim val_Dato As Date = DatoVaerdi(txtPaaskedato.Text)

        ' Only dates from March through May are accepted.
        If (val_Dato.Month < 3) Or (val_Dato.Month > 5) Then
            SkrivFejl(2082, "N", My.Resources.medd2082, "", "", "")
            txtPaaskedato.Select()
            Exit Sub
        End If

        ' DayOfWeek converts to Boolean as non-zero. Sunday is 0, so every day except Sunday is
        ' rejected.
        If val_Dato.DayOfWeek Then
            SkrivFejl(2083, "N", My.Resources.medd2083, "", "", "")
            txtPaaskedato.Select()
            Exit Sub
        End If

        Dim ind As Integer

        If OpdaterType = "A" Then
            ' -2 matches no item index, so when adding, every existing item is checked for a
            ' clash.
            ind = -2
        Else
            ind = livPaaske.SelectedIndices(0)
        End If

        ' Rejects a date that equals an existing item's text or falls in the same year as another
        ' item. The item being replaced is skipped.
        For Each item As ListViewItem In livPaaske.Items
            If Not item.Index = ind Then
                If item.Text = txtPaaskedato.Text Then
                    SkrivFejl(2084, "N", My.Resources.medd2084, txtPaaskedato.Text, "", "")
                    txtPaaskedato.Select()
                    Exit Sub
                End If
                If val_Dato.Year = DatoVaerdi(item.Text).Year Then
                    SkrivFejl(2085, "N", My.Resources.medd2085, CStr(val_Dato.Year), "", "")
                    txtPaaskedato.Select()
                    Exit Sub
                End If
            End If
        Next

        Dim NyPaaske As ListViewItem
        NyPaaske = New ListViewItem(txtPaaskedato.Text)
        NyPaaske.SubItems.Clear()

        NyPaaske.Text = Dato2ShortDateString(val_Dato)
        If OpdaterType = "M" Then
            ' In replace mode the old item is removed before the new one is added, so the year
            ' check above has already excluded it.
            livPaaske.Items.RemoveAt(livPaaske.SelectedIndices(0))
        End If


        livPaaske.Items.Add(NyPaaske)

        Call SaetEnabled("VisListe")
        ' The new item's position is looked up with IndexOf rather than assumed to be last.
        ind = livPaaske.Items.IndexOf(NyPaaske)

        livPaaske.Items(ind).Selected = True
        livPaaske.Items(ind).Focused = True
        livPaaske.Items(ind).EnsureVisible()
        livPaaske.Select()

    End Sub

    Private Sub livPaaske_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles livPaaske.SelectedIndexChanged
        If livPaaske.SelectedIndices.Count = 0 Then
            txtPaaskedato.Text = ""
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Exit Sub
        End If

        ' With several items selected, the text box ends up holding the last selected item's text.
        For Each ind As Object In livPaaske.SelectedIndices
            txtPaaskedato.Text = livPaaske.Items(ind).Text
        Next

        btnModify.Enabled = True
        btnDelete.Enabled = True
    End Sub

    ''' <summary>
    ''' Computes a Sunday in March or April from the year using the Gregorian computus steps: golden
    ''' number, epact and a Sunday term. For 2024: Gyldental 11, Mellemtal 20, Epakt first 3,
    ''' Maanekorrektion 1, Soendagstal 2517, then Epakt 19. The next step gives Mellemtal 25, and
    ''' Dato = 32 - (2542 Mod 7) = 31, which is 31 March.
    ''' </summary>
    Public Function påskedag(Aar As Integer) As Date
        Dim Måned As Integer, Dato As Integer

        Dim Gyldental As Integer
        Dim Soendagstal As Integer
        Dim Mellemtal As Integer
        Dim Epakt As Integer
        Dim Maanekorrektion As Integer

        Gyldental = Aar Mod 19 + 1
        Soendagstal = CInt(Fix(5 * Aar / 4))
        If Aar > 1699 Then
            Mellemtal = CInt(Fix(Aar / 100))
            Epakt = CInt(Fix((3 * Mellemtal - 45) / 4))
            Maanekorrektion = CInt(Fix((8 * Mellemtal - 112) / 25))
            Soendagstal = Soendagstal - 10 - Epakt
            ' Epakt is adjusted from 25 to 26 when Gyldental is above 11, and from 24 to 25
            ' always.
            Epakt = (11 * Gyldental + 19 + Maanekorrektion - Epakt) Mod 30 + 1
            If (Epakt = 25) Then
                If (Gyldental > 11) Then
                    Epakt = Epakt + 1
                End If
            End If
            If Epakt = 24 Then
                Epakt = Epakt + 1
            End If
        Else
            'Between 1583 and 1699 AD
            Epakt = (11 * Gyldental - 4) Mod 30 + 1
        End If

        ' Mellemtal counts days from 1 March. A result below 21 is moved 30 days later.
        Mellemtal = 44 - Epakt
        If Mellemtal < 21 Then
            Mellemtal = Mellemtal + 30
        End If

        ' Steps forward to the next Sunday strictly after day Mellemtal. A value above 31 rolls
        ' over into April.
        Dato = Mellemtal + 7 - (Soendagstal + Mellemtal) Mod 7
        If Dato > 31 Then
            Måned = 4
            Dato = Dato - 31
        Else
            Måned = 3
        End If
        'p.g.a. undtagelses reglen af gregrium-1
        If Aar = 1744 Then
            Dato = 29
            Måned = 3
        End If
        påskedag = New Date(Aar, Måned, Dato)
    End Function

    Private Sub txtPaaskedato_Leave(sender As System.Object, e As System.EventArgs) Handles txtPaaskedato.Leave
        ' Normalises whatever was typed when focus leaves the box, before Opdater validates it.
        txtPaaskedato.Text = FormatInputDato(txtPaaskedato.Text)
    End Sub

    Private Sub btnBeregn_Click(sender As System.Object, e As System.EventArgs) Handles btnBeregn.Click
        If Me.livPaaske.Items IsNot Nothing Then
            Dim Aar As Integer
            ' With an empty list the current year is used. Otherwise the year after the last list
            ' item is used.
            If Me.livPaaske.Items.Count = 0 Then
                Aar = HentNu().Year
            Else
                Aar = DatoVaerdi(livPaaske.Items(livPaaske.Items.Count - 1).Text).Year + 1
            End If
            ' The computed year must lie within the PubMinDate and PubMaxDate years. The new item
            ' is added without the duplicate checks that Opdater makes.
            If Aar < PubMinDate.Year Or Aar > PubMaxDate.Year Then
                SkrivFejl(2092, "N", My.Resources.medd2092, CStr(Aar), CStr(PubMinDate.Year), CStr(PubMaxDate.Year))
            Else
                Dim NyPaaske As ListViewItem
                NyPaaske = New ListViewItem(txtPaaskedato.Text)
                NyPaaske.SubItems.Clear()
                NyPaaske.Text = Dato2ShortDateString(påskedag(Aar))
                livPaaske.Items.Add(NyPaaske)
            End If

        End If
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 or the Help key opens this form's help topic.
        If (CType(e.KeyCode, System.Windows.Forms.Keys)) = System.Windows.Forms.Keys.F1 Or CType(e.KeyCode, System.Windows.Forms.Keys) = System.Windows.Forms.Keys.Help Then
            Call VisHjaelp(Me, bmHjaelp.frmKalenderPaaske)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Print Screen with no Alt, Ctrl or Shift held prints the form. Any other key is left
        ' unhandled.
        If e.KeyCode = System.Windows.Forms.Keys.Snapshot And e.Alt = 0 And e.Control = 0 And e.Shift = 0 Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
