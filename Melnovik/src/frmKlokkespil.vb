' Lets the user maintain the list of chime programs held in GenerelleData.PubData.Klokkespil: add,
' modify and delete programs, and import their notes from a MIDI file. The form has three modes:
' the list, the program edit fields, and an import pane inside the edit mode. OpdaterType and
' OpdaterSubType record the current mode, SaetEnabled switches the controls between modes, and the
' OK and Cancel buttons act according to the mode. All edits go into TempProgram and the list
' view, and only OK pressed in list mode writes the array back.
' GenerelleFunktionerMIDI.PubMIDIInfo.KlokkespilFunktion carries the note data from an import or
' from the selected row into OpdaterProgram.
Option Strict On

Public Class frmKlokkespil

    ''' <summary>
    ''' Program array this form edits. Load takes it from PubData.Klokkespil, and OK in list mode
    ''' sorts it and stores it back. Nothing means no programs; delete sets it back to Nothing when
    ''' the last element goes.
    ''' </summary>
    Private TempProgram As StructKlokkespil()
    Private OpdaterType As String                               ' "A" = add, "M" = modify, "-" = liste
    Private OpdaterSubType As String                            ' "A" = import af fil, "-" = ingen

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Moving focus to the button raises Leave on the field being edited, so its text is
        ' normalised before validation reads it.
        OK_Button.Select()
        ' In edit mode OK confirms the current step and the form stays open. In import mode it
        ' loads the file, otherwise it validates and stores the program.
        If OpdaterType <> "-" Then

            If OpdaterSubType <> "-" Then

                OpdaterFunktion()
            Else

                OpdaterProgram()
            End If
        Else

            ' -------------------------------------------------------------------------------------------------------
            ' En fuldstaendig opdatering - skriv data til tabel
            ' -------------------------------------------------------------------------------------------------------
            If Not TempProgram Is Nothing Then

                Dim i As Integer
                ' Builds a key array parallel to TempProgram, so that Array.Sort reorders the
                ' program records by Programkode.
                Dim indeks(TempProgram.GetUpperBound(0)) As String
                For i = 0 To TempProgram.GetUpperBound(0)
                    indeks(i) = TempProgram(i).Programkode
                Next
                Array.Sort(indeks, TempProgram)
            End If
            ' Sorting happens only here, so records added during the session sit at the end of
            ' TempProgram until OK is pressed in list mode.
            GenerelleData.PubData.Klokkespil = TempProgram
            ' Logs the change under the current logon level, with the window title as the source.
            GenerelleFunktionerFelter.RegistrerRettelse(GenerelleData.PubLogonNiveau, Me.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Raises Leave on the focused field before the mode changes, the same as on OK.
        Cancel_Button.Select()
        ' Cancel steps back one level: import pane to edit fields, edit fields to list, and from
        ' the list it closes the form.
        If OpdaterType <> "-" Then

            ' -------------------------------------------------------------------------------------------------------
            ' En delvis opdatering - annuller
            ' -------------------------------------------------------------------------------------------------------
            If OpdaterSubType <> "-" Then

                ' Returns to the edit fields, which still hold whatever the import cleared or set.
                SaetEnabled("OpdaterProgram")
                txtProgram.Select()
            Else

                SaetEnabled("VisListe")
                livProgrammer.Select()
                ' Deselecting and reselecting the row raises SelectedIndexChanged again, which
                ' reloads the edit fields from TempProgram and drops the unsaved edits.
                If livProgrammer.SelectedIndices.Count > 0 Then

                    Dim selIndex As Integer
                    selIndex = livProgrammer.SelectedIndices(0)
                    livProgrammer.Items(selIndex).Selected = False  ' Deselect og select er
                    livProgrammer.Items(selIndex).Selected = True
                    livProgrammer.Items(selIndex).Focused = True
                    livProgrammer.Items(selIndex).EnsureVisible()
                End If
            End If
            ' DialogResult None keeps the dialog open after a partial cancel.
            Me.DialogResult = DialogResult.None
        Else

            ' -------------------------------------------------------------------------------------------------------
            ' En total annullering
            ' -------------------------------------------------------------------------------------------------------
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    Private Sub frmKlokkespil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.DialogResult = DialogResult.None ' Cancel_Button_Click sets it itself; Mono closes at once.

        ' TempProgram starts as the array held in PubData.
        TempProgram = GenerelleData.PubData.Klokkespil
        cboLugeAabning.Items.Clear()
        ' Yes is added first and No second, so SelectedIndex 0 further down means yes.
        cboLugeAabning.Items.Add(My.Resources.genJa)
        cboLugeAabning.Items.Add(My.Resources.genNej)
        livProgrammer.Clear()                                                                               ' Initialiser list view
        livProgrammer.View = View.Details                                                                   ' Fra: HELP - ListView Control
        livProgrammer.AllowColumnReorder = True
        livProgrammer.FullRowSelect = True
        livProgrammer.GridLines = True
        ' With a sorter set, the list view places added items in order of column 0 (the program
        ' code), so an item's position is not its insertion order.
        livProgrammer.ListViewItemSorter = New ListViewItemComparer(0)
        livProgrammer.Columns.Add(My.Resources.klokProgram, 80, HorizontalAlignment.Left)
        livProgrammer.Columns.Add(My.Resources.klokNavn, 150, HorizontalAlignment.Left)
        livProgrammer.Columns.Add(My.Resources.klokRkfølge, 80, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.klokAntalNoder, 80, HorizontalAlignment.Right)
        livProgrammer.Columns.Add(My.Resources.klokLugeÅbning, 80, HorizontalAlignment.Center)
        ' Zero width hides the millisecond duration column. Its text is still kept, and
        ' OpdaterProgram writes it into new rows.
        livProgrammer.Columns.Add(My.Resources.klokVarMsek, 0, HorizontalAlignment.Center)
        livProgrammer.Columns.Add(My.Resources.klokVarighedExclLuger, 120, HorizontalAlignment.Center)
        If Not TempProgram Is Nothing Then

            Dim i As Integer
            For i = TempProgram.GetLowerBound(0) To TempProgram.GetUpperBound(0)

                ' Codes starting with CZ are not listed, so they cannot be edited or deleted here.
                ' They stay in TempProgram and are written back with the rest.
                If Mid(TempProgram(i).Programkode, 1, 2) <> "CZ" Then

                    Dim cntLVI As ListViewItem
                    cntLVI = New ListViewItem(TempProgram(i).Programkode)
                    cntLVI.SubItems.Clear()
                    cntLVI.Text = TempProgram(i).Programkode
                    cntLVI.SubItems.Add(TempProgram(i).Programnavn)
                    cntLVI.SubItems.Add(GenerelleFunktionerFelter.Tal2Str(TempProgram(i).Sortnr))
                    ' The node count shown is the length of the program's KlokkespilFunktion
                    ' array.
                    cntLVI.SubItems.Add(GenerelleFunktionerFelter.Tal2Str(TempProgram(i).KlokkespilFunktion.GetLength(0)))
                    cntLVI.SubItems.Add(GenerelleFunktionerFelter.Boolean2Cbo(TempProgram(i).LugeAabning))
                    cntLVI.SubItems.Add(GenerelleFunktionerFelter.Tal2Str(TempProgram(i).VarighedExclLuger))
                    ' Milliseconds are rounded up to whole seconds before conversion. For example,
                    ' 61500 ms gives (61500+999)/1000 = 62.499, which Fix cuts to 62 s. Exactly
                    ' 61000 ms gives 61 s.
                    cntLVI.SubItems.Add(GenerelleFunktionerFelter.Tal2Hms(GenerelleFunktionerFelter.Sek2Hms(CInt(Fix((TempProgram(i).VarighedExclLuger + 999) / 1000)))))
                    livProgrammer.Items.Add(cntLVI)
                End If
            Next
        End If

        ' Starts in list mode, which also sets both mode flags to "-".
        SaetEnabled("VisListe")
        cboLugeAabning.SelectedIndex = 0
        ' Selecting the first row raises SelectedIndexChanged, which fills the edit fields and
        ' enables Modify and Delete.
        If livProgrammer.Items.Count > 0 Then                                                               ' Select og focus item i listen
            livProgrammer.Items(0).Selected = True
            livProgrammer.Items(0).Focused = True
            livProgrammer.Items(0).EnsureVisible()
        End If
        livProgrammer.Select()

    End Sub

    ''' <summary>
    ''' Enables and disables controls for one of three modes. VisListe also resets both mode flags,
    ''' OpdaterProgram resets only the subtype, and OpdaterFunktion changes neither, so callers set
    ''' the flags after calling this.
    ''' </summary>
    Private Sub SaetEnabled(ByVal type As String)

        Select Case type
            Case "VisListe"

                livProgrammer.Enabled = True
                btnAdd.Enabled = True
                ' Modify and Delete stay disabled here and are enabled by SelectedIndexChanged
                ' once a row is selected.
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtProgram.Enabled = False
                txtNavn.Enabled = False
                txtSortering.Enabled = False
                btnSkiftfil.Enabled = False
                txtFilnavn.Enabled = False
                txtMIDITekst.Enabled = False
                txtMIDICopyright.Enabled = False
                cboLugeAabning.Enabled = False
                txtImportFilnavn.Enabled = False
                btnSoeg.Enabled = False
                btnVis.Enabled = False
                OpdaterType = "-"
                OpdaterSubType = "-"

            Case "OpdaterProgram"

                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtProgram.Enabled = True
                txtNavn.Enabled = True
                txtSortering.Enabled = True
                btnSkiftfil.Enabled = True
                ' The file name field is never directly editable. It is filled only by a
                ' successful import or by selecting a row.
                txtFilnavn.Enabled = False
                txtMIDITekst.Enabled = True
                txtMIDICopyright.Enabled = True
                cboLugeAabning.Enabled = True
                txtImportFilnavn.Enabled = False
                btnSoeg.Enabled = False
                btnVis.Enabled = False
                OpdaterSubType = "-"

            Case "OpdaterFunktion"

                livProgrammer.Enabled = False
                btnAdd.Enabled = False
                btnModify.Enabled = False
                btnDelete.Enabled = False
                txtProgram.Enabled = False
                txtNavn.Enabled = False
                txtSortering.Enabled = False
                btnSkiftfil.Enabled = False
                txtFilnavn.Enabled = False
                txtMIDITekst.Enabled = False
                txtMIDICopyright.Enabled = False
                cboLugeAabning.Enabled = False
                txtImportFilnavn.Enabled = True
                btnSoeg.Enabled = True
                ' Show (btnVis) needs a file name. txtImportFilnavn_TextChanged keeps this rule
                ' while the user types.
                If txtImportFilnavn.Text = "" Then

                    btnVis.Enabled = False
                Else

                    btnVis.Enabled = True
                End If
        End Select

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        SaetEnabled("OpdaterProgram")
        ' OpdaterType is set after SaetEnabled, because the OpdaterProgram case does not set it.
        OpdaterType = "A"                                                                                   ' Indfoer nyt program
        OpdaterSubType = "-"
        txtProgram.Select()

    End Sub

    Private Sub btnSkiftfil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkiftfil.Click

        ' SaetEnabled leaves OpdaterType as it is, so the import knows whether it runs for an add
        ' or a modify.
        SaetEnabled("OpdaterFunktion")
        OpdaterSubType = "A"
        ' Offers the current file name as the starting point for the import.
        txtImportFilnavn.Text = txtFilnavn.Text
        txtImportFilnavn.Select()

    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click

        RetProgram()
    End Sub

    Private Sub livProgrammer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livProgrammer.DoubleClick

        RetProgram()
    End Sub

    ''' <summary>
    ''' Enters edit mode for the selected row. The fields already hold its values from
    ''' SelectedIndexChanged.
    ''' </summary>
    Public Sub RetProgram()

        SaetEnabled("OpdaterProgram")
        OpdaterType = "M"
        OpdaterSubType = "-"
        txtProgram.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim rcd, selIndex As Integer
        Dim Prg As String
        Dim UseNow As Boolean

        ' The first selected row is the one deleted. Its code in column 0 is used to find the
        ' record.
        selIndex = livProgrammer.SelectedIndices(0)
        Prg = livProgrammer.Items(selIndex).SubItems(0).Text

        ' Each BrugesProgram check returns a non-negative value when the program is still in use,
        ' and the delete stops with a message for that kind of use. For the remote check, the
        ' value also indexes Remote so the message can name the remote type.
        rcd = GenerelleData.PubData.BrugesProgramIRemote(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3200, "N", My.Resources.medd3200, Prg, GenerelleData.PubData.Remote(rcd).Remotetype, "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramIKalenderFastUge(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3201, "N", My.Resources.medd3201, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramIKalenderUge(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3202, "N", My.Resources.medd3202, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramIKalenderFastdato(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3203, "N", My.Resources.medd3203, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramIKalenderForskydelig(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3204, "N", My.Resources.medd3204, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramIKalenderKonkret(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3205, "N", My.Resources.medd3205, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        rcd = GenerelleData.PubData.BrugesProgramITimeslag(Prg)
        If rcd >= 0 Then

            GenerelleFunktionerFiler.SkrivFejl(3230, "N", My.Resources.medd3230, Prg, "", "")
            livProgrammer.Select()
            Return
        End If
        ' The list row is removed first and TempProgram is then compacted to match.
        livProgrammer.Items.RemoveAt(selIndex)

        UseNow = False
        If Not TempProgram Is Nothing Then

            ' Shifts every record after the match down one slot and then drops the last slot. For
            ' example, with [C001,C002,C003], deleting C002 copies C003 into slot 1, giving
            ' [C001,C003,C003], and ReDim then cuts it to [C001,C003].
            For rcd = TempProgram.GetLowerBound(0) To TempProgram.GetUpperBound(0)
                If UseNow Then
                    TempProgram(rcd - 1) = TempProgram(rcd)
                Else
                    If TempProgram(rcd).Programkode = Prg Then
                        UseNow = True
                    End If
                End If
            Next
            ' When only one element is left, the array becomes Nothing, which the other methods
            ' treat as no programs.
            If TempProgram.GetLowerBound(0) = TempProgram.GetUpperBound(0) Then
                TempProgram = Nothing
            Else
                ReDim Preserve TempProgram(TempProgram.GetUpperBound(0) - 1)
            End If
        End If

        ' If the last row was deleted, the previous row is selected. If the list is now empty,
        ' selIndex becomes -1 and nothing is selected.
        If selIndex > livProgrammer.Items.Count - 1 Then selIndex = selIndex - 1
        SaetEnabled("VisListe")
        If selIndex >= 0 Then

            livProgrammer.Items(selIndex).Selected = True
            livProgrammer.Items(selIndex).Focused = True
            livProgrammer.Items(selIndex).EnsureVisible()
        End If
        livProgrammer.Select()

    End Sub

    ''' <summary>
    ''' Validates the edit fields and then either appends a new record (OpdaterType "A") or
    ''' overwrites the record under the old code ("M"), and updates the list row to match. Each
    ''' failed check shows its message, focuses the field and returns, leaving the form in edit
    ''' mode.
    ''' </summary>
    Public Sub OpdaterProgram()

        Dim i, PegerTilIndex As Integer
        Dim PrgTemp As String
        Dim NytKlokk As ListViewItem

        ' -------------------------------------------------------------------------------------------------------
        ' Proev at opdatere et program
        ' -------------------------------------------------------------------------------------------------------
        If Not GenerelleFunktionerFelter.IsValidKode(txtProgram.Text, 4, 4, lblProgram.Text) Then             ' Valider 4-cifret programkode
            txtProgram.Select()
            Return
        End If

        ' txtProgram_Leave has already uppercased the code, so the prefix checks are
        ' case-insensitive for what the user typed.
        If Mid(txtProgram.Text, 1, 1) <> "C" Then                                                           ' Skal starte med "C" ...
            GenerelleFunktionerFiler.SkrivFejl(3206, "N", My.Resources.medd3206, "", "", "")
            txtProgram.Select()
            Return
        End If

        ' The CZ prefix is kept for the programs that the list hides, so a user-made program can
        ' never clash with them.
        If Mid(txtProgram.Text, 1, 2) = "CZ" Then                                                           ' ... og ikke "CZ" ...
            GenerelleFunktionerFiler.SkrivFejl(3207, "N", My.Resources.medd3207, "", "", "")
            txtProgram.Select()
            Return
        End If

        If Not GenerelleFunktionerFelter.IsValidStreng(txtNavn.Text, 1, 30, lblNavn.Text) Then              ' Valider 30-cifret navn
            txtNavn.Select()
            Return
        End If

        If Not GenerelleFunktionerFelter.IsValidTal(txtSortering.Text, 0, 0, 9999, lblSortering.Text) Then  ' Valider visningsrekkefoelge
            txtSortering.Select()
            Return
        End If

        If Not GenerelleFunktionerFelter.IsValidStreng(txtMIDITekst.Text, 0, 255, lblMIDITekst.Text) Then   ' Valider MIDI-tekst
            txtMIDITekst.Select()
            Return
        End If

        If Not GenerelleFunktionerFelter.IsValidStreng(txtMIDICopyright.Text, 0, 255, lblMIDICopyright.Text) Then  ' Valider MIDI-Copyright
            txtMIDICopyright.Select()
            Return
        End If

        ' A program needs an imported file and loaded note data. The note data is set by
        ' OpdaterFunktion or by selecting a row.
        If (txtFilnavn.Text = "") Or (GenerelleFunktionerMIDI.PubMIDIInfo.KlokkespilFunktion Is Nothing) Then   ' Er der noedder ?
            GenerelleFunktionerFiler.SkrivFejl(3208, "N", My.Resources.medd3208, "", "", "")
            btnSkiftfil.Select()
            Return
        End If

        ' -------------------------------------------------------------------------------------------------------
        ' Tjek om programkode og programnavn er unik
        ' -------------------------------------------------------------------------------------------------------
        If OpdaterType = "A" Then                                                                           ' Index i Listview
            ' -2 matches no list index, so in add mode every row is checked. In modify mode the
            ' row being edited is skipped so it does not clash with itself.
            PegerTilIndex = -2
        Else
            PegerTilIndex = livProgrammer.SelectedIndices(0)
        End If

        ' Both the code and the name must be unique among the listed rows. The hidden CZ records
        ' are not compared, but their prefix cannot be entered.
        For Each cntLVI As ListViewItem In livProgrammer.Items

            If cntLVI.Index <> PegerTilIndex Then

                If cntLVI.Text = txtProgram.Text Then
                    GenerelleFunktionerFiler.SkrivFejl(3209, "N", My.Resources.medd3209, txtProgram.Text, "", "")
                    txtProgram.Select()
                    Return
                End If
                If cntLVI.SubItems(1).Text = txtNavn.Text Then
                    GenerelleFunktionerFiler.SkrivFejl(3210, "N", My.Resources.medd3210, txtNavn.Text, "", "")
                    txtNavn.Select()
                    Return
                End If
            End If
        Next

        ' -------------------------------------------------------------------------------------------------------
        ' Det er ok - hvis en modifikation, skal verificere aendring af program-id
        ' -------------------------------------------------------------------------------------------------------
        PrgTemp = ""
        ' Renaming a program's code is refused while the old code is still used by a remote, a
        ' calendar or a time slot, so existing references are not left pointing at a code that no
        ' longer exists.
        If OpdaterType = "M" Then

            PegerTilIndex = livProgrammer.SelectedIndices(0)
            PrgTemp = livProgrammer.Items(PegerTilIndex).SubItems(0).Text
            If PrgTemp <> txtProgram.Text Then

                i = GenerelleData.PubData.BrugesProgramIRemote(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3211, "N", My.Resources.medd3211, PrgTemp, GenerelleData.PubData.Remote(i).Remotetype, "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramIKalenderFastUge(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3212, "N", My.Resources.medd3212, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramIKalenderUge(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3213, "N", My.Resources.medd3213, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramIKalenderFastdato(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3214, "N", My.Resources.medd3214, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramIKalenderForskydelig(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3215, "N", My.Resources.medd3215, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramIKalenderKonkret(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3216, "N", My.Resources.medd3216, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
                i = GenerelleData.PubData.BrugesProgramITimeslag(PrgTemp)
                If i >= 0 Then

                    GenerelleFunktionerFiler.SkrivFejl(3231, "N", My.Resources.medd3231, PrgTemp, "", "")
                    livProgrammer.Select()
                    Return
                End If
            End If
        End If

        ' -------------------------------------------------------------------------------------------------------
        ' Verifikationen tillader os at modificere eller indsætte
        ' -------------------------------------------------------------------------------------------------------
        If OpdaterType = "A" Then

            If TempProgram Is Nothing Then

                ' The first program creates a one-element array, and later adds grow it by one.
                ' The new record is always written to the last slot.
                ReDim TempProgram(0)
            Else

                ReDim Preserve TempProgram(TempProgram.GetUpperBound(0) + 1)
            End If
            PegerTilIndex = TempProgram.GetUpperBound(0)
        Else

            ' In modify mode this finds the record by its old code, PrgTemp, because txtProgram
            ' may already hold the new code.
            For PegerTilIndex = TempProgram.GetLowerBound(0) To TempProgram.GetUpperBound(0)
                If TempProgram(PegerTilIndex).Programkode = PrgTemp Then Exit For
            Next
        End If
        TempProgram(PegerTilIndex).Programkode = txtProgram.Text
        TempProgram(PegerTilIndex).Programnavn = txtNavn.Text
        TempProgram(PegerTilIndex).Sortnr = CInt(txtSortering.Text)
        ' Funktionstype, ImportKode and Varighed are always reset to 0 here, whatever the record
        ' held before.
        TempProgram(PegerTilIndex).Funktionstype = 0
        TempProgram(PegerTilIndex).ImportFra = txtFilnavn.Text
        TempProgram(PegerTilIndex).ImportKode = 0
        TempProgram(PegerTilIndex).LugeAabning = GenerelleFunktionerFelter.Cbo2Boolean(cboLugeAabning.Text)
        TempProgram(PegerTilIndex).MidiTekst = txtMIDITekst.Text
        TempProgram(PegerTilIndex).MidiCopyright = txtMIDICopyright.Text
        ' The duration comes from the millisecond field, which is filled by the import or by
        ' selecting a row.
        TempProgram(PegerTilIndex).VarighedExclLuger = GenerelleFunktionerFelter.Str2Tal(txtVarighedExclLugerMsek.Text)
        TempProgram(PegerTilIndex).Varighed = 0
        ' The note data is taken from PubMIDIInfo. Without a re-import it is the array that
        ' SelectedIndexChanged loaded from this record, so a modify keeps the existing notes.
        TempProgram(PegerTilIndex).KlokkespilFunktion = GenerelleFunktionerMIDI.PubMIDIInfo.KlokkespilFunktion
        ' The new list row follows the column layout from Load, including the hidden millisecond
        ' column and the duration rounded up to seconds.
        NytKlokk = New ListViewItem(txtProgram.Text)
        NytKlokk.SubItems.Clear()
        NytKlokk.Text = txtProgram.Text
        NytKlokk.SubItems.Add(txtNavn.Text)
        NytKlokk.SubItems.Add(txtSortering.Text)
        NytKlokk.SubItems.Add(txtAntalNoder.Text)
        NytKlokk.SubItems.Add(cboLugeAabning.Text)
        NytKlokk.SubItems.Add(txtVarighedExclLugerMsek.Text)
        NytKlokk.SubItems.Add(GenerelleFunktionerFelter.Tal2Hms(GenerelleFunktionerFelter.Sek2Hms(CInt(Fix((GenerelleFunktionerFelter.Str2Tal(txtVarighedExclLugerMsek.Text) + 999) / 1000)))))
        ' In modify mode the old row is replaced by a new one, not edited in place.
        If OpdaterType = "M" Then

            PegerTilIndex = livProgrammer.SelectedIndices(0)
            livProgrammer.Items.RemoveAt(PegerTilIndex)
        End If
        livProgrammer.Items.Add(NytKlokk)
        SaetEnabled("VisListe")
        ' The sorter may have placed the new row anywhere, so its position is looked up by IndexOf
        ' before it is selected.
        PegerTilIndex = livProgrammer.Items.IndexOf(NytKlokk)
        livProgrammer.Items(PegerTilIndex).Selected = True
        livProgrammer.Items(PegerTilIndex).Focused = True
        livProgrammer.Items(PegerTilIndex).EnsureVisible()
        livProgrammer.Select()

    End Sub

    ''' <summary>
    ''' Imports the MIDI file named in txtImportFilnavn into the edit fields and PubMIDIInfo. On
    ''' success it returns to the edit fields, and on failure it stays in the import pane.
    ''' </summary>
    Public Sub OpdaterFunktion()

        ' -------------------------------------------------------------------------------------------------------
        ' Importer filen
        ' -------------------------------------------------------------------------------------------------------
        txtFilnavn.Text = ""
        ' The fields are cleared first, so a failed import leaves them empty and not showing the
        ' previous file's data.
        txtMIDITekst.Text = ""
        txtMIDICopyright.Text = ""
        txtAntalNoder.Text = "0"
        txtVarighedExclLuger.Text = "0"
        ' Empties the shared note array before loading, so a failed load leaves no notes from an
        ' earlier program.
        ReDim GenerelleFunktionerMIDI.PubMIDIInfo.KlokkespilFunktion(-1)
        If GenerelleFunktionerMIDI.IndlaesMIDIfil(txtImportFilnavn.Text, False) Then

            txtFilnavn.Text = GenerelleFunktionerFelter.FormatInputString(txtImportFilnavn.Text)
            If GenerelleFunktionerMIDI.PubMIDIInfo.Tekst1 <> "" Then                                       ' Hvis texten tilgaengelig, indsaet i navn felt
                ' The program name is filled from the file's text only when adding, so a modify
                ' keeps the name the user gave.
                If OpdaterType = "A" Then
                    txtNavn.Text = GenerelleFunktionerFelter.FormatInputString(GenerelleFunktionerMIDI.PubMIDIInfo.Tekst1)
                End If
            End If
            txtMIDITekst.Text = GenerelleFunktionerFelter.FormatInputString(GenerelleFunktionerMIDI.PubMIDIInfo.Tekst)
            txtMIDICopyright.Text = GenerelleFunktionerFelter.FormatInputString(GenerelleFunktionerMIDI.PubMIDIInfo.Copyright)
            txtAntalNoder.Text = GenerelleFunktionerFelter.Tal2Str(GenerelleFunktionerMIDI.PubMIDIInfo.AntalNoder)
            txtVarighedExclLugerMsek.Text = GenerelleFunktionerFelter.Tal2Str(GenerelleFunktionerMIDI.PubMIDIInfo.Varighed)
            ' Adding 999 rounds the shown duration up to the next whole second, the same as in the
            ' list view.
            txtVarighedExclLuger.Text = GenerelleFunktionerFelter.MSek2HmsEdit(GenerelleFunktionerMIDI.PubMIDIInfo.Varighed + 999)
            ' Clearing the import name also disables Show through txtImportFilnavn_TextChanged.
            txtImportFilnavn.Text = ""
            SaetEnabled("OpdaterProgram")
            txtProgram.Select()
        Else

            txtImportFilnavn.Select()
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected program into the edit fields. The list supplies code, name and sort
    ''' order, and TempProgram supplies the rest.
    ''' </summary>
    Private Sub livProgrammer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livProgrammer.SelectedIndexChanged

        Dim IgFromLI, i As Integer

        ' With no selection the fields are reset and Modify and Delete are disabled, so they
        ' cannot act on a missing row.
        If livProgrammer.SelectedIndices.Count = 0 Then

            txtProgram.Text = ""
            txtNavn.Text = ""
            txtSortering.Text = ""
            txtFilnavn.Text = ""
            txtMIDITekst.Text = ""
            txtMIDICopyright.Text = ""
            txtAntalNoder.Text = "0"
            txtVarighedExclLuger.Text = "0"
            txtVarighedExclLugerMsek.Text = "0"
            cboLugeAabning.Text = My.Resources.genNej
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Return
        End If

        ' Only the first selected index is used, and the outer loop exits after it.
        For Each IgFromLI In livProgrammer.SelectedIndices

            txtProgram.Text = livProgrammer.Items(IgFromLI).Text
            txtNavn.Text = livProgrammer.Items(IgFromLI).SubItems(1).Text
            txtSortering.Text = livProgrammer.Items(IgFromLI).SubItems(2).Text
            ' TempProgram holds at least one record here, because a row can only be listed from
            ' it.
            For i = 0 To TempProgram.GetUpperBound(0)

                If txtProgram.Text = TempProgram(i).Programkode Then

                    txtFilnavn.Text = TempProgram(i).ImportFra
                    txtMIDITekst.Text = TempProgram(i).MidiTekst
                    txtMIDICopyright.Text = TempProgram(i).MidiCopyright
                    cboLugeAabning.Text = GenerelleFunktionerFelter.Boolean2Cbo(TempProgram(i).LugeAabning)
                    txtAntalNoder.Text = GenerelleFunktionerFelter.Tal2Str(TempProgram(i).KlokkespilFunktion.GetLength(0))
                    txtVarighedExclLugerMsek.Text = GenerelleFunktionerFelter.Tal2Str(TempProgram(i).VarighedExclLuger)
                    txtVarighedExclLuger.Text = GenerelleFunktionerFelter.Tal2Hms(GenerelleFunktionerFelter.Sek2Hms(CInt(Fix((TempProgram(i).VarighedExclLuger + 999) / 1000))))
                    ' Makes this record's notes the shared note data, which OpdaterProgram stores
                    ' back unless a new file is imported.
                    GenerelleFunktionerMIDI.PubMIDIInfo.KlokkespilFunktion = TempProgram(i).KlokkespilFunktion
                    Exit For
                End If
            Next
            Exit For
        Next
        ' Modify and Delete are enabled only while a row is selected.
        btnModify.Enabled = True
        btnDelete.Enabled = True

    End Sub

    Private Sub txtProgram_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProgram.Leave

        ' Codes are stored uppercased, so the "C" and "CZ" prefix checks and the uniqueness check
        ' compare uppercase text.
        txtProgram.Text = UCase(GenerelleFunktionerFelter.FormatInputString(txtProgram.Text))
    End Sub

    Private Sub txtNavn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNavn.Leave

        txtNavn.Text = GenerelleFunktionerFelter.FormatInputString(txtNavn.Text)
    End Sub

    Private Sub txtSortering_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSortering.Leave

        txtSortering.Text = GenerelleFunktionerFelter.FormatInputTal(txtSortering.Text, 0)
    End Sub

    Private Sub txtImportFilnavn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImportFilnavn.Leave

        txtImportFilnavn.Text = GenerelleFunktionerFelter.FormatInputString(txtImportFilnavn.Text)
    End Sub

    ''' <summary>
    ''' Keeps Show enabled only while an import file name is present, the same rule that SaetEnabled
    ''' applies when the pane opens.
    ''' </summary>
    Private Sub txtImportFilnavn_TextChanged(sender As Object, e As EventArgs) Handles txtImportFilnavn.TextChanged

        If txtImportFilnavn.Text = "" Then

            btnVis.Enabled = False
        Else

            btnVis.Enabled = True
        End If
    End Sub

    Private Sub txtFilnavn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilnavn.Leave

        txtFilnavn.Text = GenerelleFunktionerFelter.FormatInputString(txtFilnavn.Text)
    End Sub

    Private Sub txtMIDITekst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMIDITekst.Leave

        txtMIDITekst.Text = GenerelleFunktionerFelter.FormatInputString(txtMIDITekst.Text)
    End Sub

    Private Sub txtMIDICopyright_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMIDICopyright.Leave

        txtMIDICopyright.Text = GenerelleFunktionerFelter.FormatInputString(txtMIDICopyright.Text)
    End Sub

    Private Sub btnSoeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoeg.Click

        Dim RetFilNavn As String

        btnSoeg.Select()
        OpenFileDialog1.Title = My.Resources.klokOpenDialogHeader
        ' The dialog does not check the file itself. The code checks that the file exists after
        ' OK, so it can report the problem with its own message.
        OpenFileDialog1.CheckFileExists = False
        OpenFileDialog1.CheckPathExists = False
        OpenFileDialog1.Filter = My.Resources.klokOpenDialogFilter
        OpenFileDialog1.ShowHelp = False
        OpenFileDialog1.FileName = txtImportFilnavn.Text
        If txtImportFilnavn.Text = "" Then
            OpenFileDialog1.InitialDirectory = ""
        Else
            Try
                ' Opens in the folder of the current name. If the name cannot be resolved to file
                ' information, the dialog falls back to no initial folder.
                OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(txtImportFilnavn.Text).DirectoryName
            Catch ex As Exception
                OpenFileDialog1.InitialDirectory = ""
            End Try
        End If
        RetFilNavn = txtImportFilnavn.Text
        Try
            ' Cancelling the dialog leaves the import name unchanged. Any exception from the
            ' dialog is reported, and the name is also left unchanged.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                RetFilNavn = OpenFileDialog1.FileName
                If Not My.Computer.FileSystem.FileExists(RetFilNavn) Then

                    GenerelleFunktionerFiler.SkrivFejl(3217, "N", My.Resources.medd3217, RetFilNavn, "", "")
                    txtImportFilnavn.Select()
                    Return
                End If
            Else

                txtImportFilnavn.Select()
                Return
            End If
        Catch ex As Exception

            GenerelleFunktionerFiler.SkrivFejl(3218, "N", My.Resources.medd3218a & vbNewLine & My.Resources.medd3218b, "", "", "")
            txtImportFilnavn.Select()
            Return
        End Try
        txtImportFilnavn.Text = RetFilNavn

    End Sub

    Private Sub btnVis_Click(sender As System.Object, e As System.EventArgs) Handles btnVis.Click

        btnVis.Select()
        ' Loads the file with the second argument True and shows frmVisMIDI only if the load
        ' succeeded.
        If Not GenerelleFunktionerMIDI.IndlaesMIDIfil(txtImportFilnavn.Text, True) Then Return
        frmVisMIDI.ShowDialog()
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' F1 or the Help key opens the help page for this form and marks the key as handled.
        If (e.KeyCode = Keys.F1) Or (e.KeyCode = Keys.Help) Then GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmKlokkespil) : e.Handled = True
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        ' Only a bare Print Screen prints the form. With Alt, Ctrl or Shift held, the key is
        ' passed on unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then GenerelleData.jpPrtForm.Print(Me) : e.Handled = True : Return
        e.Handled = False
    End Sub

    ''' <summary>
    ''' Sorts the list view rows by column text. Sort type 0, which is also the default, compares
    ''' the program code column.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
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
                    ' String.Compare orders the codes by the current culture's string comparison.
                    Return String.Compare(CType(x, ListViewItem).SubItems(0).Text, CType(y, ListViewItem).SubItems(0).Text)
            End Select
            ' Any sort type other than 0 treats all rows as equal.
            Return 0
        End Function
    End Class
End Class
