''' <summary>
''' Edits a list of program entries, each tied to a concrete date. Each row in livProgrammer holds a
''' date, time, program code, name and duration, and the list is loaded from and written back to
''' PubData.KonkretDatoprogram. Loading fills a combo box from PubData.Ringeprogram and
''' PubData.Klokkespil and, when PubiCalUsed is set, merges rows read from iCal.txt in the data
''' folder. Add, Modify and Copy put the form into an edit mode held in OpdaterType; OK or the save
''' buttons apply it through Opdater or Kopier, and a successful edit returns to list mode through
''' SaetEnabled("VisListe"). BtnGem and BtnUpload copy the rows into PubData, log the change and
''' write the configuration through Gemdata, and Upload then also uploads it.
''' </summary>
Public Class FrmKalenderKonkret
    ''' <summary>
    ''' Edit mode: "-" means plain list view (set only by SaetEnabled("VisListe")), "A" add, "M"
    ''' modify the selected row, "K" copy a day from the calendar. OK, Cancel and Update branch on
    ''' it.
    ''' </summary>
    Private OpdaterType As String
    ''' <summary>
    ''' True when iCal.txt was found while loading in iCal mode.
    ''' </summary>
    Private iCalCalenderExist As Boolean
    ''' <summary>
    ''' True when at least one row from iCal.txt was added to the list because no existing row had
    ''' the same key.
    ''' </summary>
    Private iCalInsert As Boolean

    ''' <summary>
    ''' Returns False, and writes nothing, when the overlap check fails or the user answers No to
    ''' question 3013; in both cases the save buttons leave the form open.
    ''' </summary>
    Private Function Gemdata() As Boolean
        CheckMglOverførselKalender(HentNu.Date, False)

        ' Checks for overlapping programs from today to PubData.AntalMdr.TilDP2000 months ahead.
        ' If the check fails, nothing is written and the result is False.
        If CheckOverlappendePgm(HentNu.Date, HentNu.Date.AddMonths(PubData.AntalMdr.TilDP2000)) = False Then Exit Function

        ' The question is only asked when none of the three current timestamps is later than its
        ' stored counterpart in PubData.Datoer; if any one is later, saving goes ahead without
        ' asking.
        If PubAktuelleDatoer.SidsteRettelseForhandlerDp2000 <= PubData.Datoer.SidsteRettelseForhandlerDp2000 And
            PubAktuelleDatoer.SidsteRettelseBrugerDp2000 <= PubData.Datoer.SidsteRettelseBrugerDp2000 And
            PubAktuelleDatoer.SidsteUpload <= PubData.Datoer.SidsteUpload Then
            If SkrivSpg(3013, "N", My.Resources.medd3013, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) = DialogResult.No Then
                Exit Function
            End If
        End If

        frmStatus.SaetStatusPaaSkaerm()

        ' The online substatus is set before writing, so it is already marked as a configuration
        ' change when SkrivMelnovik runs.
        If PubOnline Then PubOnlineSubStatus = bmOnlineSubstatus.KonfigRettet
        ' A failed write is reported as error 3010, but the function still returns True, so the
        ' caller closes the form and Upload still uploads.
        If SkrivMelnovik() = False Then
            SkrivFejl(3010, "E", My.Resources.medd3010, "", "", "")
        End If
        Return True

    End Function

    ''' <summary>
    ''' Used by the save buttons: applies any pending edit first, then copies every row into
    ''' PubData. The rows copied are whatever the list holds after that attempt, including when
    ''' validation rejected the edit.
    ''' </summary>
    Private Sub Update()
        OK_Button.Select()
        If OpdaterType = "K" Then Kopier()
        ' A successful Kopier ends in SaetEnabled("VisListe"), which sets OpdaterType to "-", so
        ' this second test normally sees the new value and skips Opdater.
        If OpdaterType <> "-" Then Opdater()

        ' One array element per row. An empty list gives ReDim (-1), which is a zero-length array
        ' rather than Nothing.
        ReDim PubData.KonkretDatoprogram(livProgrammer.Items.Count - 1)
        Dim i As Integer = 0
        For Each x As ListViewItem In livProgrammer.Items
            ' Columns are read by position: 0 date, 1 time, 2 program code. Name and duration (3
            ' and 4) are not stored, because they come from the program tables by code.
            PubData.KonkretDatoprogram(i).Dato = DatoVaerdi(x.SubItems(0).Text)
            PubData.KonkretDatoprogram(i).Tid = TimeValue(x.SubItems(1).Text)
            PubData.KonkretDatoprogram(i).RelativTil = 0
            PubData.KonkretDatoprogram(i).Programkode = x.SubItems(2).Text
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' In an edit mode, OK only applies the edit and keeps the form open. Only in list mode does it
    ''' store the rows, log the change and close with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        If OpdaterType = "K" Then
            Kopier()
        ElseIf OpdaterType <> "-" Then
            Opdater()
        Else
            ReDim PubData.KonkretDatoprogram(livProgrammer.Items.Count - 1)
            Dim i As Integer = 0
            For Each x As ListViewItem In livProgrammer.Items
                PubData.KonkretDatoprogram(i).Dato = DatoVaerdi(x.SubItems(0).Text)
                PubData.KonkretDatoprogram(i).Tid = TimeValue(x.SubItems(1).Text)
                PubData.KonkretDatoprogram(i).RelativTil = 0
                PubData.KonkretDatoprogram(i).Programkode = x.SubItems(2).Text
                i += 1
            Next

            RegistrerRettelse(PubLogonNiveau, Me.Text)                              ' Gem evt. rettelse
            DialogResult = Windows.Forms.DialogResult.OK                'Closing
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        ' In an edit mode, Cancel drops the edit and returns to the list without closing. In list
        ' mode it closes with Cancel.
        If OpdaterType <> "-" Then
            SaetEnabled("VisListe")
            Me.livProgrammer.Select()
            If Me.livProgrammer.SelectedIndices.Count > 0 Then
                Dim i As Integer = Me.livProgrammer.SelectedIndices(0)
                ' Deselecting and reselecting the same row raises SelectedIndexChanged again,
                ' which reloads the input fields from that row and discards what was typed.
                Me.livProgrammer.Items.Item(i).Selected = False
                Me.livProgrammer.Items.Item(i).Selected = True
                Me.livProgrammer.Items.Item(i).Focused = True
                Me.livProgrammer.Items.Item(i).EnsureVisible()
            End If
            ' None keeps the dialog open; the Cancel button's own DialogResult is cleared in Load
            ' for the same reason.
            DialogResult = Windows.Forms.DialogResult.None              'Closing
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel            'Closing
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The iCal variant of Load's list filling. It builds the same combo box and columns, gives
    ''' each stored row a Name key, then adds rows from iCal.txt whose key is not yet present.
    ''' </summary>
    Public Sub FrmKalenderKonkretiCal()
        Dim i, pgmindex As Integer
        Dim aldersrest As Integer = 0

        'Fyld comboboxen
        Me.cboProgrammer.Items.Clear()

        If PubData.Ringeprogram IsNot Nothing Then
            For i = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                ' Combo text has the form "code name (duration)". FindProgramkode,
                ' FindProgramnavn, FindProgramVarighed and Opdater's duplicate check all parse or
                ' rebuild exactly this form.
                Me.cboProgrammer.Items.Add(PubData.Ringeprogram(i).Programkode & " " & PubData.Ringeprogram(i).Programnavn & " " & "(" & MSek2HmsEdit(PubData.Ringeprogram(i).Varighed) & ")")
            Next
        End If

        If PubData.Klokkespil IsNot Nothing Then
            For i = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                Me.cboProgrammer.Items.Add(PubData.Klokkespil(i).Programkode & " " & PubData.Klokkespil(i).Programnavn & " " & "(" & MSek2HmsEdit(PubData.Klokkespil(i).Varighed) & ")")
            Next
        End If

        If Me.cboProgrammer.Items.Count > 0 Then Me.cboProgrammer.SelectedIndex = 0

        'Fyld listview
        Me.livProgrammer.Clear()
        Me.livProgrammer.View = View.Details

        Me.livProgrammer.AllowColumnReorder = True
        Me.livProgrammer.FullRowSelect = True
        Me.livProgrammer.GridLines = True
        ' The comparer orders rows by date, then time, then code; see ListViewItemComparer.
        Me.livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)
        Me.livProgrammer.Columns.Add(My.Resources.kalgDato, 80, HorizontalAlignment.Right)
        Me.livProgrammer.Columns.Add(My.Resources.kalgTidspunkt, 80, HorizontalAlignment.Right)
        Me.livProgrammer.Columns.Add(My.Resources.kalgPgm, 55, HorizontalAlignment.Right)
        Me.livProgrammer.Columns.Add(My.Resources.kalgPgmnavn, 180, HorizontalAlignment.Left)
        Me.livProgrammer.Columns.Add(My.Resources.kalgVarighed, Me.livProgrammer.Width - 381, HorizontalAlignment.Left)
        Me.livProgrammer.Sorting = Windows.Forms.SortOrder.Descending

        If PubData.KonkretDatoprogram IsNot Nothing Then
            For i = PubData.KonkretDatoprogram.GetLowerBound(0) To PubData.KonkretDatoprogram.GetUpperBound(0)
                Dim objItem As New ListViewItem(Dato2ShortDateString(PubData.KonkretDatoprogram(i).Dato))

                ' Clearing the subitems also clears the text passed to the constructor, so the
                ' text is set again before columns 1 to 4 are added as subitems.
                objItem.SubItems.Clear()

                objItem.Text = Dato2ShortDateString(PubData.KonkretDatoprogram(i).Dato)
                objItem.SubItems.Add(Dato2LongTimeString(PubData.KonkretDatoprogram(i).Tid))
                objItem.SubItems.Add(PubData.KonkretDatoprogram(i).Programkode)
                ' A code starting with "C" is looked up in Klokkespil, any other code in
                ' Ringeprogram; the iCal lines below use the same rule.
                If Mid$(PubData.KonkretDatoprogram(i).Programkode, 1, 1) = "C" Then
                    pgmindex = PubData.GetKlokkespilIndex(PubData.KonkretDatoprogram(i).Programkode)
                    objItem.SubItems.Add(PubData.Klokkespil(pgmindex).Programnavn)
                    objItem.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(pgmindex).Varighed))
                Else
                    pgmindex = PubData.GetProgramIndex(PubData.KonkretDatoprogram(i).Programkode)
                    objItem.SubItems.Add(PubData.Ringeprogram(pgmindex).Programnavn)
                    objItem.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(pgmindex).Varighed))
                End If
                ' The Name is the lookup key for ContainsKey below. A line from iCal.txt is
                ' skipped only if its date, time and code text, joined the same way, equal this
                ' string exactly.
                objItem.Name = Dato2ShortDateString(PubData.KonkretDatoprogram(i).Dato) & CStr(PubData.KonkretDatoprogram(i).Tid) & PubData.KonkretDatoprogram(i).Programkode
                Me.livProgrammer.Items.Add(objItem)
            Next
        End If

        iCalInsert = False
        iCalCalenderExist = False
        Dim strPath As String = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, "iCal.txt")       ' Læg sammen fra path + filnavn
        If My.Computer.FileSystem.FileExists(strPath) Then                                              ' Filen skal være der

            iCalCalenderExist = True                                                                        ' it Exists
            Dim ticalFile As System.IO.TextReader = My.Computer.FileSystem.OpenTextFileReader(strPath)

            ' The file is read line by line until ReadLine returns Nothing at end of file.
            Dim ticalLine As String = ticalFile.ReadLine()

            Dim Dato As String = Nothing
            Dim Tid As String = Nothing
            Dim pgmnr As String = Nothing

            While Not IsNothing(ticalLine)

                ' Fixed columns: characters 1-4, 5-6 and 7-8 are rebuilt as day-month-year with
                ' dashes, 10-15 as hh:mm:ss, and 17-20 are the program code. A line
                ' "YYYYMMDD?HHMMSS?CCCC" gives date "DD-MM-YYYY", time "HH:MM:SS" and code "CCCC".
                Dato = Mid$(ticalLine, 7, 2) & "-" & Mid$(ticalLine, 5, 2) & "-" & Mid$(ticalLine, 1, 4)
                Tid = Mid$(ticalLine, 10, 2) & ":" & Mid$(ticalLine, 12, 2) & ":" & Mid$(ticalLine, 14, 2)
                pgmnr = Mid$(ticalLine, 17, 4)

                Dim objItem As New ListViewItem(Dato)

                objItem.Text = Dato
                objItem.SubItems.Add(Tid)
                objItem.SubItems.Add(pgmnr)
                ' An unknown code is logged, and only its own line is skipped.
                Try
                    If pgmnr.StartsWith("C") Then
                        pgmindex = PubData.GetKlokkespilIndex(pgmnr)
                        objItem.SubItems.Add(PubData.Klokkespil(pgmindex).Programnavn)
                        objItem.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(pgmindex).Varighed))
                        ' Rows taken from the file are shown in bold; rows whose code does not
                        ' start with "C" also get a yellow background.
                        objItem.Font = New Font(objItem.Font, FontStyle.Bold)
                    Else
                        pgmindex = PubData.GetProgramIndex(pgmnr)
                        objItem.SubItems.Add(PubData.Ringeprogram(pgmindex).Programnavn)
                        objItem.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(pgmindex).Varighed))
                        objItem.Font = New Font(objItem.Font, FontStyle.Bold)
                        objItem.BackColor = Color.Yellow
                    End If
                Catch ex As Exception
                    SkriviCallog(4202, "E", My.Resources.medd4202 & pgmnr, "", "", "", "")
                    ' The next line must be read before Continue While; without it the loop would
                    ' process the same line forever.
                    ticalLine = ticalFile.ReadLine()
                    Continue While
                End Try

                Dim strkey As String = Dato & Tid & pgmnr

                If Not Me.livProgrammer.Items.ContainsKey(strkey) Then
                    iCalInsert = True
                    Me.livProgrammer.Items.Add(objItem)
                End If

                ticalLine = ticalFile.ReadLine()
            End While

            ticalFile.Close()
        End If

        SaetEnabled("VisListe")

        ' Every row is deselected before the first one is selected, so exactly one row is selected
        ' and SelectedIndexChanged fills the input fields from it.
        If Me.livProgrammer.Items.Count > 0 Then
            For i = 0 To Me.livProgrammer.Items.Count - 1
                Me.livProgrammer.Items.Item(i).Selected = False
            Next
            Me.livProgrammer.Items.Item(0).Selected = True
            Me.livProgrammer.Items.Item(0).Focused = True
            Me.livProgrammer.Items.Item(0).EnsureVisible()
        End If

        aldersrest = Me.livProgrammer.Items.Count
        Me.livProgrammer.Select()

    End Sub

    Private Sub FrmKalenderKonkret_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs before any list filling, so the Cancel button never closes the form by itself.
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.
        Dim i As Integer
        Dim pgmindex As Integer

        Me.BtnGem.Text = My.Resources.Gem
        Me.BtnUpload.Text = My.Resources.GemUpload


        ' With iCal in use, FrmKalenderKonkretiCal does all the filling; otherwise the same steps
        ' run here, without Name keys and without the file.
        If PubiCalUsed Then
            FrmKalenderKonkretiCal()
        Else
            'Fyld comboboxen
            Me.cboProgrammer.Items.Clear()

            If PubData.Ringeprogram IsNot Nothing Then
                For i = PubData.Ringeprogram.GetLowerBound(0) To PubData.Ringeprogram.GetUpperBound(0)
                    Me.cboProgrammer.Items.Add(PubData.Ringeprogram(i).Programkode & " " & PubData.Ringeprogram(i).Programnavn & " " & "(" & MSek2HmsEdit(PubData.Ringeprogram(i).Varighed) & ")")
                Next
            End If

            If PubData.Klokkespil IsNot Nothing Then
                For i = PubData.Klokkespil.GetLowerBound(0) To PubData.Klokkespil.GetUpperBound(0)
                    Me.cboProgrammer.Items.Add(PubData.Klokkespil(i).Programkode & " " & PubData.Klokkespil(i).Programnavn & " " & "(" & MSek2HmsEdit(PubData.Klokkespil(i).Varighed) & ")")
                Next
            End If

            If Me.cboProgrammer.Items.Count > 0 Then Me.cboProgrammer.SelectedIndex = 0

            'Fyld listview
            Me.livProgrammer.Clear()
            Me.livProgrammer.View = View.Details

            Me.livProgrammer.AllowColumnReorder = True
            Me.livProgrammer.FullRowSelect = True
            Me.livProgrammer.GridLines = True
            Me.livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)
            Me.livProgrammer.Columns.Add(My.Resources.kalgDato, 70, HorizontalAlignment.Right)
            Me.livProgrammer.Columns.Add(My.Resources.kalgTidspunkt, 70, HorizontalAlignment.Right)
            Me.livProgrammer.Columns.Add(My.Resources.kalgPgm, 45, HorizontalAlignment.Right)
            Me.livProgrammer.Columns.Add(My.Resources.kalgPgmnavn, 190, HorizontalAlignment.Left)
            ' The last column takes the list's width minus 381 pixels.
            Me.livProgrammer.Columns.Add(My.Resources.kalgVarighed, Me.livProgrammer.Width - 381, HorizontalAlignment.Left)

            If PubData.KonkretDatoprogram IsNot Nothing Then
                For i = PubData.KonkretDatoprogram.GetLowerBound(0) To PubData.KonkretDatoprogram.GetUpperBound(0)
                    Dim objItem As New ListViewItem(Dato2ShortDateString(PubData.KonkretDatoprogram(i).Dato))

                    objItem.SubItems.Clear()

                    objItem.Text = Dato2ShortDateString(PubData.KonkretDatoprogram(i).Dato)
                    objItem.SubItems.Add(Dato2LongTimeString(PubData.KonkretDatoprogram(i).Tid))
                    objItem.SubItems.Add(PubData.KonkretDatoprogram(i).Programkode)
                    If Mid$(PubData.KonkretDatoprogram(i).Programkode, 1, 1) = "C" Then
                        pgmindex = PubData.GetKlokkespilIndex(PubData.KonkretDatoprogram(i).Programkode)
                        objItem.SubItems.Add(PubData.Klokkespil(pgmindex).Programnavn)
                        objItem.SubItems.Add(MSek2HmsEdit(PubData.Klokkespil(pgmindex).Varighed))
                    Else
                        pgmindex = PubData.GetProgramIndex(PubData.KonkretDatoprogram(i).Programkode)
                        objItem.SubItems.Add(PubData.Ringeprogram(pgmindex).Programnavn)
                        objItem.SubItems.Add(MSek2HmsEdit(PubData.Ringeprogram(pgmindex).Varighed))
                    End If
                    Me.livProgrammer.Items.Add(objItem)
                Next
            End If
        End If

        SaetEnabled("VisListe")

        If Me.livProgrammer.Items.Count > 0 Then
            For i = 0 To Me.livProgrammer.Items.Count - 1
                Me.livProgrammer.Items.Item(i).Selected = False
            Next
            Me.livProgrammer.Items.Item(0).Selected = True
            Me.livProgrammer.Items.Item(0).Focused = True
            Me.livProgrammer.Items.Item(0).EnsureVisible()
        End If

        ' The tooltip is built from three resource strings, with a blank line before the third.
        Me.ToolTipKonkret.SetToolTip(Me.livProgrammer, My.Resources.kalToolTip1 & vbCrLf _
                                     & My.Resources.kalToolTip2 & vbCrLf & vbCrLf _
                                     & My.Resources.kalToolTip3)

        Me.livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Switches the form between list mode and the two edit modes. Only "VisListe" sets
    ''' OpdaterType; for the edit modes the caller sets it after this call.
    ''' </summary>
    Public Sub SaetEnabled(ByVal type As String)
        Select Case type
            Case "VisListe"
                Me.livProgrammer.Enabled = True
                btnAdd.Enabled = True
                ' Modify and Delete stay disabled here and are turned on by SelectedIndexChanged
                ' once a row is selected.
                btnModify.Enabled = False
                btnDelete.Enabled = False
                If livProgrammer.Items.Count > 0 Then
                    btnHentDagensProg.Enabled = True
                Else
                    btnHentDagensProg.Enabled = False
                End If
                btnHentDagensProg.Enabled = True

                Me.txtDatoFra.Enabled = False
                Me.txtTid.Enabled = False
                Me.cboProgrammer.Enabled = False
                OpdaterType = "-"
            Case "Opdater"
                Me.livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                btnHentDagensProg.Enabled = False

                txtDatoFra.Enabled = True
                txtTid.Enabled = True
                cboProgrammer.Enabled = True
            Case "Kopier"
                Me.livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                btnHentDagensProg.Enabled = False

                txtDatoFra.Enabled = True
                ' Copying needs only a target date; time and program come from the calendar table.
                txtTid.Enabled = False
                cboProgrammer.Enabled = False
        End Select
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        SaetEnabled("Opdater")
        OpdaterType = "A"
        Me.txtDatoFra.Select()
    End Sub

    Private Sub BtnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Ret()
    End Sub

    Private Sub LivProgrammer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livProgrammer.DoubleClick
        Ret()
    End Sub

    ''' <summary>
    ''' Enters modify mode for the selected row. The selection handler clears the date field when
    ''' nothing is selected, so an empty date field shows message 0003.
    ''' </summary>
    Public Sub Ret()
        'Check på om der er valgt nr
        SaetEnabled("Opdater")
        OpdaterType = "M"
        Me.txtDatoFra.Select()
        If txtDatoFra.Text = Nothing Then MsgBox(My.Resources.medd0003)
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete is only enabled while a row is selected, so index 0 of the selection exists here.
        Dim i = Me.livProgrammer.SelectedIndices(0)
        Me.livProgrammer.Items.RemoveAt(i)
        ' After the last row is removed, selection moves to the new last row. An emptied list
        ' leaves i at -1, and nothing is selected.
        If i > Me.livProgrammer.Items.Count - 1 Then i -= 1
        SaetEnabled("VisListe")
        If i >= 0 Then
            Me.livProgrammer.Items.Item(i).Selected = True
            Me.livProgrammer.Items.Item(i).Focused = True
            Me.livProgrammer.Items.Item(i).EnsureVisible()
        End If
        Me.livProgrammer.Select()
    End Sub

    Private Sub BtnKopierUgedag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHentDagensProg.Click
        SaetEnabled("Kopier")
        OpdaterType = "K"
        Me.txtDatoFra.Select()
    End Sub

    ''' <summary>
    ''' Validates date, time and program text, refuses duplicates, then adds a new row or replaces
    ''' the selected one. On any failure it returns early with the form still in its edit mode, and
    ''' focus goes to the field at fault.
    ''' </summary>
    Public Sub Opdater()
        Dim myindex As Integer
        Dim objListViewItem As New ListViewItem(txtDatoFra.Text)

        If IsValidDato(Me.txtDatoFra.Text, Me.lblDatofra.Text) = False Then
            Me.txtDatoFra.Select()
            Exit Sub
        End If

        If IsValidHms(Me.txtTid.Text, Me.lblTidspunkt.Text) = False Then
            Me.txtTid.Select()
            Exit Sub
        End If

        If IsValidStreng(Me.cboProgrammer.Text, 1, 100, Me.lblProgram.Text) = False Then
            Me.cboProgrammer.Select()
            Exit Sub
        End If

        If OpdaterType = "A" Then
            ' No row has index -2, so in add mode every row takes part in the duplicate checks.
            myindex = -2                    'Ved indsat vil index være > i ét
        Else
            myindex = myindex
            myindex = Me.livProgrammer.SelectedIndices(0)
        End If

        For Each objItem As ListViewItem In Me.livProgrammer.Items
            If objItem.Index <> myindex Then
                ' A row is a duplicate when date and time match and its code, name and duration,
                ' rebuilt in combo form, equal the combo text. In modify mode the row being edited
                ' is excluded.
                If (objItem.SubItems(0).Text = txtDatoFra.Text And
                    objItem.SubItems(1).Text = txtTid.Text And
                    objItem.SubItems(2).Text & " " & objItem.SubItems(3).Text & " (" & objItem.SubItems(4).Text & ")" = cboProgrammer.Text) Then
                    SkrivFejl(2100, "N", My.Resources.medd2100, txtDatoFra.Text, "", "")
                    Me.txtDatoFra.Select()
                    Exit Sub
                End If
            End If
        Next

        For Each objItem As ListViewItem In Me.livProgrammer.Items
            If objItem.Index <> myindex Then
                If (objItem.SubItems(0).Text = txtDatoFra.Text And
                     objItem.SubItems(1).Text = txtTid.Text And
                    objItem.SubItems(2).Text & " " & objItem.SubItems(3).Text = PubGStartDateFrom) Then
                    SkrivFejl(2100, "N", My.Resources.medd2100, PubGStartDateFrom, "", "")
                    Me.txtDatoFra.Select()
                    Exit Sub
                End If
            End If
        Next

        objListViewItem.SubItems.Clear()

        objListViewItem.Text = txtDatoFra.Text
        objListViewItem.SubItems.Add(txtTid.Text)
        ' The combo text is split back into code, name and duration by the three Find functions
        ' below.
        objListViewItem.SubItems.Add(FindProgramkode(cboProgrammer.Text))
        objListViewItem.SubItems.Add(FindProgramnavn(cboProgrammer.Text))
        objListViewItem.SubItems.Add(FindProgramVarighed(cboProgrammer.Text))

        ' The old row is removed only after both checks pass, so a rejected change leaves it in
        ' place.
        If OpdaterType = "M" Then Me.livProgrammer.Items.RemoveAt(myindex)
        Me.livProgrammer.Items.Add(objListViewItem)

        SaetEnabled("VisListe")

        ' The row's position is looked up after adding instead of being assumed to be last,
        ' because the list is sorted by the comparer.
        myindex = Me.livProgrammer.Items.IndexOf(objListViewItem)
        Me.livProgrammer.Items.Item(myindex).Selected = True
        Me.livProgrammer.Items.Item(myindex).Focused = True
        Me.livProgrammer.Items.Item(myindex).EnsureVisible()
        Me.livProgrammer.Select()
    End Sub

    ''' <summary>
    ''' Fills the list for one date with the entries DanKalenderTabel produces for that date.
    ''' Existing rows for the date are replaced only after the user confirms question 2101.
    ''' </summary>
    Public Sub Kopier()
        Dim slet As Boolean
        Dim myindex As Integer = -1
        Dim dtpToDato As New Windows.Forms.ListView
        Dim strFromDato As String
        Dim dtpFromDatoDate As Date

        If IsValidDato(Me.txtDatoFra.Text, Me.lblDatofra.Text) = False Then
            Me.txtDatoFra.Select()
            Exit Sub
        End If

        strFromDato = Me.txtDatoFra.Text
        dtpFromDatoDate = DatoVaerdi(strFromDato)
        slet = False

        For i = 0 To Me.livProgrammer.Items.Count - 1
            ' Rows are matched on the date column's exact text, which txtDatoFra_Leave normalizes.
            If Me.livProgrammer.Items(i).Text = strFromDato Then
                slet = True
                Exit For
            End If
        Next

        If slet Then
            If (SkrivSpg(2101, "I", My.Resources.medd2101a & vbCrLf &
                       My.Resources.medd2101b & vbCrLf &
                       vbCrLf &
                       My.Resources.medd2101c,
                       MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, strFromDato, "", "", 0) = DialogResult.No) Then
                Me.txtDatoFra.Select()
                Exit Sub
            Else

                ' Rows are removed from the end backwards, so each removal leaves the indices
                ' still to be visited unchanged.
                For i = Me.livProgrammer.Items.Count - 1 To 0 Step -1
                    If Me.livProgrammer.Items(i).Text = strFromDato Then Me.livProgrammer.Items(i).Remove()
                Next

            End If
        End If

        ' Giving the same date as start and end builds the calendar table for that single day in
        ' PubKalenderTabelDato and PubKalenderTabelPgmnr.
        DanKalenderTabel(dtpFromDatoDate, dtpFromDatoDate)

        For i = 0 To PubKalenderTabelDato.GetUpperBound(0)

            Dim objListViewItem As New ListViewItem(Dato2ShortDateString(dtpFromDatoDate))
            objListViewItem.SubItems.Clear()

            objListViewItem.Text = Dato2ShortDateString(dtpFromDatoDate)
            objListViewItem.SubItems.Add(Dato2LongTimeString(PubKalenderTabelDato(i)))
            objListViewItem.SubItems.Add(PubKalenderTabelPgmnr(i).Programkode)
            objListViewItem.SubItems.Add(PubData.GetProgramKlokkespilNavn(PubKalenderTabelPgmnr(i).Programkode))
            objListViewItem.SubItems.Add(MSek2HmsEdit(PubData.GetProgramKlokkespilVarighed(PubKalenderTabelPgmnr(i).Programkode)))
            Me.livProgrammer.Items.Add(objListViewItem)
            ' After the loop, myindex is the position of the last added row, or -1 when the table
            ' produced no entries, in which case nothing is selected.
            myindex = Me.livProgrammer.Items.IndexOf(objListViewItem)
        Next

        SaetEnabled("VisListe")

        If myindex >= 0 Then
            Me.livProgrammer.Items.Item(myindex).Selected = True
            Me.livProgrammer.Items.Item(myindex).Focused = True
            Me.livProgrammer.Items.Item(myindex).EnsureVisible()
        End If

        Me.livProgrammer.Select()
    End Sub

    Private Sub LivProgrammer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles livProgrammer.SelectedIndexChanged

        If Me.livProgrammer.SelectedIndices.Count = 0 Then
            Me.txtDatoFra.Text = ""
            Me.txtTid.Text = ""
            If Me.cboProgrammer.Items.Count > 0 Then
                Me.cboProgrammer.SelectedIndex = 0
            Else
                Me.cboProgrammer.SelectedIndex = -1
            End If

            Me.btnModify.Enabled = False
            Me.btnDelete.Enabled = False
        Else

            ' If several rows are selected, the fields show the last one visited.
            For Each i As Object In Me.livProgrammer.SelectedIndices
                Me.txtDatoFra.Text = Me.livProgrammer.Items.Item(i).SubItems(0).Text

                Me.txtTid.Text = Me.livProgrammer.Items.Item(i).SubItems(1).Text
                ' The combo text is rebuilt in the same "code name (duration)" form as its items,
                ' so Opdater and the Find functions can parse it.
                Me.cboProgrammer.Text = Me.livProgrammer.Items.Item(i).SubItems(2).Text & " " &
                                         Me.livProgrammer.Items.Item(i).SubItems(3).Text & " (" &
                                         Me.livProgrammer.Items.Item(i).SubItems(4).Text & ")"
            Next

            Me.btnModify.Enabled = True
            Me.btnDelete.Enabled = True
        End If


    End Sub

    Private Sub txtDatoFra_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatoFra.Leave
        ' Opdater and Kopier compare this text with row text as strings, so the normalized form is
        ' what gets matched.
        Me.txtDatoFra.Text = FormatInputDato(Me.txtDatoFra.Text)
    End Sub

    Private Sub TxtTid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTid.Leave
        Me.txtTid.Text = FormatInputHms(Me.txtTid.Text)
    End Sub

    ''' <summary>
    ''' Returns everything before the first space, e.g. "K2 Ring ud (0:45)" gives "K2".
    ''' </summary>
    Public Function FindProgramkode(ByVal Programnavn As String) As String
        Dim held As String()
        held = Split(Programnavn, " ", 2)
        Return held(0)
    End Function

    ''' <summary>
    ''' Takes the part after the first space, then drops its last space and the rest. For "K2 Ring
    ''' ud (0:45)" that part is "Ring ud (0:45)"; the last space is at position 8, so Mid(1, 7)
    ''' gives "Ring ud".
    ''' </summary>
    Public Function FindProgramnavn(ByVal Programnavn As String) As String
        Dim held As String()
        Dim ix As Integer
        held = Split(Programnavn, " ", 2)                                           ' Klokkespil har mellemrum f.
        ix = InStrRev(held(1), " ")

        If ix > 0 Then
            Return Mid(held(1), 1, ix - 1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the text after the last space, without its first and last characters (the brackets).
    ''' For "K2 Ring ud (0:45)", length 17 and last space at 11, Mid(13, 4) gives "0:45", so the
    ''' duration itself must contain no space.
    ''' </summary>
    Public Function FindProgramVarighed(ByVal Programnavn As String) As String
        Dim ix As Integer

        ix = InStrRev(Programnavn, " ")

        If ix > 0 Then
            Return Mid(Programnavn, ix + 2, Len(Programnavn) - ix - 2)
        Else
            Return ""
        End If
    End Function

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Hvis der tastes F1 eller Hjælp
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmKalenderKonkret)
            e.Handled = True
        End If
        ' Escape closes the form without any DialogResult being set here.
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub FrmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a bare PrintScreen prints the form; with any modifier the key is left unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)                                 ' Print kun det aktive vindue
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub Upload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnUpload.Click
        ' Order matters: the rows go to PubData, then the change is logged, then the configuration
        ' is written, then uploaded. When Gemdata writes nothing, the form stays open.
        Update()
        RegistrerRettelse(PubLogonNiveau, Me.Text)                              ' Gem evt. rettelse
        If Not Gemdata() Then Exit Sub
        frmControl.Upload()
        Me.Close()
    End Sub

    Private Sub FrmKalenderKonkret_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If iCalCalenderExist And Not iCalInsert Then
        End If
    End Sub

    ''' <summary>
    ''' Opens iCallog.txt from the data folder with the program associated with it, or shows message
    ''' 4435 when the file is missing.
    ''' </summary>
    Private Sub BtniCal_Click(sender As Object, e As EventArgs) Handles BtniCal.Click
        If System.IO.File.Exists(PubIni.Datafilsti & "\iCallog.txt") Then
            Process.Start(PubIni.Datafilsti & "\iCallog.txt")
        Else
            MsgBox(My.Resources.medd4435)
        End If
    End Sub

    Private Sub BtnGem_Click(sender As Object, e As EventArgs) Handles BtnGem.Click
        ' Same as Upload but without the upload.
        Update()
        RegistrerRettelse(PubLogonNiveau, Me.Text)                              ' Gem evt. rettelse
        If Not Gemdata() Then Exit Sub
        Me.Close()
    End Sub

    ' Makes sorting on date possible
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' The sort type chosen at construction; only type 0 is handled in Compare.
        ''' </summary>
        Private ReadOnly styp As Integer                                        ' Det er kun en sortering på dato 

        Friend Sub New()
            styp = 0
        End Sub
        Friend Sub New(ByVal sortering As Integer)
            styp = sortering
        End Sub
        ''' <summary>
        ''' Builds a key from the converted date, the time text and the code for each item and
        ''' compares the keys as strings. The first argument is named y and is passed second to
        ''' String.Compare, so the order is reversed and a later key sorts before an earlier one.
        ''' </summary>
        Friend Function Compare(ByVal y As Object, ByVal x As Object) As Integer

            Select Case styp
                Case 0
                    Return String.Compare(Date2Str(DatoVaerdi(CType(x, System.Windows.Forms.ListViewItem).SubItems(0).Text)) &
                                                    CType(x, System.Windows.Forms.ListViewItem).SubItems(1).Text & CType(x, System.Windows.Forms.ListViewItem).SubItems(2).Text,
                                              Date2Str(DatoVaerdi(CType(y, System.Windows.Forms.ListViewItem).SubItems(0).Text)) &
                                                    CType(y, System.Windows.Forms.ListViewItem).SubItems(1).Text & CType(y, System.Windows.Forms.ListViewItem).SubItems(2).Text)
            End Select
        End Function

        ''' <summary>
        ''' The IComparer entry point that the ListView calls; it forwards both arguments unchanged,
        ''' in the same order.
        ''' </summary>
        Private Function IComparer_Compare(ByVal y As Object, ByVal x As Object) As Integer _
               Implements IComparer.Compare
            Return Compare(y, x)
        End Function
    End Class

End Class
