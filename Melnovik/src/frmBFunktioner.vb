''' <summary>
''' Lets the user maintain the function codes that start with "B", editing a copy of them in a
''' sorted list view and writing them back to PubData.Funktionsnavn only when OK is pressed in list
''' mode. Load fills the list, and SaetEnabled switches between list mode and edit mode while
''' OpdaterType records whether an add, a modify or neither is in progress. In edit mode OK runs
''' Opdater to validate the fields and place the entry in the list, and Cancel returns to the list,
''' so the form stays open. In list mode OK removes B-entries that are no longer listed, then passes
''' each listed row to PubData.OpdaterFunktion and closes. Deleting, or renaming during a modify, is
''' refused while BrugesFunktionIProgram still finds the code in a program.
''' </summary>
Public Class frmBFunktioner
    ''' <summary>
    ''' Only SaetEnabled("VisListe") sets it back to "-", and the OK and Cancel handlers use it to
    ''' tell edit mode from list mode.
    ''' </summary>
    Private OpdaterType As String 'A = Add a new, M = Modify an existing, - = Not opdating - but selecting

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Close the form.
        Dim i As Integer
        Dim x As Integer
        Dim Findes As Boolean
        Dim Udgang(0) As Integer
        Dim item As ListViewItem

        ' Taking the focus first makes any pending Leave handler normalise the text boxes before
        ' Opdater reads them.
        OK_Button.Select()
        ' In edit mode OK only commits the entry to the list and leaves the form open; nothing is
        ' written to PubData here.
        If OpdaterType <> "-" Then
            Call Opdater()
            Exit Sub
        End If
        ' After each removal the array has shifted, so the scan restarts from the beginning; for
        ' example, with entries A1, B1, B2 and only B2 listed, the first pass removes B1, leaving
        ' A1, B2, and the second pass finds nothing to remove.
        Do
            ' The For loop runs to completion only when no B-entry is missing from the list, which
            ' leaves i one past the upper bound and ends the Do loop below.
            For i = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
                If Mid(PubData.Funktionsnavn(i).Funktion, 1, 1) = "B" Then
                    Findes = False
                    For Each item In livFunktioner.Items
                        If item.SubItems(0).Text = PubData.Funktionsnavn(i).Funktion Then
                            Findes = True
                            Exit For
                        End If
                    Next item
                    If Findes = False Then
                        ' slet
                        For x = i + 1 To PubData.Funktionsnavn.GetUpperBound(0)
                            PubData.Funktionsnavn(x - 1) = PubData.Funktionsnavn(x)
                        Next x
                        ReDim Preserve PubData.Funktionsnavn(PubData.Funktionsnavn.GetUpperBound(0) - 1)
                        Exit For
                    End If
                End If
            Next i
            If i > PubData.Funktionsnavn.GetUpperBound(0) Then
                Exit Do
            End If
        Loop
        ' Every row, new or changed, goes to OpdaterFunktion, with the output number parsed back
        ' from the two-digit text in column 2.
        For Each item In livFunktioner.Items
            Udgang(0) = GenerelleFunktionerFelter.Str2Tal(item.SubItems(2).Text)
            PubData.OpdaterFunktion(item.SubItems(0).Text, item.SubItems(1).Text, 0, True, True, Udgang)
        Next item
        GenerelleFunktionerFelter.RegistrerRettelse(GenerelleData.PubLogonNiveau, MyBase.Text)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Close the form.
        Dim SelIndex As Integer

        ' Taking the focus first lets any pending Leave handler run before the form mode changes.
        Cancel_Button.Select()
        If OpdaterType <> "-" Then
            Call SaetEnabled("VisListe")
            livFunktioner.Select()
            If livFunktioner.SelectedIndices.Count > 0 Then
                SelIndex = livFunktioner.SelectedIndices(0)
                ' Deselecting and reselecting makes SelectedIndexChanged fire, which clears the
                ' fields and then refills them from the stored row, discarding the unsaved edits.
                livFunktioner.Items(SelIndex).Selected = False
                livFunktioner.Items(SelIndex).Selected = True
                livFunktioner.Items(SelIndex).Focused = True
                livFunktioner.Items(SelIndex).EnsureVisible()
            End If
            ' None overrides any result set by the click so that only edit mode is left and the
            ' form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmFunktion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim i As Integer
        Dim item As ListViewItem

        txtFunktion.Text = ""
        txtNavn.Text = ""
        cboUdgang.Items.Clear()
        Call GenerelleFunktionerForm.UdfyldCboUdgang(cboUdgang, 0)
        ' Clear removes the columns as well as the items, so all four columns are added again
        ' below.
        livFunktioner.Clear()
        livFunktioner.View = View.Details
        livFunktioner.AllowColumnReorder = True
        livFunktioner.FullRowSelect = True
        livFunktioner.GridLines = True
        ' With a sorter set, the rows are kept ordered by the text of the function code column.
        livFunktioner.ListViewItemSorter = New ListViewItemComparer(0)
        livFunktioner.Columns.Add(My.Resources.bfunkFunktion, 80, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.bfunkNavn, 160, HorizontalAlignment.Left)
        livFunktioner.Columns.Add(My.Resources.bfunkUdgang, 60, HorizontalAlignment.Right)
        ' The last column takes the rest of the width: 80 + 160 + 60 = 300, plus 6 pixels
        ' allowance.
        livFunktioner.Columns.Add(My.Resources.bfunkUdgangNavn, livFunktioner.Width - 306, HorizontalAlignment.Left)
        For i = PubData.Funktionsnavn.GetLowerBound(0) To PubData.Funktionsnavn.GetUpperBound(0)
            If Mid(PubData.Funktionsnavn(i).Funktion, 1, 1) = "B" Then
                item = New Windows.Forms.ListViewItem(PubData.Funktionsnavn(i).Funktion)
                ' The constructor's first subitem is cleared and then recreated through Text, so
                ' column 0 holds the code and the three subitems added next fill columns 1 to 3.
                item.SubItems.Clear()
                item.Text = PubData.Funktionsnavn(i).Funktion
                item.SubItems.Add(PubData.Funktionsnavn(i).Navn)
                ' Pads the output number to two digits, for example 5 becomes "05".
                item.SubItems.Add(Format(PubData.Funktionsnavn(i).Udgang(0), "00"))
                item.SubItems.Add(PubData.GetUdgangsnavn(PubData.Funktionsnavn(i).Udgang(0)))
                livFunktioner.Items.Add(item)
            End If
        Next i

        ' This is called before the first row is selected, so the selection event that follows
        ' turns Modify and Delete back on.
        Call SaetEnabled("VisListe")
        If livFunktioner.Items.Count > 0 Then
            For i = 0 To livFunktioner.Items.Count - 1
                livFunktioner.Items(i).Selected = False
            Next
            livFunktioner.Items(0).Selected = True
            livFunktioner.Items(0).Focused = True
            livFunktioner.Items(0).EnsureVisible()
        End If
        livFunktioner.Select()
    End Sub

    ''' <summary>
    ''' In list mode only the list and Add are usable, and Modify and Delete are turned on later by
    ''' SelectedIndexChanged when a row is selected; in edit mode only the input fields are usable.
    ''' </summary>
    Private Sub SaetEnabled(type As String)
        Select Case type

            Case "VisListe"
                livFunktioner.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtFunktion.Enabled = False
                txtNavn.Enabled = False
                cboUdgang.Enabled = False
                OpdaterType = "-"

            ' OpdaterType is not set in this branch, so each caller sets it after calling here.
            Case "Opdater"
                livFunktioner.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtFunktion.Enabled = True
                txtNavn.Enabled = True
                cboUdgang.Enabled = True
        End Select
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Call SaetEnabled("Opdater")
        OpdaterType = "A"
        txtFunktion.Select()
    End Sub
    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        Call Ret()
    End Sub

    Private Sub livFunktioner_DoubleClick(sender As Object, e As EventArgs) Handles livFunktioner.DoubleClick
        Call Ret()
    End Sub
    ''' <summary>
    ''' Shared by the Modify button and a double-click on the list; the fields already hold the
    ''' selected row through SelectedIndexChanged.
    ''' </summary>
    Sub Ret()
        Call SaetEnabled("Opdater")
        OpdaterType = "M"
        txtFunktion.Select()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim SelIndex As Integer
        Dim Slet As String
        Dim Forekomst As Integer

        ' The button is enabled only while a row is selected, so index 0 of the selection exists.
        SelIndex = livFunktioner.SelectedIndices(0)
        Slet = livFunktioner.Items(SelIndex).SubItems(0).Text
        ' A result of 0 or more is the index in PubData.Ringeprogram of a program that uses the
        ' code, so the delete is refused and that program is named in the message.
        Forekomst = PubData.BrugesFunktionIProgram(Slet)
        If Forekomst >= 0 Then
            Call GenerelleFunktionerFiler.SkrivFejl(2045, "N", My.Resources.medd2045, Slet, PubData.Ringeprogram(Forekomst).Programkode, PubData.Ringeprogram(Forekomst).Programnavn)
            livFunktioner.Select()
        Else
            ' Only the list row is removed; the PubData entry is removed when OK is pressed in
            ' list mode.
            livFunktioner.Items.RemoveAt(SelIndex)
            ' When the last row was deleted, the selection moves to the new last row; for example,
            ' deleting index 2 of 3 rows gives SelIndex 1, and emptying the list gives -1, which
            ' selects nothing.
            If SelIndex > livFunktioner.Items.Count - 1 Then
                SelIndex -= 1
            End If
            Call SaetEnabled("VisListe")
            If SelIndex >= 0 Then
                livFunktioner.Items(SelIndex).Selected = True
                livFunktioner.Items(SelIndex).Focused = True
                livFunktioner.Items(SelIndex).EnsureVisible()
            End If
            livFunktioner.Select()
        End If
    End Sub

    ''' <summary>
    ''' Checks the code, the name and the output choice in order, stops at the first failure with
    ''' the focus on the failing field, and then places the new or changed row in the list.
    ''' </summary>
    Private Sub Opdater()
        Dim Udgangsnavn() As String
        Dim SelIndex As Integer
        Dim FunktionGl As String
        Dim Findes As Integer
        Dim item As ListViewItem

        ' The code is checked with the limits 2 and 4, the name with 1 and 20.
        If Not (GenerelleFunktionerFelter.IsValidKode(txtFunktion.Text, 2, 4, lblFunktion.Text)) Then
            txtFunktion.Select()
            Exit Sub
        End If
        If Mid(txtFunktion.Text, 1, 1) <> "B" Then
            Call GenerelleFunktionerFiler.SkrivFejl(2040, "N", My.Resources.medd2040, txtFunktion.Text, "", "")
            txtFunktion.Select()
            Exit Sub
        End If
        If Not (GenerelleFunktionerFelter.IsValidStreng(txtNavn.Text, 1, 20, lblNavn.Text)) Then
            txtNavn.Select()
            Exit Sub
        End If
        If GenerelleFunktionerFelter.IsudfyldtCbo(cboUdgang.Text, lblUdgang.Text) = False Then
            cboUdgang.Select()
            Exit Sub
        End If

        If OpdaterType = "A" Then
            ' No list index is negative, so -2 means no row is skipped during the duplicate check
            ' when adding.
            SelIndex = -2
        Else
            SelIndex = livFunktioner.SelectedIndices(0)
        End If
        For Each item In livFunktioner.Items
            If item.Index <> SelIndex Then
                If item.Text = txtFunktion.Text Then
                    Call GenerelleFunktionerFiler.SkrivFejl(2041, "N", My.Resources.medd2041, txtFunktion.Text, "", "")
                    txtFunktion.Select()
                    Exit Sub
                End If
            End If
        Next item
        ' A modify that changes the code is refused while the old code is still used by a program.
        If OpdaterType = "M" Then
            SelIndex = livFunktioner.SelectedIndices(0)
            FunktionGl = livFunktioner.Items(SelIndex).SubItems(0).Text
            If FunktionGl <> txtFunktion.Text Then
                Findes = PubData.BrugesFunktionIProgram(FunktionGl)
                If Findes >= 0 Then
                    Call GenerelleFunktionerFiler.SkrivFejl(2047, "N", My.Resources.medd2047, FunktionGl, PubData.Ringeprogram(Findes).Programkode, PubData.Ringeprogram(Findes).Programnavn)
                    txtFunktion.Select()
                    Exit Sub
                End If
            End If
        End If

        ' Splits the combo text at its first space into the output number and its name, which fill
        ' columns 2 and 3.
        Udgangsnavn = Split(cboUdgang.Text, " ", 2)

        item = New ListViewItem(txtFunktion.Text)
        item.SubItems.Clear()
        item.Text = txtFunktion.Text
        item.SubItems.Add(txtNavn.Text)
        item.SubItems.Add(Udgangsnavn(0))
        item.SubItems.Add(Udgangsnavn(1))
        ' A modify replaces the row by removing the old one and adding the new one.
        If OpdaterType = "M" Then
            livFunktioner.Items.RemoveAt(livFunktioner.SelectedIndices(0))
        End If
        livFunktioner.Items.Add(item)
        Call SaetEnabled("VisListe")
        ' The sorter can place the added row anywhere, so its position is looked up rather than
        ' assumed to be last.
        SelIndex = livFunktioner.Items.IndexOf(item)
        livFunktioner.Items(SelIndex).Selected = True
        livFunktioner.Items(SelIndex).Focused = True
        livFunktioner.Items(SelIndex).EnsureVisible()
        livFunktioner.Select()
    End Sub

    Private Sub livFunktioner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livFunktioner.SelectedIndexChanged
        Dim item As Object

        If livFunktioner.SelectedIndices.Count = 0 Then
            txtFunktion.Text = ""
            txtNavn.Text = ""
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            ' The fields and the output combo show the selected row, and with several rows
            ' selected the last one visited wins.
            For Each item In livFunktioner.SelectedIndices
                txtFunktion.Text = livFunktioner.Items.Item(item).SubItems(0).Text()
                txtNavn.Text = livFunktioner.Items.Item(item).SubItems(1).Text()
                Call GenerelleFunktionerForm.UdfyldCboUdgang(cboUdgang, GenerelleFunktionerFelter.Str2Tal(livFunktioner.Items.Item(item).SubItems(2).Text))
            Next
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Orders list rows by the text of their first column, the function code.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private styp As Integer

        Friend Sub New()
            styp = 0
        End Sub
        Friend Sub New(sortering As Integer)
            styp = sortering
        End Sub
        Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements System.Collections.IComparer.Compare
            Dim retVal As Integer
            ' Only sort type 0 is handled; any other value leaves retVal at 0, so all rows compare
            ' equal.
            Select Case styp
                Case 0
                    retVal = String.Compare(DirectCast(x, ListViewItem).SubItems(0).Text, DirectCast(y, ListViewItem).SubItems(0).Text)
            End Select
            Return retVal
        End Function
    End Class
    Private Sub txtFunktion_Leave(sender As Object, e As EventArgs) Handles txtFunktion.Leave
        ' Uppercasing here lets a code typed in lower case pass the "B" prefix and duplicate
        ' checks in Opdater.
        txtFunktion.Text = UCase(GenerelleFunktionerFelter.FormatInputString(txtFunktion.Text))
    End Sub

    Private Sub txtNavn_Leave(sender As Object, e As EventArgs) Handles txtNavn.Leave
        txtNavn.Text = GenerelleFunktionerFelter.FormatInputString(txtNavn.Text)
    End Sub

    ''' <summary>
    ''' F1 or the Help key opens the help page for this form and marks the key as handled.
    ''' </summary>
    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            Call GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmBFunktioner)
            e.Handled = True
        End If
    End Sub
    Private Sub frmControl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Eventproceduren frmControl_KeyUp udføres når der slippes en tast 
        ' Det første, der sker er, at verificerer, hvilken tast, der udgør input til eventproceduren
        If e.KeyCode = System.Windows.Forms.Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            ' Der sendes en skærmprint-kommando til Windows
            Call GenerelleData.jpPrtForm.Print(Me)
            e.Handled = True
        Else
            ' Der laves her ikke andet. Denne linje er blot indsat, for at vise, at der findes en mulighed for
            ' andre handlinger
            e.Handled = False
        End If
    End Sub

End Class
