''' <summary>
''' Edits the carillon note functions "AN" + note code, the ones frmAFunktioner hides. Each note
''' has one stroke (delay, pulse, pause) on one output. Edits go to working copies; PubData changes
''' only when OK is pressed in list mode.
''' </summary>
Public Class frmNodeFunktioner

    ''' <summary>
    ''' Index-aligned working copies: entry i of TempNavn and TempUdgang belongs to TempNode(i).
    ''' </summary>
    Dim TempNode() As StructAFunktion
    Dim TempNavn() As String
    Dim TempUdgang As Integer()()

    ''' <summary>"-" = list, "A" = add, "M" = modify.</summary>
    Dim OpdaterType As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim i As Integer
        Dim Noder() As Integer
        Dim NyeAFunktioner As New List(Of StructAFunktion)

        OK_Button.Select()
        If OpdaterType <> "-" Then
            ' While a note is being added or changed, OK only applies that edit.
            Opdater()
            Return
        End If

        ' Note functions that are no longer in the working copy are removed.
        For i = PubData.Funktionsnavn.GetUpperBound(0) To 0 Step -1
            If Mid(PubData.Funktionsnavn(i).Funktion, 1, 2) = "AN" AndAlso NodeIndex(PubData.Funktionsnavn(i).Funktion) < 0 Then
                PubData.SletFunktion(PubData.Funktionsnavn(i).Funktion)
            End If
        Next

        ' The duration is the sum of delay, pulse and pause of the strokes, times the repeat count,
        ' as frmAFunktioner computes it. Notes do not go into ring programs.
        ReDim Noder(TempNode.GetUpperBound(0))
        For i = 0 To TempNode.GetUpperBound(0)
            Dim Varighed As Integer = 0
            For Each Slag As StructAFunkSlag In TempNode(i).Slag
                Varighed += Slag.Forsinkelse + Slag.Puls + Slag.Pause
            Next
            PubData.OpdaterFunktion(TempNode(i).Funktion, TempNavn(i), Varighed * TempNode(i).Gentagelsesantal,
                                    False, False, TempUdgang(i))
            Noder(i) = Nodekode2NodeMidinr(Mid(TempNode(i).Funktion, 3, 2))
        Next

        ' The other A functions keep their place; the notes follow in rising order, which
        ' frmKoncertKeyboard relies on.
        For Each AFunk As StructAFunktion In PubData.AFunktion
            If Mid(AFunk.Funktion, 1, 2) <> "AN" Then NyeAFunktioner.Add(AFunk)
        Next
        Dim Sorteret() As StructAFunktion = CType(TempNode.Clone, StructAFunktion())
        Array.Sort(Noder, Sorteret)
        NyeAFunktioner.AddRange(Sorteret)
        PubData.AFunktion = NyeAFunktioner.ToArray

        PubData.BeregnKlokkespilVarigheder()
        RegistrerRettelse(PubLogonNiveau, Me.Text)

        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        If OpdaterType <> "-" Then
            ' During an edit, Cancel only discards the edit; reselecting the row reloads its values.
            SaetEnabled("VisListe")
            livNoder.Select()
            If livNoder.SelectedIndices.Count > 0 Then
                Dim Indx As Integer = livNoder.SelectedIndices(0)
                livNoder.Items(Indx).Selected = False
                livNoder.Items(Indx).Selected = True
            End If
            ' Cancel_Button has DialogResult Cancel in the designer; None keeps the dialog open.
            DialogResult = DialogResult.None
        Else
            DialogResult = DialogResult.Cancel
            Close()
        End If
    End Sub

    Private Sub frmNodeFunktioner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim i As Integer
        Dim Ind As Integer

        ' Working copies of the "AN" functions with their names and outputs.
        TempNode = {}
        TempNavn = {}
        TempUdgang = {}
        For i = 0 To PubData.AFunktion.GetUpperBound(0)
            If Mid(PubData.AFunktion(i).Funktion, 1, 2) = "AN" Then
                Ind = PubData.GetFunktionIndex(PubData.AFunktion(i).Funktion)
                TilfoejTemp(PubData.AFunktion(i), PubData.Funktionsnavn(Ind).Navn, PubData.Funktionsnavn(Ind).Udgang)
            End If
        Next

        lblNode.Text = My.Resources.anfunkNode
        lblForsinkelse.Text = My.Resources.anfunkForsinkelse
        lblPuls.Text = My.Resources.anfunkPuls
        lblPause.Text = My.Resources.anfunkPause
        lblUdgang.Text = My.Resources.anfunkUdgang

        ' Every MIDI note can be chosen, by its name, e.g. "5C".
        cboNode.Items.Clear()
        For i = 0 To 127
            cboNode.Items.Add(Nodekode2Nodenavn(NodeMidinr2Nodekode(i)))
        Next

        livNoder.Clear()
        livNoder.View = View.Details
        livNoder.FullRowSelect = True
        livNoder.GridLines = True
        livNoder.ListViewItemSorter = New ListViewItemComparer()
        livNoder.Columns.Add(My.Resources.anfunkFunktion, 70, HorizontalAlignment.Left)
        livNoder.Columns.Add(My.Resources.anfunkNode, 60, HorizontalAlignment.Left)
        livNoder.Columns.Add(My.Resources.anfunkForsinkelse, 80, HorizontalAlignment.Right)
        livNoder.Columns.Add(My.Resources.anfunkPuls, 70, HorizontalAlignment.Right)
        livNoder.Columns.Add(My.Resources.anfunkPause, 70, HorizontalAlignment.Right)
        livNoder.Columns.Add(My.Resources.anfunkUdgang, 190, HorizontalAlignment.Left)
        For i = 0 To TempNode.GetUpperBound(0)
            livNoder.Items.Add(DanLinie(i))
        Next

        SaetEnabled("VisListe")
        If livNoder.Items.Count > 0 Then
            livNoder.Items(0).Selected = True
            livNoder.Items(0).Focused = True
        End If
        livNoder.Select()
    End Sub

    Private Sub TilfoejTemp(Node As StructAFunktion, Navn As String, Udgang() As Integer)
        Dim n As Integer = TempNode.Length
        ReDim Preserve TempNode(n)
        ReDim Preserve TempNavn(n)
        ReDim Preserve TempUdgang(n)
        TempNode(n) = Node
        TempNavn(n) = Navn
        TempUdgang(n) = Udgang
    End Sub

    ''' <summary>Index of the note function in the working copy, -1 if not there.</summary>
    Private Function NodeIndex(Funktion As String) As Integer
        For i As Integer = 0 To TempNode.GetUpperBound(0)
            If TempNode(i).Funktion = Funktion Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The list row of entry i. Only the first stroke is shown; outputs show as two digits and
    ''' the output name.
    ''' </summary>
    Private Function DanLinie(i As Integer) As ListViewItem
        Dim lvwItem As New ListViewItem(TempNode(i).Funktion)
        lvwItem.SubItems.Add(Nodekode2Nodenavn(Mid(TempNode(i).Funktion, 3, 2)))
        lvwItem.SubItems.Add(Tal2Str(TempNode(i).Slag(0).Forsinkelse))
        lvwItem.SubItems.Add(Tal2Str(TempNode(i).Slag(0).Puls))
        lvwItem.SubItems.Add(Tal2Str(TempNode(i).Slag(0).Pause))
        lvwItem.SubItems.Add(Format(TempUdgang(i)(0), "00") & " " & PubData.GetUdgangsnavn(TempUdgang(i)(0)))
        Return lvwItem
    End Function

    ''' <summary>
    ''' "VisListe" is list mode; "Opdater" is edit mode, where the list and its buttons are off.
    ''' </summary>
    Private Sub SaetEnabled(type As String)
        Dim Ret As Boolean = (type = "Opdater")
        If Not Ret Then OpdaterType = "-"
        livNoder.Enabled = Not Ret
        btnAdd.Enabled = Not Ret
        btnModify.Enabled = Not Ret And livNoder.SelectedIndices.Count > 0
        btnDelete.Enabled = Not Ret And livNoder.SelectedIndices.Count > 0
        cboNode.Enabled = Ret
        txtForsinkelse.Enabled = Ret
        txtPuls.Enabled = Ret
        txtPause.Enabled = Ret
        cboUdgang.Enabled = Ret
        ' An empty output list is filled when editing starts, so a new note gets the first output.
        If Ret And cboUdgang.Text = "" Then UdfyldCboUdgang(cboUdgang, 0)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The fields keep the selected note's values as a starting point.
        OpdaterType = "A"
        SaetEnabled("Opdater")
        cboNode.Select()
    End Sub

    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub livNoder_DoubleClick(sender As Object, e As EventArgs) Handles livNoder.DoubleClick
        Ret()
    End Sub

    Private Sub Ret()
        If livNoder.SelectedIndices.Count = 0 Then Exit Sub
        OpdaterType = "M"
        SaetEnabled("Opdater")
        cboNode.Select()
    End Sub

    ''' <summary>Index in PubData.Klokkespil of the first carillon program that plays the note, else -1.</summary>
    Private Function BrugesIKlokkespil(Funktion As String) As Integer
        If PubData.Klokkespil IsNot Nothing Then
            For i As Integer = 0 To PubData.Klokkespil.GetUpperBound(0)
                If PubData.Klokkespil(i).KlokkespilFunktion IsNot Nothing Then
                    For Each Node As StructKlokkespilFunktion In PubData.Klokkespil(i).KlokkespilFunktion
                        If Node.Funktion = Funktion Then Return i
                    Next
                End If
            Next
        End If
        Return -1
    End Function

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim Indx As Integer = livNoder.SelectedIndices(0)
        Dim Funk As String = livNoder.Items(Indx).Text
        Dim Pgm As Integer
        Dim i As Integer

        ' A note that a carillon program plays is not deleted.
        Pgm = BrugesIKlokkespil(Funk)
        If Pgm >= 0 Then
            MsgBox(String.Format(My.Resources.anfunkKlokkespilFindes, Funk, PubData.Klokkespil(Pgm).Programkode,
                                 PubData.Klokkespil(Pgm).Programnavn), MsgBoxStyle.Exclamation)
            livNoder.Select()
            Exit Sub
        End If

        livNoder.Items.RemoveAt(Indx)
        ' The three arrays shift down together to stay aligned.
        For i = NodeIndex(Funk) + 1 To TempNode.GetUpperBound(0)
            TempNode(i - 1) = TempNode(i)
            TempNavn(i - 1) = TempNavn(i)
            TempUdgang(i - 1) = TempUdgang(i)
        Next
        ReDim Preserve TempNode(TempNode.GetUpperBound(0) - 1)
        ReDim Preserve TempNavn(TempNode.GetUpperBound(0))
        ReDim Preserve TempUdgang(TempNode.GetUpperBound(0))

        If Indx > livNoder.Items.Count - 1 Then Indx -= 1
        SaetEnabled("VisListe")
        If Indx >= 0 Then
            livNoder.Items(Indx).Selected = True
            livNoder.Items(Indx).Focused = True
        End If
        livNoder.Select()
    End Sub

    Private Sub Opdater()
        Dim Ind As Integer
        Dim Funk As String
        Dim GammelFunk As String = ""
        Dim Pgm As Integer
        Dim Node As StructAFunktion
        Dim lvwItem As ListViewItem

        If cboNode.Text = "" Then
            SkrivFejl(2023, "N", My.Resources.medd2023, lblNode.Text, "", "")
            cboNode.Select()
            Exit Sub
        End If
        If Not IsValidTal(txtForsinkelse.Text, 0, 0, 9999, lblForsinkelse.Text) Then
            txtForsinkelse.Select()
            Exit Sub
        End If
        ' A note needs a pulse to strike.
        If Not IsValidTal(txtPuls.Text, 0, 1, 9999, lblPuls.Text) Then
            txtPuls.Select()
            Exit Sub
        End If
        If Not IsValidTal(txtPause.Text, 0, 0, 9999, lblPause.Text) Then
            txtPause.Select()
            Exit Sub
        End If
        If cboUdgang.Text = "" Then
            SkrivFejl(2023, "N", My.Resources.medd2023, lblUdgang.Text, "", "")
            cboUdgang.Select()
            Exit Sub
        End If

        Funk = "AN" & Nodenavn2Nodekode(cboNode.Text)
        If OpdaterType = "M" Then GammelFunk = livNoder.Items(livNoder.SelectedIndices(0)).Text

        ' Each note can be defined once.
        If Funk <> GammelFunk AndAlso NodeIndex(Funk) >= 0 Then
            SkrivFejl(2022, "N", My.Resources.medd2022, Funk, "", "")
            cboNode.Select()
            Exit Sub
        End If
        ' The note of a function that a carillon program plays cannot be changed.
        If OpdaterType = "M" AndAlso Funk <> GammelFunk Then
            Pgm = BrugesIKlokkespil(GammelFunk)
            If Pgm >= 0 Then
                MsgBox(String.Format(My.Resources.anfunkKlokkespilFindesEjRet, GammelFunk, PubData.Klokkespil(Pgm).Programkode,
                                     PubData.Klokkespil(Pgm).Programnavn), MsgBoxStyle.Exclamation)
                cboNode.Select()
                Exit Sub
            End If
        End If

        Node.Funktion = Funk
        Node.Gentagelsesantal = 1
        ReDim Node.Slag(0)
        Node.Slag(0).Forsinkelse = Str2Tal(txtForsinkelse.Text)
        Node.Slag(0).Puls = Str2Tal(txtPuls.Text)
        Node.Slag(0).Pause = Str2Tal(txtPause.Text)
        If OpdaterType = "A" Then
            TilfoejTemp(Node, cboNode.Text, {UdgangFraCbo(cboUdgang)})
            Ind = TempNode.GetUpperBound(0)
        Else
            Ind = NodeIndex(GammelFunk)
            TempNode(Ind) = Node
            TempNavn(Ind) = cboNode.Text
            TempUdgang(Ind) = {UdgangFraCbo(cboUdgang)}
            livNoder.Items.RemoveAt(livNoder.SelectedIndices(0))
        End If

        ' The sorter places the new row by its code.
        lvwItem = DanLinie(Ind)
        livNoder.Items.Add(lvwItem)
        SaetEnabled("VisListe")
        lvwItem.Selected = True
        lvwItem.Focused = True
        lvwItem.EnsureVisible()
        livNoder.Select()
    End Sub

    Private Sub livNoder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livNoder.SelectedIndexChanged
        Dim i As Integer

        If livNoder.SelectedIndices.Count = 0 Then
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Exit Sub
        End If
        i = NodeIndex(livNoder.Items(livNoder.SelectedIndices(0)).Text)
        cboNode.Text = Nodekode2Nodenavn(Mid(TempNode(i).Funktion, 3, 2))
        txtForsinkelse.Text = Tal2Str(TempNode(i).Slag(0).Forsinkelse)
        txtPuls.Text = Tal2Str(TempNode(i).Slag(0).Puls)
        txtPause.Text = Tal2Str(TempNode(i).Slag(0).Pause)
        UdfyldCboUdgang(cboUdgang, TempUdgang(i)(0))
        btnModify.Enabled = True
        btnDelete.Enabled = True
    End Sub

    Private Sub txtTal_Leave(sender As Object, e As EventArgs) Handles txtForsinkelse.Leave, txtPuls.Leave, txtPause.Leave
        Dim txt As TextBox = CType(sender, TextBox)
        txt.Text = FormatInputTal(txt.Text, 0)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so F1 is caught here whichever control has focus.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmNodeFunktioner)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a plain PrintScreen prints the form.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>Sorts the rows by their MIDI note number, lowest first.</summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Friend Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Return Nodekode2NodeMidinr(Mid(CType(x, ListViewItem).Text, 3, 2)).CompareTo(
                   Nodekode2NodeMidinr(Mid(CType(y, ListViewItem).Text, 3, 2)))
        End Function
    End Class

End Class
