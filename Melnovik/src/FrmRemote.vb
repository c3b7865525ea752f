''' <summary>
''' Edits the remote controls (PubData.Remote, one per type) and the twelve button names
''' PubBtnNames(1 to 12). A DP433Tx is edited in frmRemoteDP433Tx. OK writes both back; Cancel
''' changes nothing. Also opened modeless from FrmCommWiFi.
''' </summary>
Public Class FrmRemote

    ''' <summary>
    ''' Working copy of PubData.Remote that the form edits. Load sets it to an empty array rather
    ''' than Nothing, so Length, FindIndex and For Each work on it. It is written back only by OK.
    ''' </summary>
    Dim TempRemote() As StructRemote

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' When the name box has focus, moving focus here fires its Leave, which trims the name;
        ' TextChanged then puts the trimmed name into the selected row before the rows are
        ' checked.
        OK_Button.Select()

        For Each Knap As ListViewItem In livKnapper.Items
            ' Each name may be 0 to 20 characters. The first row outside that range is selected,
            ' which loads its name into the box through SelectedIndexChanged, and nothing is
            ' saved.
            If Not IsValidStreng(Knap.SubItems(1).Text, 0, 20, lblKnapnavn.Text) Then
                Knap.Selected = True
                txtKnapnavn.Select()
                Exit Sub
            End If
        Next

        ' No remotes are stored as Nothing, as the file code reads them.
        If TempRemote.Length = 0 Then PubData.Remote = Nothing Else PubData.Remote = TempRemote
        ' Row index 0 to 11 maps to PubBtnNames(1 to 12); element 0 is not touched here.
        For Each Knap As ListViewItem In livKnapper.Items
            PubBtnNames(Knap.Index + 1) = Knap.SubItems(1).Text
        Next
        ' The window title is what gets recorded as the change, with the logon level deciding
        ' which date is stamped.
        RegistrerRettelse(PubLogonNiveau, Me.Text)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' This only moves focus, so the name box still trims on Leave. Nothing reaches PubData or
        ' PubBtnNames, because only OK copies TempRemote and the rows back.
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmRemote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.frmRemote
        ' A copy of the array; frmRemoteDP433Tx returns a new channel array, so no element is
        ' changed in place.
        If PubData.Remote Is Nothing Then TempRemote = {} Else TempRemote = CType(PubData.Remote.Clone, StructRemote())

        livRemotes.Clear()
        livRemotes.View = View.Details
        livRemotes.FullRowSelect = True
        livRemotes.GridLines = True
        livRemotes.Columns.Add(My.Resources.dmnuHåndterminal, 100, HorizontalAlignment.Left)
        livRemotes.Columns.Add(My.Resources.frmRemoteNavn, 200, HorizontalAlignment.Left)
        livRemotes.Columns.Add(My.Resources.dmnuKanal, 70, HorizontalAlignment.Right)
        ' The rows follow TempRemote's order, so a row index equals the array index; btnSlet
        ' relies on this.
        VisRemotes()

        livKnapper.Clear()
        livKnapper.View = View.Details
        livKnapper.FullRowSelect = True
        livKnapper.GridLines = True
        livKnapper.Columns.Add(My.Resources.commenuGuide19, 100, HorizontalAlignment.Left)
        livKnapper.Columns.Add(My.Resources.frmRemoteNavn, 270, HorizontalAlignment.Left)
        For i As Integer = 1 To 12
            livKnapper.Items.Add(My.Resources.commenuGuide19 & " " & Tal2Str(i)).SubItems.Add(PubBtnNames(i))
        Next
        ' Selecting the first row fires SelectedIndexChanged, so the name box starts out holding
        ' button 1's name.
        livKnapper.Items(0).Selected = True
        livKnapper.Select()
    End Sub

    Private Sub VisRemotes()
        livRemotes.Items.Clear()
        For Each Remote As StructRemote In TempRemote
            With livRemotes.Items.Add(Remote.Remotetype)
                .SubItems.Add(Remote.Navn)
                .SubItems.Add(Tal2Str(Remote.KanalAntal))
            End With
        Next
        ' Clearing the items drops the selection, so Slet stays off until a row is picked again.
        btnSlet.Enabled = False
    End Sub

    Private Sub btnDP433Tx_Click(sender As Object, e As EventArgs) Handles btnDP433Tx.Click
        ' -1 when no DP433Tx is in the array, including when the array is empty.
        Dim Ind As Integer = Array.FindIndex(TempRemote, Function(r) r.Remotetype = "DP433Tx")
        ' Left at its default value; it is handed to the editor as a blank remote when none exists
        ' yet.
        Dim Ny As StructRemote

        ' There is one remote per type; a new one is added only when its editor returns OK.
        If Ind >= 0 Then frmRemoteDP433Tx.Remote = TempRemote(Ind) Else frmRemoteDP433Tx.Remote = Ny
        If frmRemoteDP433Tx.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Ind < 0 Then
            Ind = TempRemote.Length
            ' Grows the array by one. For example, Length 2 gives Ind 2, and ReDim (2) makes three
            ' elements with the new one at index 2.
            ReDim Preserve TempRemote(Ind)
        End If
        ' The whole element is replaced, so an existing DP433Tx is overwritten instead of added
        ' again.
        TempRemote(Ind) = frmRemoteDP433Tx.Remote
        VisRemotes()
    End Sub

    Private Sub livRemotes_DoubleClick(sender As Object, e As EventArgs) Handles livRemotes.DoubleClick
        ' Only DP433Tx rows open an editor; rows of other types do nothing on double-click.
        If livRemotes.SelectedItems.Count > 0 AndAlso livRemotes.SelectedItems(0).Text = "DP433Tx" Then btnDP433Tx.PerformClick()
    End Sub

    Private Sub livRemotes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livRemotes.SelectedIndexChanged
        btnSlet.Enabled = livRemotes.SelectedIndices.Count > 0
    End Sub

    Private Sub btnSlet_Click(sender As Object, e As EventArgs) Handles btnSlet.Click
        ' Slet is enabled only while a row is selected, so index 0 exists.
        Dim Ind As Integer = livRemotes.SelectedIndices(0)
        ' Shifts the later remotes one place left. For example, deleting index 0 of three moves
        ' elements 1 and 2 to 0 and 1, and ReDim then cuts to upper bound 1. Deleting the only
        ' remote leaves an empty array, which OK stores as Nothing.
        For i As Integer = Ind + 1 To TempRemote.GetUpperBound(0)
            TempRemote(i - 1) = TempRemote(i)
        Next
        ReDim Preserve TempRemote(TempRemote.GetUpperBound(0) - 1)
        VisRemotes()
    End Sub

    Private Sub livKnapper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livKnapper.SelectedIndexChanged
        ' Setting the box fires TextChanged, which writes the same text back into the row.
        If livKnapper.SelectedItems.Count > 0 Then txtKnapnavn.Text = livKnapper.SelectedItems(0).SubItems(1).Text
    End Sub

    Private Sub txtKnapnavn_Leave(sender As Object, e As EventArgs) Handles txtKnapnavn.Leave
        txtKnapnavn.Text = FormatInputString(txtKnapnavn.Text)
    End Sub

    ''' <summary>The name box writes straight into the selected button's row.</summary>
    Private Sub txtKnapnavn_TextChanged(sender As Object, e As EventArgs) Handles txtKnapnavn.TextChanged
        ' Names reach the list as typed; PubBtnNames changes only on OK.
        If livKnapper.SelectedItems.Count > 0 Then livKnapper.SelectedItems(0).SubItems(1).Text = txtKnapnavn.Text
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Keys.Snapshot is the PrintScreen key.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
