''' <summary>
''' Edits the shared PubData.ForskydeligDag array. Ordinary entries, each a day count and a name,
''' are shown in the list view. Entries whose count is 400 to 407 hold eight Advent names and live
''' in their own text boxes. OpdaterType drives a two-mode flow: "-" means list mode, where OK
''' writes everything back and closes the form, while "A" or "M" means a single row is being added
''' or modified, where OK calls Opdater and Cancel returns to list mode. SaetEnabled switches the
''' controls between the modes, and selecting a row copies it into the edit fields. Rows whose count
''' is used in PubData.FasteForskydeligeProgrammer cannot be deleted or modified.
''' </summary>
Public Class frmKalenderForskydeligDage
	''' <summary>
	''' Holds "-" in list mode (set by SaetEnabled), "A" while adding and "M" while modifying; the
	''' OK and Cancel handlers both branch on it.
	''' </summary>
	Private OpdaterType As String

	Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
		Dim Cursor As Integer
		Dim Linie As ListViewItem = Nothing
		OK_Button.Select()
		' In list mode the whole form is committed; otherwise OK only finishes the current row
		' edit through Opdater and the form stays open.
		If OpdaterType = "-" Then
			' Each Advent name is validated in turn; the first failure puts focus on that box and
			' aborts, leaving PubData untouched.
			If IsValidStreng(TxtAdvent1Sat.Text, 0, 30, lblAdventNavne.Text) = False Then
				TxtAdvent1Sat.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent1.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent1.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent2Sat.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent2Sat.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent2.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent2.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent3Sat.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent3Sat.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent3.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent3.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent4Sat.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent4Sat.Select()
				Exit Sub
			End If
			If IsValidStreng(txtAdvent4.Text, 0, 30, lblAdventNavne.Text) = False Then
				txtAdvent4.Select()
				Exit Sub
			End If
			' The eight Advent names must be either all blank or all filled; a mix is rejected
			' with message 2093. The empty Then branch is the accepting case.
			If (TxtAdvent1Sat.Text = "" And txtAdvent1.Text = "" And txtAdvent2Sat.Text = "" And txtAdvent2.Text = "" And txtAdvent3Sat.Text = "" And txtAdvent3.Text = "" And txtAdvent4Sat.Text = "" And _
			    txtAdvent4.Text = "") Or _
			    (TxtAdvent1Sat.Text <> "" And txtAdvent1.Text <> "" And txtAdvent2Sat.Text <> "" And txtAdvent2.Text <> "" And txtAdvent3Sat.Text <> "" And txtAdvent3.Text <> "" And txtAdvent4Sat.Text <> "" And _
			    txtAdvent4.Text <> "") Then
			Else
				SkrivFejl(2093, "N", My.Resources.medd2093, "", "", "")
				txtAdvent1.Select()
				Exit Sub
			End If
			' Because the check above guarantees all or none, testing txtAdvent1 alone decides
			' whether eight Advent slots are needed. Example: 3 list rows give bounds 0 to 2
			' without Advent names, or 0 to 10 with them, where slots 3 to 10 take counts 400 to
			' 407. With no rows and no Advent names the array becomes empty.
			If txtAdvent1.Text = "" Then
				ReDim PubData.ForskydeligDag(0 To livForskDage.Items.Count - 1)
			Else
				ReDim PubData.ForskydeligDag(0 To livForskDage.Items.Count + 7)
			End If
			Cursor = PubData.ForskydeligDag.GetLowerBound(0)
			For Each Linie In livForskDage.Items
				PubData.ForskydeligDag(Cursor).AntalDage = Linie.Text
				Debug.Print(String.Format("frmKalenderForskydeligdag Dag.Text  = " & Linie.Text))
				PubData.ForskydeligDag(Cursor).Navn = Linie.SubItems(1).Text
				Cursor = Cursor + 1
			Next
			' Advent names are appended after the list rows with the fixed counts 400 to 407, the
			' same codes the Load handler uses to route them back into the text boxes.
			If txtAdvent1.Text <> "" Then
				PubData.ForskydeligDag(Cursor).AntalDage = 400
				PubData.ForskydeligDag(Cursor).Navn = TxtAdvent1Sat.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 401
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent1.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 402
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent2Sat.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 403
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent2.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 404
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent3Sat.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 405
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent3.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 406
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent4Sat.Text
				Cursor = Cursor + 1
				PubData.ForskydeligDag(Cursor).AntalDage = 407
				PubData.ForskydeligDag(Cursor).Navn = txtAdvent4.Text
			End If
			RegistrerRettelse(PubLogonNiveau, Text)
			' DialogResult OK tells the caller that PubData.ForskydeligDag has been rewritten.
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		Else
			Opdater()
		End If
	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
		Dim Cursor As Integer
		Cancel_Button.Select()
		' While a row is being edited, Cancel abandons the edit and returns to list mode instead
		' of closing the form.
		If OpdaterType <> "-" Then
			SaetEnabled("VisListe")
			livForskDage.Select()
			If livForskDage.SelectedIndices.Count > 0 Then
				Cursor = livForskDage.SelectedIndices(0)
				' Deselecting and reselecting the row raises SelectedIndexChanged. That reloads
				' the edit fields with the row's stored values, discarding the edit, and
				' re-enables Modify and Delete after SaetEnabled disabled them.
				livForskDage.Items(Cursor).Selected = False
				livForskDage.Items(Cursor).Selected = True
				livForskDage.Items(Cursor).Focused = True
				livForskDage.Items(Cursor).EnsureVisible()
			End If
			' None keeps the dialog open.
			DialogResult = Windows.Forms.DialogResult.None
		Else
			DialogResult = Windows.Forms.DialogResult.Cancel
			Close()
		End If
	End Sub

	''' <summary>
	''' Orders list rows numerically by the day count in column 0, so "10" sorts after "-3" rather
	''' than in character order.
	''' </summary>
	Public Class ListViewItemComparer
		Implements IComparer
		''' <summary>
		''' Sort type; Compare handles only 0.
		''' </summary>
		Private styp As Integer

		Friend Sub New()
			styp = 0
		End Sub

		Friend Sub New(ByVal sortering As Integer)
			styp = sortering
		End Sub

		Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
			Select Case styp
				Case 0
					' Returns the difference of the two converted counts: "-3" against "10" yields
					' -13, so -3 comes first. For any styp other than 0 nothing is assigned, so
					' the result is 0 and all rows compare equal.
					Compare = Str2Tal(DirectCast(x, ListViewItem).SubItems(0).Text) - Str2Tal(DirectCast(y, ListViewItem).SubItems(0).Text)
			End Select
		End Function
	End Class 'ListViewItemComparer

	Private Sub frmKalenderForskydeligDatoer_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles MyBase.Load
		Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
		Dim Cursor As Integer
		Dim Linie As ListViewItem
		Debug.Print(String.Format("Line {0}  frmKalender forskydeligedage Load", (New StackTrace(New StackFrame(True))).GetFrame(0).GetFileLineNumber))
		Cursor = 0
		' Clear removes the columns as well as the items, so both columns are added afresh below.
		livForskDage.Clear()
		livForskDage.View = View.Details
		livForskDage.AllowColumnReorder = True
		livForskDage.FullRowSelect = True
		livForskDage.GridLines = True
		' The numeric comparer keeps rows ordered by day count as they are added.
		livForskDage.ListViewItemSorter = New ListViewItemComparer(0)
		Cursor = 0
		livForskDage.Columns.Add(My.Resources.kalifAntalDage, 80, HorizontalAlignment.Left)
		' The name column takes the remaining width of the list view.
		livForskDage.Columns.Add(My.Resources.kalifNavn, livForskDage.Width - 86, HorizontalAlignment.Left)

		' The Advent boxes are blanked first, so any of the codes 400 to 407 missing from the
		' array leaves its box empty.
		TxtAdvent1Sat.Text = ""
		txtAdvent1.Text = ""
		txtAdvent2Sat.Text = ""
		txtAdvent2.Text = ""
		txtAdvent3Sat.Text = ""
		txtAdvent3.Text = ""
		txtAdvent4Sat.Text = ""
		txtAdvent4.Text = ""

		If PubData.ForskydeligDag Is Nothing = False Then
			For Cursor = PubData.ForskydeligDag.GetLowerBound(0) To PubData.ForskydeligDag.GetUpperBound(0)
				' Counts below 400 become ordinary rows. Counts 400 to 407 fill the matching
				' Advent box, and any other count from 400 up is ignored.
				If PubData.ForskydeligDag(Cursor).AntalDage < 400 Then
					Linie = New ListViewItem(Tal2Str(PubData.ForskydeligDag(Cursor).AntalDage))
					' Clearing the subitems and then setting Text again leaves the count in column
					' 0. The name added next therefore lands in column 1, where
					' SelectedIndexChanged and Opdater read it.
					Linie.SubItems.Clear()
					Linie.Text = Tal2Str(PubData.ForskydeligDag(Cursor).AntalDage)
					Linie.SubItems.Add(PubData.ForskydeligDag(Cursor).Navn)
					livForskDage.Items.Add(Linie)
				Else
					Select Case PubData.ForskydeligDag(Cursor).AntalDage
						Case 400
							TxtAdvent1Sat.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 401
							txtAdvent1.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 402
							txtAdvent2Sat.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 403
							txtAdvent2.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 404
							txtAdvent3Sat.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 405
							txtAdvent3.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 406
							txtAdvent4Sat.Text = PubData.ForskydeligDag(Cursor).Navn
						Case 407
							txtAdvent4.Text = PubData.ForskydeligDag(Cursor).Navn
					End Select
				End If
			Next
		End If
		' Load ends in list mode with the first row selected. Through SelectedIndexChanged this
		' fills the edit fields and enables Modify and Delete.
		SaetEnabled("VisListe")
		If livForskDage.Items.Count > 0 Then
			For Cursor = 0 To livForskDage.Items.Count - 1
				livForskDage.Items(Cursor).Selected = False
			Next
			livForskDage.Items(0).Selected = True
			livForskDage.Items(0).Focused = True
			livForskDage.Items(0).EnsureVisible()
		End If
		livForskDage.Select()
	End Sub

	''' <summary>
	''' Switches the controls between list mode ("VisListe") and single-row edit mode ("Opdater");
	''' any other value changes nothing. Only list mode resets OpdaterType, so callers entering edit
	''' mode set it to "A" or "M" themselves afterwards.
	''' </summary>
	Private Sub SaetEnabled(ByVal type As String)
		Select Case type
			Case "VisListe"
				livForskDage.Enabled = True
				btnAdd.Enabled = True
				' Modify and Delete start disabled and are enabled by SelectedIndexChanged once a
				' row is selected.
				btnModify.Enabled = False
				btnDelete.Enabled = False
				txtAntalDage.Enabled = False
				txtForskDagNavn.Enabled = False
				TxtAdvent1Sat.Enabled = True
				txtAdvent1.Enabled = True
				txtAdvent2Sat.Enabled = True
				txtAdvent2.Enabled = True
				txtAdvent3Sat.Enabled = True
				txtAdvent3.Enabled = True
				txtAdvent4Sat.Enabled = True
				txtAdvent4.Enabled = True
				OpdaterType = "-"
			Case "Opdater"
				' The list and the Advent boxes are locked during a row edit, so the selection
				' Opdater relies on cannot change.
				livForskDage.Enabled = False
				btnAdd.Enabled = False
				btnModify.Enabled = False
				btnDelete.Enabled = False
				txtAntalDage.Enabled = True
				txtForskDagNavn.Enabled = True
				TxtAdvent1Sat.Enabled = False
				txtAdvent1.Enabled = False
				txtAdvent2Sat.Enabled = False
				txtAdvent2.Enabled = False
				txtAdvent3Sat.Enabled = False
				txtAdvent3.Enabled = False
				txtAdvent4Sat.Enabled = False
				txtAdvent4.Enabled = False
				txtAntalDage.Enabled = True
			Case Else
		End Select
	End Sub

	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles btnAdd.Click
		SaetEnabled("Opdater")
		' Set after SaetEnabled, which leaves OpdaterType unchanged when entering edit mode.
		OpdaterType = "A"
		txtAntalDage.Select()
	End Sub

	Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles btnModify.Click
		Ret()
	End Sub

	Private Sub livForskDage_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles livForskDage.DoubleClick
		Ret()

	End Sub

	''' <summary>
	''' Starts modifying the selected row; both the Modify button and a double-click on the list
	''' call it. The edit fields already hold the row's values from SelectedIndexChanged.
	''' </summary>
	Public Sub Ret()
		SaetEnabled("Opdater")
		OpdaterType = "M"
		txtAntalDage.Select()
	End Sub

	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles btnDelete.Click
		Dim Cursor As Integer, AntalDage As String
		' Relies on a selected row, the only state in which SelectedIndexChanged enables the
		' Delete button.
		Cursor = livForskDage.SelectedIndices(0)
		AntalDage = Str2Tal(livForskDage.Items(Cursor).SubItems(0).Text)
		' A count still used by an entry in PubData.FasteForskydeligeProgrammer blocks deletion
		' with message 2090.
		If PubData.FasteForskydeligeProgrammer Is Nothing = False Then
			For Cursor = PubData.FasteForskydeligeProgrammer.GetLowerBound(0) To PubData.FasteForskydeligeProgrammer.GetUpperBound(0)
				If PubData.FasteForskydeligeProgrammer(Cursor).AntalDage = AntalDage Then
					SkrivFejl(2090, "N", My.Resources.medd2090, AntalDage, "", "")
					txtAntalDage.Select()
					Exit Sub
				End If
			Next
		End If
		' Read again because the loop above reused Cursor.
		Cursor = livForskDage.SelectedIndices(0)
		livForskDage.Items.RemoveAt(Cursor)
		' After removal the same index points at the next row, and if the last row was removed it
		' steps back one. Example: deleting index 4 of 5 rows leaves 4 rows, so index 3 is
		' selected; deleting the only row gives -1 and nothing is selected.
		If Cursor > livForskDage.Items.Count - 1 Then
			Cursor = Cursor - 1
		End If
		SaetEnabled("VisListe")
		If Cursor >= 0 Then
			livForskDage.Items(Cursor).Selected = True
			livForskDage.Items(Cursor).Focused = True
			livForskDage.Items(Cursor).EnsureVisible()
		End If
		livForskDage.Select()
	End Sub

	''' <summary>
	''' Commits the add or modify in progress: it validates both fields, rejects a duplicate count
	''' or name, and blocks changes to a row whose count is used in
	''' PubData.FasteForskydeligeProgrammer. It then replaces or adds the row and returns to list
	''' mode. Changes stay in the list view until OK is pressed in list mode.
	''' </summary>
	Public Sub Opdater()
		Dim Cursor, AntalDage As Integer
		Dim Linie2 As ListViewItem
		If IsValidTal(txtAntalDage.Text, 0, -58, 200, lblAntalDag.Text) = False Then
			txtAntalDage.Select()
			Exit Sub
		End If
		If IsValidStreng(txtForskDagNavn.Text, 1, 30, lblNavn.Text) = False Then
			txtForskDagNavn.Select()
			Exit Sub
		End If
		' No row has index -2, so when adding, every row is checked for duplicates. When
		' modifying, the edited row is skipped so it may keep its own count or name.
		If OpdaterType = "A" Then
			Cursor = -2
		Else
			Cursor = livForskDage.SelectedIndices(0)
		End If
		For Each MyListItem As ListViewItem In livForskDage.Items
			If MyListItem.Index <> Cursor Then
				' Counts are compared as text, exactly as shown in the list.
				If MyListItem.Text = txtAntalDage.Text Then
					SkrivFejl(2087, "N", My.Resources.medd2087, txtAntalDage.Text, "", "")
					Exit Sub
				End If
				If MyListItem.SubItems(1).Text = txtForskDagNavn.Text Then
					SkrivFejl(2088, "N", My.Resources.medd2088, txtForskDagNavn.Text, "", "")
					Exit Sub
				End If
			End If
		Next
		' The original row's count is checked, not the new one, so for a row in use even a change
		' of name alone is refused with message 2091.
		If OpdaterType = "M" Then
			Cursor = livForskDage.SelectedIndices(0)
			AntalDage = Str2Tal(livForskDage.Items(Cursor).SubItems(0).Text)
			If PubData.FasteForskydeligeProgrammer Is Nothing = False Then
				For Cursor = PubData.FasteForskydeligeProgrammer.GetLowerBound(0) To PubData.FasteForskydeligeProgrammer.GetUpperBound(0)
					If PubData.FasteForskydeligeProgrammer(Cursor).AntalDage = AntalDage Then
						SkrivFejl(2091, "N", My.Resources.medd2091, AntalDage, "", "")
						txtAntalDage.Select()
						Exit Sub
					End If
				Next
			End If
		End If
		Linie2 = New ListViewItem(txtAntalDage.Text)
		Linie2.SubItems.Clear()
		Linie2.Text = txtAntalDage.Text
		Linie2.SubItems.Add(txtForskDagNavn.Text)
		' The old row is removed by the still-selected index before the new row is added.
		If OpdaterType = "M" Then
			livForskDage.Items.RemoveAt(livForskDage.SelectedIndices(0))
		End If
		livForskDage.Items.Add(Linie2)
		SaetEnabled("VisListe")
		' The new row's position is looked up because the sorter may place it anywhere, not
		' necessarily last.
		Cursor = livForskDage.Items.IndexOf(Linie2)
		livForskDage.Items(Cursor).Selected = True
		livForskDage.Items(Cursor).Focused = True
		livForskDage.Items(Cursor).EnsureVisible()
		livForskDage.Select()
	End Sub
	Private Sub livForskDage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles livForskDage.SelectedIndexChanged
		Dim Cursor As Object
		Debug.Print(String.Format("Line {0}  frmKalender forskydeligedage Index", (New StackTrace(New StackFrame(True))).GetFrame(0).GetFileLineNumber))
		' With no selection the edit fields are cleared and Modify and Delete are disabled.
		If livForskDage.SelectedIndices.Count = 0 Then
			txtAntalDage.Text = ""
			txtForskDagNavn.Text = ""
			btnModify.Enabled = False
			btnDelete.Enabled = False
		Else
			' If several rows are selected, the last one in SelectedIndices ends up in the edit
			' fields.
			For Each Cursor In livForskDage.SelectedIndices
				txtAntalDage.Text = livForskDage.Items(Cursor).SubItems(0).Text
				txtForskDagNavn.Text = livForskDage.Items(Cursor).SubItems(1).Text
			Next
			btnModify.Enabled = True
			btnDelete.Enabled = True
		End If
	End Sub

	Private Sub txtAntalDage_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAntalDage.Leave
		' Normalises the typed count on leaving the box, before Opdater compares it as text with
		' the list.
		txtAntalDage.Text = FormatInputTal(txtAntalDage.Text, 0)
	End Sub

	Private Sub txtForskDagNavn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtForskDagNavn.Leave
		' Names are normalised the same way, in this box and in each Advent box below.
		txtForskDagNavn.Text = FormatInputString(txtForskDagNavn.Text)
	End Sub

	Private Sub txtAdvent1Sat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles TxtAdvent1Sat.Leave
		TxtAdvent1Sat.Text = FormatInputString(TxtAdvent1Sat.Text)
	End Sub

	Private Sub txtAdvent1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent1.Leave
		txtAdvent1.Text = FormatInputString(txtAdvent1.Text)
	End Sub

	Private Sub txtAdvent2Sat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent2Sat.Leave
		txtAdvent2Sat.Text = FormatInputString(txtAdvent2Sat.Text)
	End Sub

	Private Sub txtAdvent2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent2.Leave
		txtAdvent2.Text = FormatInputString(txtAdvent2.Text)
	End Sub

	Private Sub txtAdvent3Sat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent3Sat.Leave
		txtAdvent3Sat.Text = FormatInputString(txtAdvent3Sat.Text)
	End Sub

	Private Sub txtAdvent3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent3.Leave
		txtAdvent3.Text = FormatInputString(txtAdvent3.Text)
	End Sub

	Private Sub txtAdvent4Sat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent4Sat.Leave
		txtAdvent4Sat.Text = FormatInputString(txtAdvent4Sat.Text)
	End Sub

	Private Sub txtAdvent4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles txtAdvent4.Leave
		txtAdvent4.Text = FormatInputString(txtAdvent4.Text)
	End Sub

	Private Sub Sub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
	 Handles Me.KeyDown
		' F1 or the Help key opens the help topic for this form.
		If e.KeyCode = System.Windows.Forms.Keys.F1 Or e.KeyCode = System.Windows.Forms.Keys.Help Then
			VisHjaelp(Me, bmHjaelp.frmKalenderForskydeligDage)
			e.Handled = True
		End If
	End Sub

	Private Sub frmControl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
	 Handles Me.KeyUp
		' PrintScreen without Alt, Ctrl or Shift prints the form; other keys are left unhandled.
		If e.KeyCode = System.Windows.Forms.Keys.PrintScreen AndAlso e.Alt = False AndAlso e.Control = False AndAlso _
		  e.Shift = False Then
			jpPrtForm.Print(Me)
			e.Handled = True
		Else
			e.Handled = False
		End If
	End Sub
End Class
