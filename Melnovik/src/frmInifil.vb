''' <summary>
''' Systemindstillingerne i Melnovik.ini. OK skriver filen med SkrivInifil, og kalderen lukker
''' derefter programmet, så indstillingerne bruges fra næste start.
''' </summary>
Public Class frmInifil

    ''' <summary>
    ''' Validation runs in order and stops at the first bad field with focus on it, so PubIni is
    ''' changed only once every field has passed.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Fokus flyttes først, så tekstfelternes Leave formaterer teksten.
        OK_Button.Select()
        ' The data directory must be 1 to 250 characters long.
        If Not IsValidStreng(txtDatadir.Text, 1, 250, lblDatadir.Text) Then
            txtDatadir.Select()
            Exit Sub
        End If
        ' The folder must already exist, because nothing here creates it.
        If Not My.Computer.FileSystem.DirectoryExists(txtDatadir.Text) Then
            SkrivFejl(1080, "N", My.Resources.medd1080, "", "", "")
            txtDatadir.Select()
            Exit Sub
        End If
        ' Hver VID/PID er 4+4 tegn, som SkrivInifil deler dem; kommaet imellem kan udelades.
        Dim VidPid As New List(Of String)
        For Each Linie As String In txtVidPid.Lines
            ' All commas are removed before trimming, so "abcd,1234" and "abcd1234" both become
            ' the same 8-character entry.
            Linie = Replace(Linie, ",", "").Trim
            ' Blank lines are skipped, so an empty box stores an empty VID/PID list.
            If Linie = "" Then Continue For
            If Not IsValidStreng(Linie, 8, 8, lblVidPid.Text) Then
                txtVidPid.Select()
                Exit Sub
            End If
            ' Entries are stored in upper case, so Load shows them in upper case next time.
            VidPid.Add(UCase(Linie))
        Next

        PubIni.Datadir = txtDatadir.Text
        PubIni.DataSubDir = cbSubDir.Checked
        ' Index 0 is the PC-standard entry and index -1 means no selection, and both store an
        ' empty string. Any higher index stores the culture name.
        PubIni.Culture = If(cboCulture.SelectedIndex > 0, cboCulture.Text, "")
        PubIni.UICulture = If(cboUICulture.SelectedIndex > 0, cboUICulture.Text, "")
        ' The combo's position is cast straight to the enum, which works because Load adds one
        ' item per enum value, in order, starting from the first value.
        PubIni.PorteTilBrug = CType(cboPorte.SelectedIndex, PorteTilBrugType)
        PubIni.OpenHandling = CType(cboOpenHandling.SelectedIndex, OpenHandlingType)
        ' The list is cleared and refilled in place rather than replaced with a new list.
        PubIni.VidPid.Clear()
        PubIni.VidPid.AddRange(VidPid)
        PubIni.BrimenoClientID = txtClientID.Text
        PubIni.BrimenoClientKey = txtClientKey.Text
        PubIni.PelnoVanEndPoint = txtEndPoint.Text
        If Not SkrivInifil() Then Exit Sub

        ' The caller sees OK only after SkrivInifil has succeeded. If it fails, the dialog stays
        ' open.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves PubIni and the file untouched.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmInifil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Listerne fyldes, før de gemte værdier vælges.
        Dim Kulturer As New List(Of String)
        For Each Kultur As Globalization.CultureInfo In Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.SpecificCultures)
            Kulturer.Add(Kultur.Name)
        Next
        ' The names are sorted before the PC-standard entry is added, so that entry stays first.
        Kulturer.Sort()
        For Each cbo As ComboBox In {cboCulture, cboUICulture}
            cbo.Items.Clear()
            ' Første linje er pc'ens standard, som i filen er en tom værdi.
            cbo.Items.Add(My.Resources.inifilPCStandard)
            cbo.Items.AddRange(Kulturer.ToArray)
        Next
        ' The saved values can only be selected after both lists have been filled.
        VaelgKultur(cboCulture, PubIni.Culture)
        VaelgKultur(cboUICulture, PubIni.UICulture)

        ' Listernes plads svarer til enummets værdi.
        cboPorte.Items.Clear()
        ' The loop adds one item per enum value from the first to the last, so each item's index
        ' equals its enum value.
        For Port As Integer = PorteTilBrugType.AllSerialports To PorteTilBrugType.MelnovikIP
            cboPorte.Items.Add(PubIni.PorteTilBrugTekst(CType(Port, PorteTilBrugType)))
        Next
        cboPorte.SelectedIndex = PubIni.PorteTilBrug
        cboOpenHandling.Items.Clear()
        For Handling As Integer = OpenHandlingType.UseConfiguration To OpenHandlingType.ShowList
            cboOpenHandling.Items.Add(PubIni.OpenHandlingTypeTekst(CType(Handling, OpenHandlingType)))
        Next
        cboOpenHandling.SelectedIndex = PubIni.OpenHandling

        txtDatadir.Text = PubIni.Datadir
        cbSubDir.Checked = PubIni.DataSubDir
        Dim Linier As New List(Of String)
        For Each Vp As String In PubIni.VidPid
            ' Stored entries are 8 characters and are shown with a comma after the fourth, so
            ' "ABCD1234" is shown as "ABCD,1234".
            Linier.Add(Vp.Substring(0, 4) & "," & Vp.Substring(4))
        Next
        txtVidPid.Lines = Linier.ToArray
        txtClientID.Text = PubIni.BrimenoClientID
        txtClientKey.Text = PubIni.BrimenoClientKey
        txtEndPoint.Text = PubIni.PelnoVanEndPoint
        txtDatadir.Select()
    End Sub

    Private Sub VaelgKultur(cbo As ComboBox, Kultur As String)
        If Kultur = "" Then
            cbo.SelectedIndex = 0
        Else
            ' A saved name that is not among the specific cultures is appended to the list, so it
            ' can still be selected and saved again unchanged.
            If Not cbo.Items.Contains(Kultur) Then cbo.Items.Add(Kultur)
            cbo.SelectedItem = Kultur
        End If
    End Sub

    Private Sub btnSoeg_Click(sender As Object, e As EventArgs) Handles btnSoeg.Click
        Dim fd As New FolderBrowserDialog
        btnSoeg.Select()
        fd.RootFolder = Environment.SpecialFolder.MyComputer
        ' The dialog only starts in the current folder if that folder exists. Otherwise it opens
        ' at the computer root.
        If My.Computer.FileSystem.DirectoryExists(txtDatadir.Text) Then fd.SelectedPath = txtDatadir.Text
        fd.ShowNewFolderButton = True
        Try
            If fd.ShowDialog = DialogResult.OK Then txtDatadir.Text = fd.SelectedPath
        Catch ex As Exception
            ' If the folder dialog throws, an error message is shown and the text box keeps its
            ' old value.
            SkrivFejl(1083, "N", My.Resources.medd1083a & vbCrLf & My.Resources.medd1083b, "", "", "")
        End Try
    End Sub

    Private Sub txtDatadir_Leave(sender As Object, e As EventArgs) Handles txtDatadir.Leave
        txtDatadir.Text = FormatInputString(txtDatadir.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmInifil)
            e.Handled = True
        End If
    End Sub

    Private Sub frmInifil_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Only PrintScreen with no modifier keys prints the form. Any other key is left unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
