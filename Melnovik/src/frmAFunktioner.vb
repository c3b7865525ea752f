''' <summary>
''' Lets the user add, change and delete A-functions, each a code, a name, a repetition count and up
''' to nine rows of delay, pulse, pause and output, while keeping the AK, AL, AM and AN types out of
''' reach. Load copies the global PubData arrays into the parallel TempAFunktion and
''' TempFunktionsnavn arrays and lists them, and every later edit or deletion works only on those
''' copies and the list view. OpdaterType drives a two-state form: "-" while browsing the list, "A"
''' or "M" while the fields are open for an add or a change. In an edit state OK and Cancel apply or
''' abandon that one edit instead of closing. Only OK from the list state writes the copies back to
''' PubData, drops names of vanished A-functions, recomputes durations and records the change;
''' Cancel from the list state leaves the global data as it was.
''' </summary>
Public Class frmAFunktioner

    ' ****************************************************************
    ' * Dialog hvor AFunktions-programmerne kan ændres eller slettes *
    ' ****************************************************************

    ' =================================================
    ' Der tages en kopi af data i Global strukturen til
    ' brug under ændringer i denne dialog. Ved afslutning
    ' med OK bliver indholdet kopieret tilbage
    ' i struktuen. Ved afbrydelse sker der ingen kopi
    ' =================================================
    Dim TempFunktionsnavn() As StructFunktionsnavn
    ''' <summary>
    ''' TempAFunktion and TempFunktionsnavn are parallel: index i of both describes the same
    ''' function, with its timing rows in one and its name and per-row outputs in the other. Load,
    ''' btnDelete_Click and Opdater resize or shift both together, and OK_Button_Click pairs them by
    ''' index when it pushes the data back.
    ''' </summary>
    Dim TempAFunktion() As StructAFunktion

    ' =================================================
    ' Automatisk opdatering af listview sker ved at
    ' tilføje et nyt item, eller ændre et eksisterende
    ' Denne variable angiver hvad der er blevet udført.
    ' =================================================
    Dim OpdaterType As String

    ''' <summary>
    ''' OK has two roles chosen by OpdaterType: during an add or change it only applies that edit
    ''' through Opdater and keeps the dialog open; from the list state it commits the temp data to
    ''' PubData and closes with DialogResult.OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i, j As Integer
        Dim Fundet As Boolean         ' Funktion fundet
        Dim Tmp As Integer            ' Antal sekunder

        ' =================================================
        ' Hvis fokus ikke er på liste bliver data der
        ' eventuelt er under ændring opdateret
        ' =================================================
        OK_Button.Select()
        ' =================================================
        If OpdaterType <> "-" Then
            ' Moving focus to the button first fires the Leave handler of the field being edited,
            ' so its text is normalized before Opdater validates it. Afterwards the form is back
            ' in the list state if the edit was accepted, or still in edit mode if it was refused;
            ' either way OK must be pressed again to commit.
            Opdater()
            Return
        End If

        ' =================================================
        ' Kontroller-interface slettes hvis AFunktion
        ' ikke længere findes.
        ' =================================================
        Do
            ' Each pass scans the global name table for codes starting with "A" that no longer
            ' exist in TempAFunktion. A match is removed by shifting the later entries down and
            ' shrinking the array by one, and the For is left because the bounds changed, so the
            ' Do restarts the scan. The loop ends after a pass with no removal, when i has run
            ' past the upper bound. Example: names A1, A2, B1 with only A1 in the temp array end
            ' as A1, B1.
            For i = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
                If Mid(PubData.Funktionsnavn(i).Funktion, 1, 1) = "A" Then
                    Fundet = False
                    For j = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
                        If TempAFunktion(j).Funktion = PubData.Funktionsnavn(i).Funktion Then
                            Fundet = True
                            Exit For
                        End If
                    Next
                    If Fundet = False Then
                        For j = i + 1 To PubData.Funktionsnavn.GetUpperBound(0)
                            PubData.Funktionsnavn(j - 1) = PubData.Funktionsnavn(j)
                        Next
                        ReDim Preserve PubData.Funktionsnavn(PubData.Funktionsnavn.GetUpperBound(0) - 1)
                        Exit For
                    End If
                End If
            Next
        Loop While i <= PubData.Funktionsnavn.GetUpperBound(0)

        ' =================================================
        ' Der konverteres til sekunder
        ' Dataarrayet bliver kopieret til den globale sektion
        ' Bemærk, at kun kontrol-interface opdateres i global
        ' sektion, og ikke den fysiske opbevaring af data. De
        ' gives ikke til A-funktioner. Datafilen vil først blive
        ' opdateret når der udføres "Gem" fra menuen.
        ' =================================================
        For i = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
            ' Tmp is one function's total duration: the sum of delay, pulse and pause over all its
            ' rows, times the repetition count. Example: rows (2, 1, 3) and (0, 1, 1) give 6 + 2 =
            ' 8, and 3 repetitions give 24.
            Tmp = 0
            For j = TempAFunktion(i).Slag.GetLowerBound(0) To TempAFunktion(i).Slag.GetUpperBound(0)
                Tmp = Tmp + (TempAFunktion(i).Slag(j).Forsinkelse + TempAFunktion(i).Slag(j).Puls + TempAFunktion(i).Slag(j).Pause)
            Next
            Tmp = Tmp * TempAFunktion(i).Gentagelsesantal
            Dim IsRetDag As Boolean
            ' Codes starting with "AN" are passed with IsRetDag False; every other A-code,
            ' including the hidden AK, AL and AM ones, is passed as True.
            If Mid(TempAFunktion(i).Funktion, 1, 2) = "AN" Then
                IsRetDag = False
            Else
                IsRetDag = True
            End If
            ' Name and outputs are taken from TempFunktionsnavn at the same index i, relying on
            ' the parallel-array invariant; the fourth argument is the literal False. Hidden AK to
            ' AN functions are sent too, since they stay in TempAFunktion even though the list
            ' never shows them.
            PubData.OpdaterFunktion(TempAFunktion(i).Funktion,
                                    TempFunktionsnavn(i).Navn,
                                    Tmp,
                                    False,
                                    IsRetDag,
                                    TempFunktionsnavn(i).Udgang)
        Next

        ' =================================================
        ' Som noget af en tilfældighed skal denne kopieres
        ' i en hugeop, idet det ikke er sikkert at kopien
        ' er mindre end originalen.
        ' =================================================
        ReDim PubData.AFunktion(TempAFunktion.GetUpperBound(0))
        ' ReDim without Preserve sizes the global array to exactly the temp count, whether that
        ' grew or shrank, and each element is then replaced from the temp copy, so both additions
        ' and deletions made in the dialog carry over.
        For i = 0 To TempAFunktion.GetUpperBound(0)
            PubData.AFunktion(i) = TempAFunktion(i)
        Next

        ' =================================================
        ' Klokkespil varighed beregnes, og rettelsen
        ' registreres
        ' =================================================
        PubData.BeregnKlokkespilVarigheder()
        ' Text here is the form's own caption, passed with the current logon level.
        ' BeregnKlokkespilVarigheder runs only after both PubData updates above, so it works on
        ' the edited functions.
        RegistrerRettelse(PubLogonNiveau, Text)

        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Cancel mirrors OK: in an edit state it abandons only the current add or change and returns
    ''' to the list; from the list state it closes without copying anything back, so PubData keeps
    ''' its values.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()

        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            livFunktioner.Select()
            ' Deselecting and reselecting the current row raises SelectedIndexChanged twice, first
            ' blanking the fields and then reloading them from the temp arrays, which discards
            ' what was typed during the abandoned edit. With no row selected, as after an
            ' abandoned add on an empty list, the typed text stays in the fields but they are
            ' disabled.
            If livFunktioner.SelectedIndices.Count > 0 Then
                Dim Indx As Integer = livFunktioner.SelectedIndices(0)
                livFunktioner.Items(Indx).Selected = False
                livFunktioner.Items(Indx).Selected = True
                livFunktioner.Items(Indx).Focused = True
                livFunktioner.Items(Indx).EnsureVisible()
            End If
            ' DialogResult None keeps the form open after this click.
            DialogResult = System.Windows.Forms.DialogResult.None
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets the fields, builds the temp copies and the list, then selects the first row so its
    ''' data is shown.
    ''' </summary>
    Private Sub frmFunktion_Load(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim i As Integer
        Dim Ind As Integer   ' Funktionsindex
        Dim j As Integer     ' Slagindex
        Dim Typ As String    ' Funktionens typekode

        ' =================================================
        ' Data fra afunktionerne i den globale struktur
        ' opdateres og gøres klar til senere brug. Listen
        ' over funktioner udfyldes også.
        ' =================================================
        txtFunktion.Text = ""
        txtNavn.Text = ""
        ' Ind = -1 makes SetSlag blank all nine rows and empty their output lists; j is not read
        ' on that path.
        Ind = -1
        j = 0
        SetSlag(Ind, j, txtForsink1, txtPuls1, txtPause1, cboUdgang1)
        SetSlag(Ind, j, txtForsink2, txtPuls2, txtPause2, cboUdgang2)
        SetSlag(Ind, j, txtForsink3, txtPuls3, txtPause3, cboUdgang3)
        SetSlag(Ind, j, txtForsink4, txtPuls4, txtPause4, cboUdgang4)
        SetSlag(Ind, j, txtForsink5, txtPuls5, txtPause5, cboUdgang5)
        SetSlag(Ind, j, txtForsink6, txtPuls6, txtPause6, cboUdgang6)
        SetSlag(Ind, j, txtForsink7, txtPuls7, txtPause7, cboUdgang7)
        SetSlag(Ind, j, txtForsink8, txtPuls8, txtPause8, cboUdgang8)
        SetSlag(Ind, j, txtForsink9, txtPuls9, txtPause9, cboUdgang9)

        ' =================================================
        ' Der tages en kopi af AFunktionerne samt deres
        ' navne og udgange fra den globale struktur.
        ' =================================================
        ReDim TempAFunktion(PubData.AFunktion.GetUpperBound(0))
        ReDim TempFunktionsnavn(TempAFunktion.GetUpperBound(0))

        ' For each A-function, GetFunktionIndex finds its entry in the global name table by code,
        ' and its name and outputs are stored at the same index as the function, which sets up the
        ' parallel-array invariant. Only Navn and Udgang are filled in the name copies.
        For i = 0 To PubData.AFunktion.GetUpperBound(0)
            TempAFunktion(i) = PubData.AFunktion(i)
            Ind = PubData.GetFunktionIndex(TempAFunktion(i).Funktion)
            TempFunktionsnavn(i).Navn = PubData.Funktionsnavn(Ind).Navn
            TempFunktionsnavn(i).Udgang = PubData.Funktionsnavn(Ind).Udgang
        Next

        ' =================================================
        ' Listview initialiseres.
        ' =================================================
        livFunktioner.Clear()
        livFunktioner.View = View.Details
        livFunktioner.AllowColumnReorder = True
        livFunktioner.FullRowSelect = True
        livFunktioner.GridLines = True
        ' Rows are kept sorted by the code in column 0, so new rows land in code order and list
        ' positions need not match temp-array indexes.
        livFunktioner.ListViewItemSorter = New ListViewItemComparer(0)
        livFunktioner.Columns.Add(My.Resources.afunkFunktion, 70, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.afunkNavn, 160, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.afunkUdgange, 260, HorizontalAlignment.Left)

        ' =================================================
        ' Funktioner af typen AK, AL, AM og AN vises ikke
        ' i listen.
        ' =================================================
        For i = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
            ' AK, AL, AM and AN functions are in the temp arrays like any other but get no list
            ' row, so they cannot be selected, changed or deleted here and are written back
            ' unchanged on OK.
            Typ = Mid(TempAFunktion(i).Funktion, 1, 2)
            If Typ = "AK" Or
               Typ = "AL" Or
               Typ = "AM" Or
               Typ = "AN" Then Continue For
            ' Clearing the subitems also drops the item text, so Text is set again before the name
            ' and outputs are added, keeping them at subitem indexes 1 and 2.
            Dim lvwItem As New ListViewItem(TempAFunktion(i).Funktion)
            lvwItem.SubItems.Clear()     ' Indhold slettes
            lvwItem.Text = TempAFunktion(i).Funktion
            lvwItem.SubItems.Add(TempFunktionsnavn(i).Navn)
            ' Outputs are shown as two-digit numbers joined by commas; outputs {3, 12} show as
            ' "03,12". A function without outputs shows an empty column.
            Typ = ""
            If TempFunktionsnavn(i).Udgang.Length > 0 Then Typ = Format(TempFunktionsnavn(i).Udgang(0), "00")
            For j = 1 To TempFunktionsnavn(i).Udgang.GetUpperBound(0)
                Typ &= "," & Format(TempFunktionsnavn(i).Udgang(j), "00")
            Next
            lvwItem.SubItems.Add(Typ)
            livFunktioner.Items.Add(lvwItem)
        Next

        ' =================================================
        ' Den første funktion vælges, og kontrolobjekterne
        ' er disabled
        ' =================================================
        SaetEnabled("VisListe")
        ' Every row is deselected before the first is selected, so exactly one row ends up
        ' selected and SelectedIndexChanged fills the fields from it. With an empty list the
        ' fields stay blank and only Add is enabled.
        If livFunktioner.Items.Count > 0 Then
            For j = 0 To livFunktioner.Items.Count - 1
                livFunktioner.Items(j).Selected = False
            Next
            livFunktioner.Items(0).Selected = True
            livFunktioner.Items(0).Focused = True
            livFunktioner.Items(0).EnsureVisible()
        End If
        livFunktioner.Select()

    End Sub

    ''' <summary>
    ''' Switches the form between its two states. "VisListe" also resets OpdaterType to "-", while
    ''' "Opdater" leaves it alone, so callers must set "A" or "M" first: EnableSlag reads
    ''' OpdaterType to decide whether empty output lists get a default.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)
        ' =================================================
        ' Aktiverer de forskelige kontrolelementer
        ' =================================================
        Dim Tmp As Boolean

        Select Case type
            Case "VisListe"
                OpdaterType = "-"
                livFunktioner.Enabled = True
                btnAdd.Enabled = True
                ' Modify and Delete start disabled; SelectedIndexChanged enables them once a row
                ' is selected.
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtFunktion.Enabled = False
                txtNavn.Enabled = False
                txtGentagelse.Enabled = False
                Tmp = False
                EnableSlag(Tmp, txtForsink1, txtPuls1, txtPause1, cboUdgang1)
                EnableSlag(Tmp, txtForsink2, txtPuls2, txtPause2, cboUdgang2)
                EnableSlag(Tmp, txtForsink3, txtPuls3, txtPause3, cboUdgang3)
                EnableSlag(Tmp, txtForsink4, txtPuls4, txtPause4, cboUdgang4)
                EnableSlag(Tmp, txtForsink5, txtPuls5, txtPause5, cboUdgang5)
                EnableSlag(Tmp, txtForsink6, txtPuls6, txtPause6, cboUdgang6)
                EnableSlag(Tmp, txtForsink7, txtPuls7, txtPause7, cboUdgang7)
                EnableSlag(Tmp, txtForsink8, txtPuls8, txtPause8, cboUdgang8)
                EnableSlag(Tmp, txtForsink9, txtPuls9, txtPause9, cboUdgang9)

            Case "Opdater"
                ' While editing, the list and all three buttons are off, so the only ways out are
                ' OK, which runs Opdater, and Cancel.
                livFunktioner.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtFunktion.Enabled = True
                txtNavn.Enabled = True
                txtGentagelse.Enabled = True
                Tmp = True
                EnableSlag(Tmp, txtForsink1, txtPuls1, txtPause1, cboUdgang1)
                EnableSlag(Tmp, txtForsink2, txtPuls2, txtPause2, cboUdgang2)
                EnableSlag(Tmp, txtForsink3, txtPuls3, txtPause3, cboUdgang3)
                EnableSlag(Tmp, txtForsink4, txtPuls4, txtPause4, cboUdgang4)
                EnableSlag(Tmp, txtForsink5, txtPuls5, txtPause5, cboUdgang5)
                EnableSlag(Tmp, txtForsink6, txtPuls6, txtPause6, cboUdgang6)
                EnableSlag(Tmp, txtForsink7, txtPuls7, txtPause7, cboUdgang7)
                EnableSlag(Tmp, txtForsink8, txtPuls8, txtPause8, cboUdgang8)
                EnableSlag(Tmp, txtForsink9, txtPuls9, txtPause9, cboUdgang9)
        End Select
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object,
                             ByVal e As System.EventArgs) Handles btnAdd.Click
        ' OpdaterType is set before SaetEnabled so EnableSlag fills empty output lists. The fields
        ' are not cleared, so a new function starts from the values of the row that was shown.
        OpdaterType = "A"
        SaetEnabled("Opdater")
        txtFunktion.Select()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub livFunktioner_DoubleClick(ByVal sender As Object,
                                          ByVal e As System.EventArgs) Handles livFunktioner.DoubleClick
        Ret()
    End Sub

    ''' <summary>
    ''' Shared by the Modify button and a double-click on the list; opens the fields for changing
    ''' the selected function.
    ''' </summary>
    Sub Ret()
        OpdaterType = "M"
        SaetEnabled("Opdater")
        txtFunktion.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Indx As Integer
        Dim Funk As String
        Dim Linie As Integer
        Dim Fundet As Boolean
        Dim i As Integer

        ' =================================================
        ' Slet funktion fra strukturen,hvis den ikke bruges
        ' i programmerne.
        ' Der kontrolleres kun om funktionen anvendes i 
        ' programmerne. Ligegyldig om programmet er gyldigt
        ' og aktivt.
        ' =================================================
        Indx = livFunktioner.SelectedIndices(0)
        Funk = livFunktioner.Items(Indx).SubItems(0).Text
        ' BrugesFunktionIProgram gives the index of a ring program using the code, or a negative
        ' value when none does; a used function is refused and the message names that program.
        Linie = PubData.BrugesFunktionIProgram(Funk)
        If Linie >= 0 Then
            SkrivFejl(2027,
                      "N",
                      My.Resources.medd2027,
                      Funk,
                      PubData.Ringeprogram(Linie).Programkode,
                      PubData.Ringeprogram(Linie).Programnavn)
            livFunktioner.Select()
            Exit Sub
        End If

        ' =================================================
        ' Listviewet opdateres med sletning af Funktionen
        ' =================================================
        livFunktioner.Items.RemoveAt(Indx)

        ' =================================================
        ' AFunktion slettes fra temp-datastrukturen
        ' =================================================
        Fundet = False
        ' The temp arrays are searched by code because list positions follow the sort order, not
        ' the array order.
        For i = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
            If TempAFunktion(i).Funktion = Funk Then
                Fundet = True
                Exit For
            End If
        Next

        If Fundet = True Then
            ' Later entries of both parallel arrays move down one place and both shrink by one;
            ' deleting the only function leaves empty arrays with upper bound -1.
            For Linie = i + 1 To TempAFunktion.GetUpperBound(0)
                TempAFunktion(Linie - 1) = TempAFunktion(Linie)
                TempFunktionsnavn(Linie - 1) = TempFunktionsnavn(Linie)
            Next
            ReDim Preserve TempAFunktion(TempAFunktion.GetUpperBound(0) - 1)
            ReDim Preserve TempFunktionsnavn(TempFunktionsnavn.GetUpperBound(0) - 1)
        End If

        ' =================================================
        ' Der initialiseres og vælges et nyt listeelement
        ' =================================================
        If Indx > livFunktioner.Items.Count - 1 Then Indx -= 1
        ' The same position is selected again, which now holds the next row, or the previous one
        ' when the last row was deleted; with an empty list Indx is -1 and nothing is selected.
        ' Example: with rows 0 to 4, deleting row 2 selects the former row 3, now at 2; deleting
        ' row 4 selects row 3.
        SaetEnabled("VisListe")
        If Indx >= 0 Then
            livFunktioner.Items(Indx).Selected = True
            livFunktioner.Items(Indx).Focused = True
            livFunktioner.Items(Indx).EnsureVisible()
        End If
        livFunktioner.Select()
    End Sub

    ''' <summary>
    ''' Validates the open fields and, if all pass, writes them into the temp arrays and the list,
    ''' then returns to the list state. Each failure focuses the offending field and exits, leaving
    ''' edit mode and the typed values as they are.
    ''' </summary>
    Private Sub Opdater()
        Dim Text As String
        Dim Ind, Linie As Integer
        Dim SlagIndex(0) As Integer
        Dim Funk As String
        Dim lvwItem As ListViewItem

        ' =================================================
        ' Kontroller af funktion
        ' =================================================
        If Not IsValidKode(txtFunktion.Text, 2, 4, lblFunktion.Text) Then
            txtFunktion.Select()
            Exit Sub
        End If
        ' Codes must start with "A", and the check after this one also refuses the four hidden
        ' types, so an edit can never create or rename into a code the list would not show.
        If Mid(txtFunktion.Text, 1, 1) <> "A" Then
            SkrivFejl(2020, "N", My.Resources.medd2020, txtFunktion.Text, "", "")
            txtFunktion.Select()
            Exit Sub
        End If
        If Mid(txtFunktion.Text, 1, 2) = "AK" Or
           Mid(txtFunktion.Text, 1, 2) = "AL" Or
           Mid(txtFunktion.Text, 1, 2) = "AM" Or
           Mid(txtFunktion.Text, 1, 2) = "AN" Then
            SkrivFejl(2021, "N", My.Resources.medd2021, txtFunktion.Text, "", "")
            txtFunktion.Select()
            Exit Sub
        End If

        ' =================================================
        ' Navn, gentagelse og slagdata testes
        ' =================================================
        If Not IsValidStreng(txtNavn.Text, 1, 20, lblNavn.Text) Then
            txtNavn.Select()
            Exit Sub
        End If

        If Not IsValidTal(txtGentagelse.Text, 0, 1, 9999, lblGentagelse.Text) Then
            txtGentagelse.Select()
            Exit Sub
        End If
        ' Rows are checked from 1 to 9 and the first bad one stops the save; a row with all three
        ' boxes empty passes here and is later dropped by GetSlag.
        If Not TestSlag(txtForsink1, txtPuls1, txtPause1, cboUdgang1) Then Exit Sub
        If Not TestSlag(txtForsink2, txtPuls2, txtPause2, cboUdgang2) Then Exit Sub
        If Not TestSlag(txtForsink3, txtPuls3, txtPause3, cboUdgang3) Then Exit Sub
        If Not TestSlag(txtForsink4, txtPuls4, txtPause4, cboUdgang4) Then Exit Sub
        If Not TestSlag(txtForsink5, txtPuls5, txtPause5, cboUdgang5) Then Exit Sub
        If Not TestSlag(txtForsink6, txtPuls6, txtPause6, cboUdgang6) Then Exit Sub
        If Not TestSlag(txtForsink7, txtPuls7, txtPause7, cboUdgang7) Then Exit Sub
        If Not TestSlag(txtForsink8, txtPuls8, txtPause8, cboUdgang8) Then Exit Sub
        If Not TestSlag(txtForsink9, txtPuls9, txtPause9, cboUdgang9) Then Exit Sub

        ' =================================================
        ' Test af duplikat funktion, men kun hvis funktionen
        ' er anderledes for modifikation, eller der er tale
        ' om en ny funktion.
        ' =================================================
        If OpdaterType = "A" Then
            Ind = -2
        Else
            Ind = livFunktioner.SelectedIndices(0)
        End If
        For Each lvwItem In livFunktioner.Items
            If lvwItem.Index <> Ind Then
                If lvwItem.Text = txtFunktion.Text Then
                    SkrivFejl(2022,
                               "N",
                               My.Resources.medd2022,
                               txtFunktion.Text,
                               "",
                               "")
                    txtFunktion.Select()
                    Exit Sub
                End If
            End If
        Next

        ' =================================================
        ' Hvis der er tale om ændring af en funktion, skal
        ' den oprindelige kontrolleres under BrugesFunktionIProgram,
        ' i modsat fald kan den brydes ved at ændre navnet.
        ' =================================================
        If OpdaterType = "M" Then
            Ind = livFunktioner.SelectedIndices(0)
            Funk = livFunktioner.Items(Ind).SubItems(0).Text
            If Funk <> txtFunktion.Text Then
                Linie = PubData.BrugesFunktionIProgram(Funk)
                If Linie >= 0 Then
                    SkrivFejl(2029,
                               "N",
                               My.Resources.medd2029,
                               Funk,
                               PubData.Ringeprogram(Linie).Programkode,
                               PubData.Ringeprogram(Linie).Programnavn)
                    txtFunktion.Select()
                    Exit Sub
                End If
            End If
        End If

        ' =================================================
        ' Hvis der er tale om en tilføgelse til datastrukturen
        ' skal denne udvides. Brugen at listviewet som index
        ' giver ikke det nye totale antal funktioner
        ' =================================================
        If OpdaterType = "A" Then
            ' The arrays are Nothing only when never allocated. Both grow by one together,
            ' TempFunktionsnavn being sized from the new upper bound of TempAFunktion, and Ind
            ' becomes that new last index.
            If TempAFunktion Is Nothing Then
                ReDim TempAFunktion(0)
                ReDim TempFunktionsnavn(0)
            Else
                ReDim Preserve TempAFunktion(TempAFunktion.GetUpperBound(0) + 1)
                ReDim Preserve TempFunktionsnavn(TempAFunktion.GetUpperBound(0))
            End If
            Ind = TempAFunktion.GetUpperBound(0)
        Else
            ' In change mode the temp index is found from the old code of the selected row, since
            ' sorting and hidden functions make list positions differ from array positions.
            Ind = livFunktioner.SelectedIndices(0)
            Funk = livFunktioner.Items(Ind).SubItems(0).Text
            For Ind = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
                If TempAFunktion(Ind).Funktion = Funk Then Exit For
            Next
        End If

        ' =================================================
        ' Der lægges data ind i temp-datastrukturen
        ' Data der er sammenkædede i aflæses noget mere
        ' kompliceret
        ' =================================================
        TempAFunktion(Ind).Funktion = txtFunktion.Text
        TempFunktionsnavn(Ind).Navn = txtNavn.Text
        TempAFunktion(Ind).Gentagelsesantal = Str2Tal(txtGentagelse.Text)
        Linie = -1
        ' Slag and Udgang start as empty arrays with upper bound -1. Linie is the running last
        ' index, which GetSlag advances by reference for each kept row.
        ReDim TempAFunktion(Ind).Slag(Linie)
        ReDim TempFunktionsnavn(Ind).Udgang(Linie)

        ' Blank or all-zero rows are skipped, so kept rows are packed together: if rows 1 and 3
        ' are filled and row 2 is empty, Slag gets indexes 0 and 1, and row 3's data shows in row
        ' 2 the next time the function is displayed. Afterwards Linie is the last kept index, or
        ' -1 when no row was kept.
        GetSlag(Ind, Linie, txtForsink1.Text, txtPuls1.Text, txtPause1.Text, cboUdgang1.Text)
        GetSlag(Ind, Linie, txtForsink2.Text, txtPuls2.Text, txtPause2.Text, cboUdgang2.Text)
        GetSlag(Ind, Linie, txtForsink3.Text, txtPuls3.Text, txtPause3.Text, cboUdgang3.Text)
        GetSlag(Ind, Linie, txtForsink4.Text, txtPuls4.Text, txtPause4.Text, cboUdgang4.Text)
        GetSlag(Ind, Linie, txtForsink5.Text, txtPuls5.Text, txtPause5.Text, cboUdgang5.Text)
        GetSlag(Ind, Linie, txtForsink6.Text, txtPuls6.Text, txtPause6.Text, cboUdgang6.Text)
        GetSlag(Ind, Linie, txtForsink7.Text, txtPuls7.Text, txtPause7.Text, cboUdgang7.Text)
        GetSlag(Ind, Linie, txtForsink8.Text, txtPuls8.Text, txtPause8.Text, cboUdgang8.Text)
        GetSlag(Ind, Linie, txtForsink9.Text, txtPuls9.Text, txtPause9.Text, cboUdgang9.Text)

        ' =================================================
        ' Der opdateres et nyt element til listviewet. En
        ' ændring af en eksisterende bliver opdateret ved
        ' at slette det gamle element og tilføje et nyt.
        ' Elementerne i listview bliver sorteret automatisk.
        ' =================================================
        lvwItem = New ListViewItem(txtFunktion.Text)
        lvwItem.SubItems.Clear()     ' Indhold slettes
        lvwItem.Text = txtFunktion.Text
        lvwItem.SubItems.Add(txtNavn.Text)
        Text = ""
        If TempFunktionsnavn(Ind).Udgang.Length > 0 Then Text = Format(TempFunktionsnavn(Ind).Udgang(0), "00")
        For Linie = 1 To TempFunktionsnavn(Ind).Udgang.GetUpperBound(0)
            Text &= "," & Format(TempFunktionsnavn(Ind).Udgang(Linie), "00")
        Next

        lvwItem.SubItems.Add(Text)
        ' All field values are already stored before the old row is removed, which matters because
        ' removing the selected row clears the selection and SelectedIndexChanged then blanks the
        ' fields. The item is re-added rather than edited in place so the sorter puts it in code
        ' order.
        If OpdaterType = "M" Then
            Ind = livFunktioner.SelectedIndices(0)
            livFunktioner.Items.RemoveAt(Ind)
        End If
        livFunktioner.Items.Add(lvwItem)
        SaetEnabled("VisListe")

        ' =================================================
        ' Der vælges et nyt listeelement
        ' =================================================
        Ind = livFunktioner.Items.IndexOf(lvwItem)
        livFunktioner.Items(Ind).Selected = True
        livFunktioner.Items(Ind).Focused = True
        livFunktioner.Items(Ind).EnsureVisible()
        livFunktioner.Select()

    End Sub

    ''' <summary>
    ''' Keeps the fields in step with the selection: with nothing selected every field is blanked
    ''' and Modify and Delete are disabled; otherwise the selected function is found in the temp
    ''' arrays by the code in its list row and shown.
    ''' </summary>
    Private Sub livFunktioner_SelectedIndexChanged(ByVal sender As System.Object,
                                                   ByVal e As System.EventArgs) Handles livFunktioner.SelectedIndexChanged
        Dim i As Integer
        Dim j As Integer

        If livFunktioner.SelectedIndices.Count = 0 Then
            txtFunktion.Text = ""
            txtNavn.Text = ""
            txtGentagelse.Text = ""
            i = -1
            j = 0
            SetSlag(i, j, txtForsink1, txtPuls1, txtPause1, cboUdgang1)
            SetSlag(i, j, txtForsink2, txtPuls2, txtPause2, cboUdgang2)
            SetSlag(i, j, txtForsink3, txtPuls3, txtPause3, cboUdgang3)
            SetSlag(i, j, txtForsink4, txtPuls4, txtPause4, cboUdgang4)
            SetSlag(i, j, txtForsink5, txtPuls5, txtPause5, cboUdgang5)
            SetSlag(i, j, txtForsink6, txtPuls6, txtPause6, cboUdgang6)
            SetSlag(i, j, txtForsink7, txtPuls7, txtPause7, cboUdgang7)
            SetSlag(i, j, txtForsink8, txtPuls8, txtPause8, cboUdgang8)
            SetSlag(i, j, txtForsink9, txtPuls9, txtPause9, cboUdgang9)
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            ' =================================================
            ' Teksten i listviewet bruges til at bestemme indhold
            ' Det mere kompliceret, fordi der er arrays 
            ' =================================================
            For Each Indx As Object In livFunktioner.SelectedIndices
                txtFunktion.Text = livFunktioner.Items(Indx).SubItems(0).Text
                txtNavn.Text = livFunktioner.Items(Indx).SubItems(1).Text
                For i = TempAFunktion.GetLowerBound(0) To TempAFunktion.GetUpperBound(0)
                    If TempAFunktion(i).Funktion = txtFunktion.Text Then Exit For
                Next
                txtGentagelse.Text = Tal2Str(TempAFunktion(i).Gentagelsesantal)
                ' Stored row j is shown in screen row j + 1; Select Case maps indexes 0 to 8 onto
                ' the nine row controls, and a function with no rows runs the loop zero times.
                For j = TempAFunktion(i).Slag.GetLowerBound(0) To TempAFunktion(i).Slag.GetUpperBound(0)
                    Select Case j
                        Case 0
                            SetSlag(i, j, txtForsink1, txtPuls1, txtPause1, cboUdgang1)
                        Case 1
                            SetSlag(i, j, txtForsink2, txtPuls2, txtPause2, cboUdgang2)
                        Case 2
                            SetSlag(i, j, txtForsink3, txtPuls3, txtPause3, cboUdgang3)
                        Case 3
                            SetSlag(i, j, txtForsink4, txtPuls4, txtPause4, cboUdgang4)
                        Case 4
                            SetSlag(i, j, txtForsink5, txtPuls5, txtPause5, cboUdgang5)
                        Case 5
                            SetSlag(i, j, txtForsink6, txtPuls6, txtPause6, cboUdgang6)
                        Case 6
                            SetSlag(i, j, txtForsink7, txtPuls7, txtPause7, cboUdgang7)
                        Case 7
                            SetSlag(i, j, txtForsink8, txtPuls8, txtPause8, cboUdgang8)
                        Case 8
                            SetSlag(i, j, txtForsink9, txtPuls9, txtPause9, cboUdgang9)
                    End Select
                Next
            Next
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills one screen row from row SlagIndx of function FunkIndx, or blanks it when FunkIndx is
    ''' -1. The output comes from TempFunktionsnavn at the same function and row index, which relies
    ''' on GetSlag growing Slag and Udgang together.
    ''' </summary>
    Sub SetSlag(ByVal FunkIndx As Integer,
                ByVal SlagIndx As Integer,
                ByRef Forsink As TextBox,
                ByRef Puls As TextBox,
                ByRef Pause As TextBox,
                ByRef Udgang As ComboBox)

        ' =================================================
        ' Felterne udfyldes med data fra aktuelle funktion
        ' og slag. Hvis funktionsindex = -1 betyder det at
        ' alle data slettes.
        ' =================================================
        If FunkIndx = -1 Then
            Forsink.Text = ""
            Puls.Text = ""
            Pause.Text = ""
            Udgang.Items.Clear()
            Udgang.Text = ""
        Else
            Forsink.Text = Tal2Str(TempAFunktion(FunkIndx).Slag(SlagIndx).Forsinkelse)
            Puls.Text = Tal2Str(TempAFunktion(FunkIndx).Slag(SlagIndx).Puls)
            Pause.Text = Tal2Str(TempAFunktion(FunkIndx).Slag(SlagIndx).Pause)
            UdfyldCboUdgang(Udgang, TempFunktionsnavn(FunkIndx).Udgang(SlagIndx))
        End If
    End Sub

    ''' <summary>
    ''' Turns one screen row on or off. In an edit state an output list with empty text gets
    ''' UdfyldCboUdgang with 0, so a newly opened or blank row has a default output; in the list
    ''' state nothing is filled because SaetEnabled has already set OpdaterType to "-".
    ''' </summary>
    Sub EnableSlag(ByVal Enable As Boolean,
                   ByRef Forsink As TextBox,
                   ByRef Puls As TextBox,
                   ByRef Pause As TextBox,
                   ByRef Udgang As ComboBox)
        '================================================
        ' Sætter de forskelige kontrolementer til Enabled
        ' eller Disabled
        ' =================================================
        Forsink.Enabled = Enable
        Puls.Enabled = Enable
        Pause.Enabled = Enable
        Udgang.Enabled = Enable
        ' =================================================
        ' Hvis udgang kontrolelementer er blevet åbnet, og
        ' de er uden specifikation (nulstillet) bliver der
        ' udfyldt en default værdi her.
        ' =================================================
        If OpdaterType <> "-" Then
            If Udgang.Text = "" Then UdfyldCboUdgang(Udgang, 0)
        End If
    End Sub

    ''' <summary>
    ''' Appends one screen row to the function at FunkIndx. SlagIndx is passed by reference and
    ''' holds the last used index, so each kept row advances it by one and the caller's counter
    ''' follows.
    ''' </summary>
    Sub GetSlag(ByVal FunkIndx As Integer,
                ByRef SlagIndx As Integer,
                ByVal Forsink As String,
                ByVal Puls As String,
                ByVal Pause As String,
                ByVal Udgang As String)
        ' =================================================
        ' Her lægges data ind i strukturen. Hvis alle tre
        ' data er defineret til "0" eller ikke defineret 
        ' udføres der ingen handling.
        ' =================================================
        Dim Udgangsnummer() As String

        ' A row counts as empty when each of its boxes is blank or "0"; such rows are dropped.
        ' Example: ("0", "", "0") is skipped, while ("0", "5", "") is kept.
        If (Forsink = "" Or Forsink = "0") And
           (Puls = "" Or Puls = "0") And
           (Pause = "" Or Pause = "0") Then Exit Sub

        SlagIndx += 1
        ' Slag and Udgang are grown to the same new index, keeping exactly one output per stored
        ' row.
        ReDim Preserve TempAFunktion(FunkIndx).Slag(SlagIndx)
        TempAFunktion(FunkIndx).Slag(SlagIndx).Forsinkelse = Str2Tal(Forsink)
        TempAFunktion(FunkIndx).Slag(SlagIndx).Puls = Str2Tal(Puls)
        TempAFunktion(FunkIndx).Slag(SlagIndx).Pause = Str2Tal(Pause)

        ' =================================================
        ' Der har to informationer i combobox
        ' [0] = kode
        ' [1] = (Text)
        ' =================================================
        Udgangsnummer = Split(Udgang, " ", 2)
        ' Split with a limit of 2 cuts at the first space only, so the leading number of the combo
        ' text is kept and the rest ignored; a text "12 ..." stores output 12.
        ReDim Preserve TempFunktionsnavn(FunkIndx).Udgang(SlagIndx)
        TempFunktionsnavn(FunkIndx).Udgang(SlagIndx) = Str2Tal(Udgangsnummer(0))
    End Sub

    ''' <summary>
    ''' Checks one screen row. A row with all three boxes empty is accepted; otherwise each box must
    ''' pass IsValidTal and an output must be chosen. The first failure focuses a box and returns
    ''' False, which makes Opdater stop.
    ''' </summary>
    Function TestSlag(ByRef Forsink As TextBox,
                      ByRef Puls As TextBox,
                      ByRef Pause As TextBox,
                      ByRef Udgang As ComboBox) As Boolean
        ' =================================================
        ' Test af data, funktionen svarer TRUE, FALSE
        ' =================================================
        If Forsink.Text = "" And Puls.Text = "" And Pause.Text = "" Then Return True

        If Not IsValidTal(Forsink.Text, 0, 0, 9999, lblForsinkelse.Text) Then
            Forsink.Select()
            Return False
        End If
        If Not IsValidTal(Puls.Text, 0, 0, 9999, lblPuls.Text) Then
            Puls.Select()
            Return False
        End If
        If Not IsValidTal(Pause.Text, 0, 0, 9999, lblPause.Text) Then
            Pause.Select()
            Return False
        End If
        If Udgang.Text = "" Then
            SkrivFejl(2023, "N", My.Resources.medd2023, lblUdgang.Text, "", "")
            Pause.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The code is normalized and upper-cased when focus leaves the box, so the prefix and
    ''' duplicate checks in Opdater compare upper-case text; OK_Button.Select makes this run before
    ''' those checks.
    ''' </summary>
    Private Sub txtFunktion_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtFunktion.Leave
        txtFunktion.Text = UCase(FormatInputString(txtFunktion.Text))
    End Sub

    Private Sub txtNavn_Leave(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles txtNavn.Leave
        txtNavn.Text = FormatInputString(txtNavn.Text)

    End Sub

    ''' <summary>
    ''' The repetition box and every delay, pulse and pause box are normalized by FormatInputTal
    ''' with 0 as second argument when focus leaves them.
    ''' </summary>
    Private Sub txtGentagelse_Leave(ByVal sender As System.Object,
                                    ByVal e As System.EventArgs) Handles txtGentagelse.Leave
        txtGentagelse.Text = FormatInputTal(txtGentagelse.Text, 0)

    End Sub

    ''' <summary>
    ''' The 27 row handlers from here on differ only in the box they update; a new screen row needs
    ''' its own three handlers like these.
    ''' </summary>
    Private Sub txtForsink1_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink1.Leave
        txtForsink1.Text = FormatInputTal(txtForsink1.Text, 0)

    End Sub

    Private Sub txtPuls1_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls1.Leave
        txtPuls1.Text = FormatInputTal(txtPuls1.Text, 0)

    End Sub

    Private Sub txtPause1_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause1.Leave
        txtPause1.Text = FormatInputTal(txtPause1.Text, 0)

    End Sub

    Private Sub txtForsink2_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink2.Leave
        txtForsink2.Text = FormatInputTal(txtForsink2.Text, 0)

    End Sub

    Private Sub txtPuls2_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls2.Leave
        txtPuls2.Text = FormatInputTal(txtPuls2.Text, 0)

    End Sub

    Private Sub txtPause2_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause2.Leave
        txtPause2.Text = FormatInputTal(txtPause2.Text, 0)

    End Sub

    Private Sub txtForsink3_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink3.Leave
        txtForsink3.Text = FormatInputTal(txtForsink3.Text, 0)

    End Sub

    Private Sub txtPuls3_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls3.Leave
        txtPuls3.Text = FormatInputTal(txtPuls3.Text, 0)

    End Sub

    Private Sub txtPause3_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause3.Leave
        txtPause3.Text = FormatInputTal(txtPause3.Text, 0)

    End Sub

    Private Sub txtForsink4_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink4.Leave
        txtForsink4.Text = FormatInputTal(txtForsink4.Text, 0)

    End Sub

    Private Sub txtPuls4_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls4.Leave
        txtPuls4.Text = FormatInputTal(txtPuls4.Text, 0)

    End Sub

    Private Sub txtPause4_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause4.Leave
        txtPause4.Text = FormatInputTal(txtPause4.Text, 0)

    End Sub

    Private Sub txtForsink5_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink5.Leave
        txtForsink5.Text = FormatInputTal(txtForsink5.Text, 0)

    End Sub

    Private Sub txtPuls5_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls5.Leave
        txtPuls5.Text = FormatInputTal(txtPuls5.Text, 0)

    End Sub

    Private Sub txtPause5_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause5.Leave
        txtPause5.Text = FormatInputTal(txtPause5.Text, 0)

    End Sub

    Private Sub txtForsink6_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink6.Leave
        txtForsink6.Text = FormatInputTal(txtForsink6.Text, 0)

    End Sub

    Private Sub txtPuls6_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls6.Leave
        txtPuls6.Text = FormatInputTal(txtPuls6.Text, 0)

    End Sub

    Private Sub txtPause6_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause6.Leave
        txtPause6.Text = FormatInputTal(txtPause6.Text, 0)

    End Sub

    Private Sub txtForsink7_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink7.Leave
        txtForsink7.Text = FormatInputTal(txtForsink7.Text, 0)

    End Sub

    Private Sub txtPuls7_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls7.Leave
        txtPuls7.Text = FormatInputTal(txtPuls7.Text, 0)

    End Sub

    Private Sub txtPause7_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause7.Leave
        txtPause7.Text = FormatInputTal(txtPause7.Text, 0)

    End Sub

    Private Sub txtForsink8_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink8.Leave
        txtForsink8.Text = FormatInputTal(txtForsink8.Text, 0)

    End Sub

    Private Sub txtPuls8_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls8.Leave
        txtPuls8.Text = FormatInputTal(txtPuls8.Text, 0)

    End Sub

    Private Sub txtPause8_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause8.Leave
        txtPause8.Text = FormatInputTal(txtPause8.Text, 0)

    End Sub

    Private Sub txtForsink9_Leave(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles txtForsink9.Leave
        txtForsink9.Text = FormatInputTal(txtForsink9.Text, 0)

    End Sub

    ''' <summary>
    ''' Like the handlers above, this one keeps row 9's pulse box in the same normalized form that
    ''' TestSlag and GetSlag then read.
    ''' </summary>
    Private Sub txtPuls9_Leave(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles txtPuls9.Leave

        txtPuls9.Text = FormatInputTal(txtPuls9.Text, 0)
    End Sub

    Private Sub txtPause9_Leave(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles txtPause9.Leave
        txtPause9.Text = FormatInputTal(txtPause9.Text, 0)

    End Sub

    ''' <summary>
    ''' F1 or the Help key opens the help page for this dialog; Handled stops further processing of
    ''' that key.
    ''' </summary>
    Private Sub Sub_KeyDown(ByVal sender As System.Object,
                            ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' =================================================
        ' Den kontekstafhængige hjælp tilkaldes
        ' =================================================
        If e.KeyCode = Keys.F1 Or
           e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmAFunktioner)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Print Screen with no Alt, Ctrl or Shift prints the form through jpPrtForm; any other key is
    ''' left unhandled so normal processing goes on.
    ''' </summary>
    Private Sub frmControl_KeyUp(ByVal sender As Object,
                                 ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' =================================================
        ' Når der trykkes printscreen uden ALT, CTRL eller
        ' SHIFT bliver formularen udskrevet.
        ' =================================================
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Sorts list rows by the text of a chosen column; only column 0 is handled, so any other value
    ''' makes every pair compare as equal (0).
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        ' =================================================
        ' Sortering af listview efter første kolonne
        ' =================================================
        Private styp As Integer

        Friend Sub New()
            styp = 0
        End Sub

        Friend Sub New(ByVal sortering As Integer)
            styp = sortering
        End Sub

        ''' <summary>
        ''' Returns String.Compare of the two rows' first-column texts, negative, zero or positive
        ''' for less, equal or greater, using the default culture-aware, case-sensitive comparison.
        ''' </summary>
        Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim Resultat As Integer
            Select Case styp
                Case 0
                    Resultat = String.Compare(CType(x, ListViewItem).SubItems(0).Text, CType(y, ListViewItem).SubItems(0).Text)
            End Select
            Return Resultat
        End Function
    End Class

End Class
