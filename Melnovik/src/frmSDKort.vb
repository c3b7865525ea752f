''' <summary>
''' Dan SD-kort: det samme indhold, som sendes til DP2000 ved en overførsel (DP2000.dat uden
''' linjeskift og Melnovik-filen som ";[DAT;...]"), skrives som fil i den valgte mappe.
''' </summary>
Public Class frmSDKort

    ''' <summary>
    ''' Moving focus to the button fires txtMappe's Leave handler, so FormatInputString formats the
    ''' folder text before it is checked.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        ' The folder must exist before anything is built; otherwise message 3050 is shown and
        ' focus returns to the folder box.
        If Not My.Computer.FileSystem.DirectoryExists(txtMappe.Text) Then
            SkrivFejl(3050, "N", My.Resources.medd3050, "", "", "")
            txtMappe.Select()
            Exit Sub
        End If
        lblStatus.Text = My.Resources.sdkortSkriver
        ' Refresh paints the status text at once, because the work below runs on the UI thread and
        ' would otherwise hold back the repaint.
        lblStatus.Refresh()

        ' Som SendTilDP2000: dan filerne, saml teksten og kontrollér størrelsen.
        If Not DanDataTilDP2000() Then
            lblStatus.Text = ""
            Exit Sub
        End If
        Dim Data As String
        Try
            Data = My.Computer.FileSystem.ReadAllText(PubAktuelDP2000Filnavn, PubFileEncoding)
            ' CR and LF are removed separately, so CRLF, lone CR and lone LF breaks all disappear:
            ' "A" CRLF "B" becomes "AB".
            Data = Replace(Replace(Data, vbCr, ""), vbLf, "")
            ' The Melnovik file is appended as read, with its line breaks kept, inside the
            ' ";[DAT;" and "]" markers.
            Data += ";[DAT;" & My.Computer.FileSystem.ReadAllText(PubAktuelMelnovikFilnavn, PubFileEncoding) & "]"
        Catch ex As Exception
            SkrivFejl(50, "E", My.Resources.medd0050 & " " & vbCrLf & PubSystemfejlMedd, Err.Number.ToString, Err.Description)
            lblStatus.Text = ""
            Exit Sub
        End Try
        ' The limit check adds 9 to the text length: with 1000 characters and MaxBytesKonfig 1005,
        ' 1009 exceeds the limit and nothing is written.
        If Len(Data) + 9 > PubData.HW.MaxBytesKonfig Then
            SkrivFejl(54, "E", My.Resources.medd0054a & vbCrLf + vbCrLf & My.Resources.medd0054b, (Len(Data) + 9).ToString, PubData.HW.MaxBytesKonfig.ToString, PubData.AntalMdr.TilDP2000)
            lblStatus.Text = ""
            Exit Sub
        End If

        ' The card file takes the DP2000 file's name inside the chosen folder; WriteAllText with
        ' append False replaces any file of that name.
        Dim Filnavn As String = My.Computer.FileSystem.CombinePath(txtMappe.Text, My.Computer.FileSystem.GetName(PubAktuelDP2000Filnavn))
        Try
            My.Computer.FileSystem.WriteAllText(Filnavn, Data, False, PubFileEncoding)
        Catch ex As Exception
            SkrivFejl(50, "E", My.Resources.medd0050 & " " & Filnavn & vbCrLf & PubSystemfejlMedd, Err.Number.ToString, Err.Description)
            lblStatus.Text = ""
            Exit Sub
        End Try
        ' Only a successful write updates the remembered folder, which Load falls back to when no
        ' ready removable drive is found.
        PubSenesteHentGemSti = txtMappe.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSDKort_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Et flytbart drev (SD-kortet) foreslås; ellers den senest brugte mappe.
        txtMappe.Text = PubSenesteHentGemSti
        ' The first ready removable drive in GetDrives order is used; IsReady is false for a
        ' reader with no card in it.
        For Each Drev As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If Drev.DriveType = IO.DriveType.Removable AndAlso Drev.IsReady Then
                txtMappe.Text = Drev.RootDirectory.FullName
                Exit For
            End If
        Next
        lblStatus.Text = ""
        txtMappe.Select()
    End Sub

    Private Sub btnSoeg_Click(sender As Object, e As EventArgs) Handles btnSoeg.Click
        Dim fd As New FolderBrowserDialog
        btnSoeg.Select()
        fd.RootFolder = Environment.SpecialFolder.MyComputer
        If My.Computer.FileSystem.DirectoryExists(txtMappe.Text) Then fd.SelectedPath = txtMappe.Text
        Try
            ' If the folder browser cannot be shown, message 3056 is reported and the folder text
            ' stays as it was.
            If fd.ShowDialog = DialogResult.OK Then txtMappe.Text = fd.SelectedPath
        Catch ex As Exception
            SkrivFejl(3056, "N", My.Resources.medd3056a & vbCrLf & My.Resources.medd3056b, "", "", "")
        End Try
    End Sub

    Private Sub txtMappe_Leave(sender As Object, e As EventArgs) Handles txtMappe.Leave
        txtMappe.Text = FormatInputString(txtMappe.Text)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmSDKort)
            e.Handled = True
        End If
    End Sub

    Private Sub frmSDKort_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Keys.Snapshot is the PrintScreen key; with any modifier held, the key is left unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
