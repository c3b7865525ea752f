''' <summary>
''' Edits the ring programs. Edits go to TempProgram and the lists; OK in list mode writes
''' TempProgram to PubData.Ringeprogram, OK while a program is edited only saves that program.
''' Each function row carries its StructProgramFunktion in Tag, so times keep their milliseconds.
''' </summary>
Public Class frmRingeprogram

    Private TempProgram As StructProgram()
    ''' <summary>"-" = list, "A" = add, "M" = modify.</summary>
    Private OpdaterType As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Moving focus fires Leave on the field being edited, so its text is formatted first.
        OK_Button.Select()
        If OpdaterType <> "-" Then
            OpdaterProgram()
            Exit Sub
        End If

        ' The programs are stored in code order; an empty list is stored as Nothing, the "no
        ' programs" state the file and printout code test for.
        If TempProgram IsNot Nothing AndAlso TempProgram.Length > 0 Then
            Dim Koder(TempProgram.GetUpperBound(0)) As String
            For i As Integer = 0 To TempProgram.GetUpperBound(0)
                Koder(i) = TempProgram(i).Programkode
            Next
            Array.Sort(Koder, TempProgram)
            PubData.Ringeprogram = TempProgram
        Else
            PubData.Ringeprogram = Nothing
        End If
        RegistrerRettelse(PubLogonNiveau, Me.Text)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        If OpdaterType <> "-" Then
            ' Only the edit is dropped; reselecting the row reloads its values.
            SaetEnabled("VisListe")
            livProgrammer.Select()
            If livProgrammer.SelectedIndices.Count > 0 Then
                Dim selIndex As Integer = livProgrammer.SelectedIndices(0)
                livProgrammer.Items(selIndex).Selected = False
                livProgrammer.Items(selIndex).Selected = True
            End If
            ' The designer gives Cancel_Button DialogResult.Cancel; None keeps the dialog open.
            DialogResult = DialogResult.None
        Else
            DialogResult = DialogResult.Cancel
            Close()
        End If
    End Sub

    Private Sub frmRingeprogram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        ' A copy of the array: the programs' function arrays are replaced, never changed in place,
        ' so Cancel leaves PubData as it was.
        If PubData.Ringeprogram Is Nothing Then TempProgram = {} Else TempProgram = CType(PubData.Ringeprogram.Clone, StructProgram())

        lblProgram.Text = My.Resources.pgmProgram
        lblNavn.Text = My.Resources.pgmNavn
        lblSortering.Text = My.Resources.pgmRkfølge
        lblStarttid.Text = My.Resources.pgmStarttid
        lblFunkVarighed.Text = My.Resources.pgmVarighed
        lblFunktion.Text = My.Resources.pgmFunktion

        ' Only functions that may go into a program are offered, as "code name".
        cboFunktion.Items.Clear()
        cboFunktion.Sorted = True
        For Each Funk As StructFunktionsnavn In PubData.Funktionsnavn
            If Funk.IndgaaIProgram Then cboFunktion.Items.Add(Funk.Funktion & " " & Funk.Navn)
        Next

        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = True
        livProgrammer.ListViewItemSorter = New ListViewItemComparer(False)
        livProgrammer.Columns.Add(My.Resources.pgmProgram, 70, HorizontalAlignment.Left)
        livProgrammer.Columns.Add(My.Resources.pgmNavn, 250, HorizontalAlignment.Left)
        livProgrammer.Columns.Add(My.Resources.pgmRkfølge, 70, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.pgmVarighed, 90, HorizontalAlignment.Right)
        For i As Integer = 0 To TempProgram.GetUpperBound(0)
            livProgrammer.Items.Add(DanProgramLinie(TempProgram(i)))
        Next

        livFunktioner.Clear()
        livFunktioner.View = View.Details
        livFunktioner.FullRowSelect = True
        livFunktioner.GridLines = True
        livFunktioner.ListViewItemSorter = New ListViewItemComparer(True)
        livFunktioner.Columns.Add(My.Resources.pgmStarttid, 70, HorizontalAlignment.Right)
        livFunktioner.Columns.Add(My.Resources.pgmVarighed, 70, HorizontalAlignment.Right)
        livFunktioner.Columns.Add(My.Resources.pgmFunktion, 60, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.pgmFunktionsnavn, 150, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.pgmBeregnetVarighed, 100, HorizontalAlignment.Right)
        ' Width 0 hides the raw milliseconds, as in frmKlokkespil.
        livFunktioner.Columns.Add(My.Resources.pgmBeregnetVarighedMsek, 0, HorizontalAlignment.Right)
        livFunktioner.Columns.Add(My.Resources.pgmBeregnetSlut, 90, HorizontalAlignment.Right)

        SaetEnabled("VisListe")
        If livProgrammer.Items.Count > 0 Then
            livProgrammer.Items(0).Selected = True
            livProgrammer.Items(0).Focused = True
        End If
        livProgrammer.Select()
    End Sub

    Private Function DanProgramLinie(Pgm As StructProgram) As ListViewItem
        Dim lvwItem As New ListViewItem(Pgm.Programkode)
        lvwItem.SubItems.Add(Pgm.Programnavn)
        lvwItem.SubItems.Add(Tal2Str(Pgm.Sortnr))
        lvwItem.SubItems.Add(MSek2HmsEdit(Pgm.Varighed))
        Return lvwItem
    End Function

    ''' <summary>
    ''' A function row; the computed duration is the longer of the given one and the function's
    ''' own, as BeregnVarighederIProgram computes it when the file is written.
    ''' </summary>
    Private Function DanFunktionsLinie(Funk As StructProgramFunktion) As ListViewItem
        Dim lvwItem As New ListViewItem(MSek2HmsEdit(Funk.RelativStarttid))
        Funk.VarighedBeregnet = Max(Funk.Varighed, PubData.GetFunktionsVarighed(Funk.Funktion))
        lvwItem.SubItems.Add(MSek2HmsEdit(Funk.Varighed))
        lvwItem.SubItems.Add(Funk.Funktion)
        lvwItem.SubItems.Add(PubData.GetFunktionsnavn(Funk.Funktion))
        lvwItem.SubItems.Add(MSek2HmsEdit(Funk.VarighedBeregnet))
        lvwItem.SubItems.Add(Tal2Str(Funk.VarighedBeregnet))
        lvwItem.SubItems.Add(MSek2HmsEdit(Funk.RelativStarttid + Funk.VarighedBeregnet))
        lvwItem.Tag = Funk
        Return lvwItem
    End Function

    ''' <summary>
    ''' "VisListe" browses the programs; "Opdater" edits one program and its functions, with the
    ''' program list locked.
    ''' </summary>
    Private Sub SaetEnabled(type As String)
        Dim Ret As Boolean = (type = "Opdater")
        If Not Ret Then OpdaterType = "-"
        livProgrammer.Enabled = Not Ret
        btnAdd.Enabled = Not Ret
        btnModify.Enabled = Not Ret And livProgrammer.SelectedIndices.Count > 0
        btnDelete.Enabled = Not Ret And livProgrammer.SelectedIndices.Count > 0
        txtProgram.Enabled = Ret
        txtNavn.Enabled = Ret
        txtSortering.Enabled = Ret
        livFunktioner.Enabled = Ret
        txtStarttid.Enabled = Ret
        txtFunkVarighed.Enabled = Ret
        cboFunktion.Enabled = Ret
        btnFunkNy.Enabled = Ret
        btnFunkRet.Enabled = Ret
        btnFunkSlet.Enabled = Ret
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The fields keep the selected program, functions included, as a starting point.
        OpdaterType = "A"
        SaetEnabled("Opdater")
        txtProgram.Select()
    End Sub

    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        RetProgram()
    End Sub

    Private Sub livProgrammer_DoubleClick(sender As Object, e As EventArgs) Handles livProgrammer.DoubleClick
        RetProgram()
    End Sub

    Private Sub RetProgram()
        If livProgrammer.SelectedIndices.Count = 0 Then Exit Sub
        OpdaterType = "M"
        SaetEnabled("Opdater")
        txtProgram.Select()
    End Sub

    ''' <summary>
    ''' True, after its message, when a remote, the calendar or the hour strike uses the program.
    ''' The messages are frmKlokkespil's, for deleting or for changing the code.
    ''' </summary>
    Private Function ProgramBruges(Prg As String, Slet As Boolean) As Boolean
        Dim rcd As Integer = PubData.BrugesProgramIRemote(Prg)
        If rcd >= 0 Then
            If Slet Then SkrivFejl(3200, "N", My.Resources.medd3200, Prg, PubData.Remote(rcd).Remotetype, "") Else SkrivFejl(3211, "N", My.Resources.medd3211, Prg, PubData.Remote(rcd).Remotetype, "")
        ElseIf PubData.BrugesProgramIKalenderFastUge(Prg) >= 0 Then
            If Slet Then SkrivFejl(3201, "N", My.Resources.medd3201, Prg, "", "") Else SkrivFejl(3212, "N", My.Resources.medd3212, Prg, "", "")
        ElseIf PubData.BrugesProgramIKalenderUge(Prg) >= 0 Then
            If Slet Then SkrivFejl(3202, "N", My.Resources.medd3202, Prg, "", "") Else SkrivFejl(3213, "N", My.Resources.medd3213, Prg, "", "")
        ElseIf PubData.BrugesProgramIKalenderFastdato(Prg) >= 0 Then
            If Slet Then SkrivFejl(3203, "N", My.Resources.medd3203, Prg, "", "") Else SkrivFejl(3214, "N", My.Resources.medd3214, Prg, "", "")
        ElseIf PubData.BrugesProgramIKalenderForskydelig(Prg) >= 0 Then
            If Slet Then SkrivFejl(3204, "N", My.Resources.medd3204, Prg, "", "") Else SkrivFejl(3215, "N", My.Resources.medd3215, Prg, "", "")
        ElseIf PubData.BrugesProgramIKalenderKonkret(Prg) >= 0 Then
            If Slet Then SkrivFejl(3205, "N", My.Resources.medd3205, Prg, "", "") Else SkrivFejl(3216, "N", My.Resources.medd3216, Prg, "", "")
        ElseIf PubData.BrugesProgramITimeslag(Prg) >= 0 Then
            If Slet Then SkrivFejl(3230, "N", My.Resources.medd3230, Prg, "", "") Else SkrivFejl(3231, "N", My.Resources.medd3231, Prg, "", "")
        Else
            Return False
        End If
        Return True
    End Function

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim selIndex As Integer = livProgrammer.SelectedIndices(0)
        Dim Prg As String = livProgrammer.Items(selIndex).Text

        If ProgramBruges(Prg, True) Then
            livProgrammer.Select()
            Exit Sub
        End If

        livProgrammer.Items.RemoveAt(selIndex)
        TempProgram = Array.FindAll(TempProgram, Function(p) p.Programkode <> Prg)

        ' After deleting the last row the new last row is selected.
        If selIndex > livProgrammer.Items.Count - 1 Then selIndex -= 1
        If selIndex >= 0 Then
            livProgrammer.Items(selIndex).Selected = True
            livProgrammer.Items(selIndex).Focused = True
        Else
            livFunktioner.Items.Clear()
        End If
        SaetEnabled("VisListe")
        livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Checks the program fields and saves the program with the functions in the list. The first
    ''' failing field gets focus, and the form stays in edit mode.
    ''' </summary>
    Private Sub OpdaterProgram()
        Dim PegerTilIndex As Integer
        Dim PrgTemp As String = ""
        Dim Pgm As StructProgram
        Dim lvwItem As ListViewItem

        If Not IsValidKode(txtProgram.Text, 4, 4, lblProgram.Text) Then
            txtProgram.Select()
            Exit Sub
        End If
        ' Codes starting with "C" are carillon programs, which frmKlokkespil edits.
        If Mid(txtProgram.Text, 1, 1) = "C" Then
            SkrivFejl(2160, "N", My.Resources.medd2160, txtProgram.Text, "", "")
            txtProgram.Select()
            Exit Sub
        End If
        If Not IsValidStreng(txtNavn.Text, 1, 30, lblNavn.Text) Then
            txtNavn.Select()
            Exit Sub
        End If
        If Not IsValidTal(txtSortering.Text, 0, 0, 9999, lblSortering.Text) Then
            txtSortering.Select()
            Exit Sub
        End If
        ' The printout and the duration calculation need at least one function per program.
        If livFunktioner.Items.Count = 0 Then
            SkrivFejl(2162, "N", My.Resources.medd2162, txtProgram.Text, "", "")
            txtStarttid.Select()
            Exit Sub
        End If

        ' Code and name must be unique; a modified program skips its own row.
        If OpdaterType = "A" Then PegerTilIndex = -2 Else PegerTilIndex = livProgrammer.SelectedIndices(0)
        For Each cntLVI As ListViewItem In livProgrammer.Items
            If cntLVI.Index <> PegerTilIndex Then
                If cntLVI.Text = txtProgram.Text Then
                    SkrivFejl(3209, "N", My.Resources.medd3209, txtProgram.Text, "", "")
                    txtProgram.Select()
                    Exit Sub
                End If
                If cntLVI.SubItems(1).Text = txtNavn.Text Then
                    SkrivFejl(3210, "N", My.Resources.medd3210, txtNavn.Text, "", "")
                    txtNavn.Select()
                    Exit Sub
                End If
            End If
        Next

        ' A changed code may not leave a remote, the calendar or the hour strike pointing at the
        ' old one.
        If OpdaterType = "M" Then
            PrgTemp = livProgrammer.Items(PegerTilIndex).Text
            If PrgTemp <> txtProgram.Text AndAlso ProgramBruges(PrgTemp, False) Then
                txtProgram.Select()
                Exit Sub
            End If
        End If

        Pgm.Programkode = txtProgram.Text
        Pgm.Programnavn = txtNavn.Text
        Pgm.Sortnr = Str2Tal(txtSortering.Text)
        ' The list is sorted by start time, which is the order the functions are stored in. The
        ' program lasts until its last function ends.
        ReDim Pgm.ProgramFunktion(livFunktioner.Items.Count - 1)
        Pgm.Varighed = 0
        For Each Linie As ListViewItem In livFunktioner.Items
            Pgm.ProgramFunktion(Linie.Index) = CType(Linie.Tag, StructProgramFunktion)
            Pgm.Varighed = Max(Pgm.Varighed, Pgm.ProgramFunktion(Linie.Index).RelativStarttid + Pgm.ProgramFunktion(Linie.Index).VarighedBeregnet)
        Next

        If OpdaterType = "A" Then
            ReDim Preserve TempProgram(TempProgram.Length)
            TempProgram(TempProgram.GetUpperBound(0)) = Pgm
        Else
            ' Found by the old code, which the row still shows.
            TempProgram(Array.FindIndex(TempProgram, Function(p) p.Programkode = PrgTemp)) = Pgm
            livProgrammer.Items.RemoveAt(PegerTilIndex)
        End If
        lvwItem = DanProgramLinie(Pgm)
        livProgrammer.Items.Add(lvwItem)
        SaetEnabled("VisListe")
        lvwItem.Selected = True
        lvwItem.Focused = True
        lvwItem.EnsureVisible()
        livProgrammer.Select()
    End Sub

    Private Sub livProgrammer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livProgrammer.SelectedIndexChanged
        Dim i As Integer

        livFunktioner.Items.Clear()
        If livProgrammer.SelectedIndices.Count = 0 Then
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Exit Sub
        End If
        i = Array.FindIndex(TempProgram, Function(p) p.Programkode = livProgrammer.Items(livProgrammer.SelectedIndices(0)).Text)
        txtProgram.Text = TempProgram(i).Programkode
        txtNavn.Text = TempProgram(i).Programnavn
        txtSortering.Text = Tal2Str(TempProgram(i).Sortnr)
        If TempProgram(i).ProgramFunktion IsNot Nothing Then
            For Each Funk As StructProgramFunktion In TempProgram(i).ProgramFunktion
                livFunktioner.Items.Add(DanFunktionsLinie(Funk))
            Next
        End If
        btnModify.Enabled = True
        btnDelete.Enabled = True
    End Sub

    Private Sub livFunktioner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livFunktioner.SelectedIndexChanged
        If livFunktioner.SelectedIndices.Count = 0 Then Exit Sub
        Dim Funk As StructProgramFunktion = CType(livFunktioner.SelectedItems(0).Tag, StructProgramFunktion)
        txtStarttid.Text = MSek2HmsEdit(Funk.RelativStarttid)
        txtFunkVarighed.Text = MSek2HmsEdit(Funk.Varighed)
        cboFunktion.Text = Funk.Funktion & " " & PubData.GetFunktionsnavn(Funk.Funktion)
    End Sub

    ''' <summary>
    ''' Checks the function fields and returns the row for them, or Nothing after the message of
    ''' the first failing field.
    ''' </summary>
    Private Function FunktionsLinie() As ListViewItem
        Dim Funk As StructProgramFunktion
        Dim Indeks As Integer

        If Not IsValidHms(txtStarttid.Text, lblStarttid.Text) Then
            txtStarttid.Select()
            Return Nothing
        End If
        If Not IsValidHms(txtFunkVarighed.Text, lblFunkVarighed.Text) Then
            txtFunkVarighed.Select()
            Return Nothing
        End If
        If cboFunktion.Text = "" Then
            SkrivFejl(2023, "N", My.Resources.medd2023, lblFunktion.Text, "", "")
            cboFunktion.Select()
            Return Nothing
        End If
        ' The code is the text before the first space.
        Funk.Funktion = Split(cboFunktion.Text, " ", 2)(0)
        Funk.RelativStarttid = CInt(DateAndTime.TimeValue(txtStarttid.Text).TimeOfDay.TotalMilliseconds)
        Funk.Varighed = CInt(DateAndTime.TimeValue(txtFunkVarighed.Text).TimeOfDay.TotalMilliseconds)
        ' A function that has no duration of its own must be given one here.
        Indeks = PubData.GetFunktionIndex(Funk.Funktion)
        If PubData.Funktionsnavn(Indeks).VarighedKraevetIProgram And Funk.Varighed = 0 Then
            SkrivFejl(2163, "N", My.Resources.medd2163, Funk.Funktion, "", "")
            txtFunkVarighed.Select()
            Return Nothing
        End If
        Return DanFunktionsLinie(Funk)
    End Function

    Private Sub btnFunkNy_Click(sender As Object, e As EventArgs) Handles btnFunkNy.Click
        btnFunkNy.Select()
        Dim Linie As ListViewItem = FunktionsLinie()
        If Linie Is Nothing Then Exit Sub
        livFunktioner.Items.Add(Linie)
        Linie.Selected = True
        Linie.EnsureVisible()
    End Sub

    Private Sub btnFunkRet_Click(sender As Object, e As EventArgs) Handles btnFunkRet.Click
        btnFunkRet.Select()
        If livFunktioner.SelectedIndices.Count = 0 Then Exit Sub
        Dim Indeks As Integer = livFunktioner.SelectedIndices(0)
        Dim Linie As ListViewItem = FunktionsLinie()
        If Linie Is Nothing Then Exit Sub
        livFunktioner.Items.RemoveAt(Indeks)
        livFunktioner.Items.Add(Linie)
        Linie.Selected = True
        Linie.EnsureVisible()
    End Sub

    Private Sub btnFunkSlet_Click(sender As Object, e As EventArgs) Handles btnFunkSlet.Click
        If livFunktioner.SelectedIndices.Count = 0 Then Exit Sub
        livFunktioner.Items.RemoveAt(livFunktioner.SelectedIndices(0))
    End Sub

    Private Sub txtProgram_Leave(sender As Object, e As EventArgs) Handles txtProgram.Leave
        txtProgram.Text = UCase(FormatInputString(txtProgram.Text))
    End Sub

    Private Sub txtNavn_Leave(sender As Object, e As EventArgs) Handles txtNavn.Leave
        txtNavn.Text = FormatInputString(txtNavn.Text)
    End Sub

    Private Sub txtSortering_Leave(sender As Object, e As EventArgs) Handles txtSortering.Leave
        txtSortering.Text = FormatInputTal(txtSortering.Text, 0)
    End Sub

    Private Sub txtTid_Leave(sender As Object, e As EventArgs) Handles txtStarttid.Leave, txtFunkVarighed.Leave
        Dim txt As TextBox = CType(sender, TextBox)
        txt.Text = FormatInputHms(txt.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so F1 reaches this handler from any control.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmRingeProgram)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Sorts programs by code, and function rows by start time (from the Tag).
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private ErFunktioner As Boolean
        Friend Sub New(Funktioner As Boolean)
            ErFunktioner = Funktioner
        End Sub
        Friend Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            If ErFunktioner Then
                Return CType(CType(x, ListViewItem).Tag, StructProgramFunktion).RelativStarttid.CompareTo(
                       CType(CType(y, ListViewItem).Tag, StructProgramFunktion).RelativStarttid)
            End If
            Return String.Compare(CType(x, ListViewItem).Text, CType(y, ListViewItem).Text)
        End Function
    End Class

End Class
