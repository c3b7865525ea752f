''' <summary>
''' Lets the user manage the folders that sit beside the data folder PubIni.Datafilsti in its parent
''' directory. Additions, renames and removals are recorded only in the list view, and they are
''' applied to disk when OK is pressed in list mode. Each row keeps the wanted name in its visible
''' column and the folder's name on disk in a hidden second column, which is empty for rows added in
''' this session. The OK step derives every disk operation by comparing the two columns. OpdaterType
''' holds the mode: "-" while browsing, or "A" and "M" while txtNavn is edited, in which case OK
''' calls Opdater to commit the edit to the list and Cancel drops it. Load must run first, since it
''' sets the paths the other methods read.
''' </summary>
Public Class frmFlereDP2000

    ''' <summary>
    ''' Mode flag: "-" in list mode, "A" while adding a name, "M" while modifying the selected row;
    ''' OK and Cancel branch on it.
    ''' </summary>
    Dim OpdaterType As String
    ''' <summary>
    ''' Last path segment of PubIni.Datafilsti; Opdater rejects any entry with this name, compared
    ''' without regard to case.
    ''' </summary>
    Dim CurrentKonfig As String
    ''' <summary>
    ''' Parent folder of PubIni.Datafilsti, whose top-level subfolders are the ones listed and
    ''' changed.
    ''' </summary>
    Dim CurrentKonfigSti As String

    ''' <summary>
    ''' In list mode, applies the list to disk in three passes: it deletes folders no row still
    ''' claims, then creates new folders and stages renames, then finishes the renames. In edit mode
    ''' it only commits the pending edit through Opdater.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Moving focus to the button makes txtNavn's Leave handler run FormatInputString before
        ' Opdater reads the text.
        OK_Button.Select()
        Dim b As Integer
        Dim found As Boolean

        If OpdaterType = "-" Then
            'Slet bortfaldne direktorier.
            'Vi bruger vb.net's komplette indoor - outdoor system IO
            For Each foundDirectory As String In My.Computer.FileSystem.GetDirectories(CurrentKonfigSti,
                                                                                        Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly)
                Dim foundDirectoryInfo As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(foundDirectory)
                'Vi sletter ikke datafilsti
                If UCase(foundDirectoryInfo.FullName) <> UCase(PubIni.Datafilsti) Then
                    found = False
                    ' A folder survives if any row's hidden original-name column matches it, so
                    ' renamed rows keep their folder for the rename pass. Rows added this session
                    ' have an empty original name and protect nothing. Example: folder "Test" with
                    ' a row showing "Prod" and original "Test" is kept; once that row is removed,
                    ' "Test" is unmatched and gets deleted.
                    For b = 0 To livKonfig.Items.Count - 1
                        If UCase(foundDirectoryInfo.Name) = UCase(livKonfig.Items(b).SubItems(1).Text) Then
                            'Direktory i brug
                            found = True
                            Exit For
                        End If
                    Next
                    If Not found Then
                        'Direktory abandoned
                        Try
                            ' AllDialogs with ThrowException shows the shell's confirmation and
                            ' progress, and a user cancel raises OperationCanceledException,
                            ' caught below; the folder goes to the Recycle Bin. Deleting before
                            ' creating lets a new row reuse a deleted folder's name.
                            My.Computer.FileSystem.DeleteDirectory(foundDirectoryInfo.FullName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                            'Logfil
                            SkrivFejl(3140, "I", My.Resources.medd3140, foundDirectoryInfo.FullName, "", "")
                        Catch ex As OperationCanceledException
                            ' User declined the deletion: a warning is logged and the form closes
                            ' with Cancel; folders deleted in earlier iterations stay deleted.
                            SkrivFejl(3141, "W", My.Resources.medd3141, Me.Text, "", "")
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        Catch ex As Exception
                            ' Any other failure stops the whole apply at this folder and closes
                            ' with Cancel; steps already done are not rolled back.
                            SkrivFejl(3142, "N", My.Resources.medd3142 & " " & foundDirectoryInfo.FullName & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, "")
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        End Try
                    End If
                End If
            Next
            ' Renamed folders first get a temporary name and take their new names after the loop,
            ' so one folder may take another's old name or change only its letter case.
            Dim omdoeb As New List(Of KeyValuePair(Of String, String))
            For Each lvitem As ListViewItem In livKonfig.Items
                ' Rows whose two columns match are unchanged and need no disk work; the comparison
                ' is case-sensitive, so a case-only rename counts as a change.
                If lvitem.SubItems(0).Text <> lvitem.SubItems(1).Text Then
                    ' An empty original name marks a row added in this session, so a folder is
                    ' created for it.
                    If lvitem.SubItems(1).Text = "" Then
                        'Indsat
                        Dim kd As String = My.Computer.FileSystem.CombinePath(CurrentKonfigSti, lvitem.SubItems(0).Text)
                        Try
                            My.Computer.FileSystem.CreateDirectory(kd)
                            'Logfil
                            SkrivFejl(3143, "I", My.Resources.medd3143, kd, "", "")
                        Catch ex As Exception
                            SkrivFejl(3144, "N", My.Resources.medd3144 & " " & kd & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, "")
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        End Try
                    Else
                        'Slettet og Indsat
                        'Omdøb.
                        Dim kdo As String = My.Computer.FileSystem.CombinePath(CurrentKonfigSti, lvitem.SubItems(1).Text)
                        Try
                            ' A GUID in "N" format is 32 hex digits without hyphens, so it is
                            ' unlikely to clash with an existing folder name.
                            Dim tmpNavn As String = Guid.NewGuid().ToString("N")
                            My.Computer.FileSystem.RenameDirectory(kdo, tmpNavn)
                            ' The key is the full temporary path and the value the bare target
                            ' name, because RenameDirectory takes a path for the folder but only a
                            ' name for its new name.
                            omdoeb.Add(New KeyValuePair(Of String, String)(My.Computer.FileSystem.CombinePath(CurrentKonfigSti, tmpNavn), lvitem.SubItems(0).Text))
                        Catch ex As Exception
                            SkrivFejl(3145, "N", My.Resources.medd3145 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, kdo)
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        End Try
                    End If
                End If
            Next
            ' Second phase: every staged folder now takes its final name; all old names are free
            ' by now, so swaps such as A→B plus B→A succeed.
            For Each par As KeyValuePair(Of String, String) In omdoeb
                Try
                    My.Computer.FileSystem.RenameDirectory(par.Key, par.Value)
                Catch ex As Exception
                    ' Logged with the temporary path, since that is the folder the failed rename
                    ' acted on.
                    SkrivFejl(3145, "N", My.Resources.medd3145 & vbNewLine & PubSystemfejlMedd, Err.Number, Err.Description, par.Key)
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End Try
            Next
            ' OK is returned only after all three passes finish without an error.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' Edit mode: OK validates the typed name and commits it to the list, not to disk.
            Opdater()
        End If

    End Sub

    ''' <summary>
    ''' In list mode Cancel closes without touching disk; in edit mode it drops the typed name and
    ''' keeps the form open.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Cancel_Button.Select()
        If OpdaterType = "-" Then
            'Vi luker
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Else
            'Sæt Viser tilbage
            SaetEnabled("VisListe")
            livKonfig.Select()
            If livKonfig.SelectedIndices.Count > 0 Then
                Dim currentItemSelected As Integer = livKonfig.SelectedIndices(0)
                ' Deselecting and reselecting raises SelectedIndexChanged, which refills txtNavn
                ' with the row's stored name and re-enables Modify and Delete, which SaetEnabled
                ' has just disabled.
                livKonfig.Items(currentItemSelected).Selected = False
                livKonfig.Items(currentItemSelected).Selected = True
                livKonfig.Items(currentItemSelected).Focused = True
                livKonfig.Items(currentItemSelected).EnsureVisible()
            End If
            ' None keeps the dialog open after the click.
            Me.DialogResult = System.Windows.Forms.DialogResult.None

        End If

    End Sub

    Private Sub frmFlereDP2000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.

        'Vi henter information om vores default konfigurationsfil.
        CurrentKonfig = My.Computer.FileSystem.GetName(PubIni.Datafilsti)
        ' CurrentKonfigSti is the directory scanned here and again in the OK pass.
        CurrentKonfigSti = My.Computer.FileSystem.GetParentPath(PubIni.Datafilsti)
        lblCurrent1.Text = CurrentKonfig

        livKonfig.Clear()
        livKonfig.View = View.Details
        livKonfig.AllowColumnReorder = True
        livKonfig.FullRowSelect = True
        livKonfig.GridLines = True
        ' Ascending sort on row text keeps rows alphabetical, so rows added later land at a sorted
        ' position, which is why Opdater finds its new row with IndexOf.
        livKonfig.Sorting = SortOrder.Ascending

        livKonfig.Columns.Add(My.Resources.flereNavn, 210, HorizontalAlignment.Left)
        ' Width 0 hides the original-name column; only code reads it.
        livKonfig.Columns.Add(My.Resources.flereGlNavn, 0, HorizontalAlignment.Left)

        'Vi bruger vb.net's komplette indoor - outdoor system IO
        For Each foundDirectory As String In My.Computer.FileSystem.GetDirectories(CurrentKonfigSti,
                                                                                    Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly)
            Dim foundDirectoryInfo As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(foundDirectory)
            'Vi viser ikke datafilsti
            If UCase(foundDirectoryInfo.FullName) <> UCase(PubIni.Datafilsti) Then
                Dim lvitem As New ListViewItem(foundDirectoryInfo.Name)
                ' Clearing and then setting Text leaves a single subitem, so the Add below becomes
                ' index 1, the hidden original-name column; both columns match, so an untouched
                ' row causes no disk operation.
                lvitem.SubItems.Clear()
                lvitem.Text = foundDirectoryInfo.Name
                lvitem.SubItems.Add(foundDirectoryInfo.Name)
                livKonfig.Items.Add(lvitem)
            End If
        Next

        'Afgør det korrekte enabled status
        SaetEnabled("VisListe")
        ' Starts with the first row selected, so SelectedIndexChanged enables Modify and Delete
        ' straight away.
        If livKonfig.Items.Count > 0 Then
            Dim counter As Integer
            'Fjerner markeringen fra alle elementer i Listview
            For counter = 0 To livKonfig.Items.Count - 1
                livKonfig.Items(counter).Selected = False
            Next
            livKonfig.Items(0).Selected = True
            livKonfig.Items(0).Focused = True
            livKonfig.Items(0).EnsureVisible()
        End If

        livKonfig.Select()

    End Sub

    ''' <summary>
    ''' "VisListe" enables browsing and resets the mode to "-"; "Opdater" locks the list and buttons
    ''' and opens txtNavn for editing; any other value changes nothing. Modify and Delete stay
    ''' disabled in both cases and come back only through SelectedIndexChanged.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)
        'Afgør det korrekte enabled status
        Select Case type
            Case "VisListe"
                livKonfig.Enabled = True
                btnAdd.Enabled = True
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtNavn.Enabled = False
                OpdaterType = "-"
            Case "Opdater"
                livKonfig.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtNavn.Enabled = True
        End Select

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        SaetEnabled("Opdater")
        ' SaetEnabled("Opdater") leaves the mode untouched, so it is set here; "A" makes Opdater
        ' check every row for duplicates and give the new row an empty original name.
        OpdaterType = "A"
        txtNavn.Select()

    End Sub

    ''' <summary>
    ''' The Modify button and a double-click on the list share Ret.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click

        Ret()

    End Sub

    Private Sub livUdgange_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livKonfig.DoubleClick

        Ret()

    End Sub

    ''' <summary>
    ''' Enters modify mode for the selected row; txtNavn already holds that row's name from
    ''' SelectedIndexChanged.
    ''' </summary>
    Public Sub Ret()

        SaetEnabled("Opdater")
        OpdaterType = "M"
        txtNavn.Select()

    End Sub

    ''' <summary>
    ''' Removes the row from the list only; its folder is deleted at OK because no row then claims
    ''' its original name. A selection must exist, which holds because only SelectedIndexChanged
    ''' enables this button, and only when something is selected.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim currentItemrec As Integer = livKonfig.SelectedIndices(0)
        Dim outputnummer As String = livKonfig.Items(currentItemrec).SubItems(0).Text
        currentItemrec = livKonfig.SelectedIndices(0)
        livKonfig.Items.RemoveAt(currentItemrec)
        ' Keeps the selection on a neighbouring row: with 3 rows and index 2 removed, Count
        ' becomes 2, so 2 > 1 and index 1 is selected; removing the only row gives -1, and nothing
        ' is selected.
        If currentItemrec > livKonfig.Items.Count - 1 Then
            currentItemrec = currentItemrec - 1
        End If

        'Går ind i vis tilstand
        SaetEnabled("VisListe")
        If currentItemrec >= 0 Then
            livKonfig.Items(currentItemrec).Selected = True
            livKonfig.Items(currentItemrec).Focused = True
            livKonfig.Items(currentItemrec).EnsureVisible()
        End If
        livKonfig.Select()


    End Sub

    ''' <summary>
    ''' Validates txtNavn and, if every check passes, writes it into the list and returns to list
    ''' mode; on any failure the form stays in edit mode.
    ''' </summary>
    Public Sub Opdater()

        ' After IsValidStreng with bounds 1 and 30, the name is rejected if it has characters
        ' Windows forbids in folder names, or a comma, period or apostrophe; the same set is
        ' passed to the message.
        If Not IsValidStreng(txtNavn.Text, 1, 30, lblNavn.Text) Then
            txtNavn.Select()
        ElseIf InStr(txtNavn.Text, ".") > 0 _
        Or InStr(txtNavn.Text, ",") > 0 _
        Or InStr(txtNavn.Text, "/") > 0 _
        Or InStr(txtNavn.Text, "\") > 0 _
        Or InStr(txtNavn.Text, ":") > 0 _
        Or InStr(txtNavn.Text, ">") > 0 _
        Or InStr(txtNavn.Text, "<") > 0 _
        Or InStr(txtNavn.Text, "?") > 0 _
        Or InStr(txtNavn.Text, "|") > 0 _
        Or InStr(txtNavn.Text, "*") > 0 _
        Or InStr(txtNavn.Text, Chr(34)) > 0 _
        Or InStr(txtNavn.Text, "'") > 0 Then
            'Der er ugyldige tegn i navnet
            SkrivFejl(3146, "N", My.Resources.medd3146, ",./\:><?|*""'", "", "")
            txtNavn.Select()
        Else
            ' Case-insensitive, matching how Windows compares folder names.
            If UCase(txtNavn.Text) = UCase(CurrentKonfig) Then
                'Elementets navn er identisk med datafilnavnet.
                SkrivFejl(3147, "N", My.Resources.medd3147, "", "", "")
            Else
                Dim tmpSelectedIndex As Integer
                If OpdaterType = "A" Then
                    ' -2 matches no row index, so in add mode every row is checked; in modify mode
                    ' the edited row is skipped, so it may keep or only recase its own name.
                    tmpSelectedIndex = -2
                Else
                    tmpSelectedIndex = livKonfig.SelectedIndices(0)
                End If

                For Each currentItem As ListViewItem In livKonfig.Items
                    If currentItem.Index <> tmpSelectedIndex Then
                        If UCase(currentItem.Text) = UCase(txtNavn.Text) Then
                            'Elementets navn er identisk med et eksisterende element
                            SkrivFejl(3148, "N", My.Resources.medd3148, txtNavn.Text, "", "")
                            Return
                        End If
                    End If
                Next

                Dim lvitem As New ListViewItem(txtNavn.Text)
                lvitem.SubItems.Clear()
                lvitem.Text = txtNavn.Text
                If OpdaterType = "A" Then
                    lvitem.SubItems.Add("")
                Else
                    ' Modify carries over the original disk name, so OK renames the existing
                    ' folder; editing a row added this session keeps its empty original, so it is
                    ' still created.
                    lvitem.SubItems.Add(livKonfig.Items(livKonfig.SelectedIndices(0)).SubItems(1).Text)
                End If

                If OpdaterType = "M" Then
                    ' The old row is removed before Add, and ascending sorting then places the new
                    ' row alphabetically.
                    livKonfig.Items.RemoveAt(livKonfig.SelectedIndices(0))
                End If

                livKonfig.Items.Add(lvitem)

                'Går ind i vis tilstand
                SaetEnabled("VisListe")
                'Vi sætter og aktivere den valgte post
                tmpSelectedIndex = livKonfig.Items.IndexOf(lvitem)
                ' Uses the index found by IndexOf, since sorting may have moved the row.
                livKonfig.Items(tmpSelectedIndex).Selected = True
                livKonfig.Items(tmpSelectedIndex).Focused = True
                livKonfig.Items(tmpSelectedIndex).EnsureVisible()
                livKonfig.Select()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps txtNavn showing the selected row's name and enables Modify and Delete only while
    ''' something is selected; with several rows selected, the last one's text remains.
    ''' </summary>
    Private Sub livUdgange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livKonfig.SelectedIndexChanged

        If livKonfig.SelectedIndices.Count = 0 Then
            txtNavn.Text = ""
            btnModify.Enabled = False
            btnDelete.Enabled = False
        Else
            For Each currentItemSelected As Object In livKonfig.SelectedIndices
                txtNavn.Text = livKonfig.Items(currentItemSelected).Text
            Next
            btnModify.Enabled = True
            btnDelete.Enabled = True
        End If

    End Sub

    Private Sub txtUdgangNavn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNavn.Leave

        ' Normalises the typed name with FormatInputString whenever focus leaves the box,
        ' including when OK or Cancel takes focus.
        txtNavn.Text = FormatInputString(txtNavn.Text)

    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' F1 or the Help key opens this form's help topic and stops further handling of the key.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmFlereDP2000)
            e.Handled = True
        End If

    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Print Screen with no modifier prints the form; every other key is passed on unhandled.
        If e.KeyCode = Keys.Snapshot And Not e.Alt And Not e.Control And Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

End Class
