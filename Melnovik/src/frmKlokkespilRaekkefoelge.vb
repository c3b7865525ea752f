''' <summary>
''' A dialog for reordering the entries of PubData.Klokkespil. On load it copies each entry's sort
''' number, code and name into two parallel arrays, sorts the names by sort number and lists the
''' visible entries in that order. The move buttons shift the selected row one place up or down. OK
''' writes each listed row's position back as the matching entry's Sortnr and registers the change,
''' while Cancel leaves the data unchanged.
''' </summary>
Public Class frmKlokkespilRaekkefoelge
    Dim ProgramSortnr() As Integer
    Dim ProgramNavne() As structPgm
    Public Structure structPgm
        Friend Programkode As String
        Friend Programnavn As String
    End Structure

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer
        For Each LvwItem As ListViewItem In livProgrammer.Items
            For i = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                ' The hidden first column holds the program code, which links a row back to its
                ' entry; only the first entry with that code is updated. Entries left out of the
                ' list at load keep their old Sortnr, so they can share a number with a listed
                ' entry.
                If PubData.Klokkespil(i).Programkode = LvwItem.SubItems(0).Text Then
                    PubData.Klokkespil(i).Sortnr = LvwItem.Index + 1
                    Exit For
                End If
            Next
        Next
        RegistrerRettelse(PubLogonNiveau, Me.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub frmKlokkespilRaekkefoelge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OK_Button.Text = My.Resources.genOK
        Cancel_Button.Text = My.Resources.genAnnuller

        Dim i As Integer
        SaetKontrolFarver(Me)

        livProgrammer.Clear()
        livProgrammer.View = View.Details
        livProgrammer.AllowColumnReorder = False
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = False
        livProgrammer.HeaderStyle = ColumnHeaderStyle.None
        livProgrammer.Sorting = SortOrder.None
        ' A zero-width column keeps the program code as the item text without showing it to the
        ' user.
        livProgrammer.Columns.Add("Nr", 0, HorizontalAlignment.Left)
        livProgrammer.Columns.Add("Programmer", livProgrammer.Width, HorizontalAlignment.Center)
        If PubData.Klokkespil IsNot Nothing Then
            ReDim ProgramSortnr(PubData.Klokkespil.GetUpperBound(0))
            ReDim ProgramNavne(PubData.Klokkespil.GetUpperBound(0))
            For i = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                ProgramSortnr(i) = PubData.Klokkespil(i).Sortnr
                ProgramNavne(i).Programkode = PubData.Klokkespil(i).Programkode
                ProgramNavne(i).Programnavn = PubData.Klokkespil(i).Programnavn
            Next

            ' Sorting with ProgramSortnr as keys reorders ProgramNavne in step, e.g. sort numbers
            ' 3,1,2 put the second entry first.
            Array.Sort(ProgramSortnr, ProgramNavne)
            For i = ProgramNavne.GetLowerBound(0) To ProgramNavne.GetUpperBound(0)
                ' Codes starting with CZ are hidden unless they start with CZZ, ignoring case:
                ' "cz01" is hidden, while "CZZ1" and "A1" are shown.
                If ProgramNavne(i).Programkode.ToUpper.StartsWith("CZZ") = True Or ProgramNavne(i).Programkode.ToUpper.StartsWith("CZ") = False Then
                    Dim NytItem As ListViewItem = livProgrammer.Items.Add(ProgramNavne(i).Programkode)
                    NytItem.SubItems.Add(ProgramNavne(i).Programnavn)
                End If
            Next
        End If
        ' Selecting the first row lets the move buttons act at once; with an empty list, focus
        ' goes to Cancel.
        If livProgrammer.Items.Count > 0 Then
            livProgrammer.Items(0).Selected = True
            livProgrammer.Select()
        Else
            Cancel_Button.Select()
        End If

    End Sub

    Private Sub btnFlytOp_Click(sender As Object, e As EventArgs) Handles btnFlytOp.Click
        Dim i As Integer
        Dim LvwItem As ListViewItem
        If livProgrammer.SelectedIndices.Count = 0 Then Exit Sub
        ' Row 3 is taken out and put back at index 2. The top row cannot move up, so the sub ends
        ' when a selected index is 0.
        For Each Item In livProgrammer.SelectedIndices
            i = Item
            If i = 0 Then Exit Sub
            LvwItem = livProgrammer.Items(i)
            livProgrammer.Items.RemoveAt(i)
            livProgrammer.Items.Insert((i - 1), LvwItem)
        Next
    End Sub

    Private Sub btnFlytNed_Click(sender As Object, e As EventArgs) Handles btnFlytNed.Click
        Dim i As Integer
        Dim LvwItem As ListViewItem
        If livProgrammer.SelectedIndices.Count = 0 Then Exit Sub
        For Each Item In livProgrammer.SelectedIndices
            i = Item
            ' The last row cannot move down, so the sub ends there.
            If i = livProgrammer.Items.Count - 1 Then Exit Sub
            LvwItem = livProgrammer.Items(i)
            livProgrammer.Items.RemoveAt(i)
            livProgrammer.Items.Insert((i + 1), LvwItem)
        Next
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKlokkespilRaekkefoelge)
            e.Handled() = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Only a bare PrintScreen prints the form; any other key is left unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then
            jpPrtForm.Print(Me)
            e.Handled() = True
        Else
            e.Handled() = False
        End If
    End Sub
End Class
