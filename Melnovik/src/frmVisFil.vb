' Dialog that shows one or more text files, one after another, in a rich text box, and can preview
' or print what it shows. On load it maps the shared name PubVisFilnavn to an actual path, fills
' the shared PubVisFilnavne array unless the name is "DP2000log", and appends each file under a
' bold heading wrapped at 90 characters. A missing or unreadable file logs an error through
' SkrivFejl and closes the dialog. Both print buttons set jpPrtRtx's Preview flag and then go
' through Udskriv.
Partial Public Class frmVisFil

    Dim Filnavn As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub frmVisFil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intOffset As Integer
        Dim intFilindex As Integer
        Dim strLinie As String

        ' Known names map to their current paths; "DP2000log" and any other name are used
        ' unchanged as the path.
        Select Case PubVisFilnavn
            Case "DP2000.dat"
                Filnavn = PubAktuelDP2000Filnavn
            Case "DP2000R.dat"
                Filnavn = PubAktuelDP2000RFilnavn
            Case "Melnovik.dat"
                Filnavn = PubAktuelMelnovikFilnavn
            Case "Melnovik.ini"
                Filnavn = PubIni.IniFilnavn
            Case "Bellcomm.log"
                Filnavn = PubAktuelBellCommFilnavn
            Case "Bellemul.log"
                Filnavn = PubAktuelBellEmuleringFilnavn
            Case "DP2000log"
                Filnavn = PubVisFilnavn
            Case Else
                Filnavn = PubVisFilnavn
        End Select

        Text = System.String.Format(My.Resources.visfilVindueTitel, PubVisFilnavn)

        ' For "DP2000log" the caller must already have filled PubVisFilnavne; any other name
        ' replaces that shared array with the one resolved path.
        If PubVisFilnavn <> "DP2000log" Then
            ReDim PubVisFilnavne(0)
            PubVisFilnavne(0) = Filnavn
        End If

        rtxFil.Text = ""

        ' Files are checked and read in array order, so the first missing file stops the loop and
        ' closes the dialog.
        For intFilindex = 0 To PubVisFilnavne.GetUpperBound(0)
            If Not My.Computer.FileSystem.FileExists(PubVisFilnavne(intFilindex)) Then
                SkrivFejl(3020, "N", My.Resources.medd3020, PubVisFilnavne(intFilindex), "", "")
                Close()
                Exit Sub
            End If

            ' Two blank lines separate each file from the one before it.
            If intFilindex <> 0 Then
                rtxFil.AppendText(vbCrLf & vbCrLf)
            End If

            rtxFil.SelectionFont = New Font(rtxFil.Font, FontStyle.Bold)
            rtxFil.AppendText(My.Resources.visfilFilnavn & vbCrLf)
            ' The path is split into 90-character pieces: a 200-character path gives pieces at
            ' offsets 1, 91 and 181, with 90, 90 and 20 characters.
            For intOffset = 1 To Len(PubVisFilnavne(intFilindex)) Step 90
                ' Bold is set again before each piece because SelectionFont only styles the text
                ' inserted next.
                rtxFil.SelectionFont = New Font(rtxFil.Font, FontStyle.Bold)
                rtxFil.AppendText(Mid(PubVisFilnavne(intFilindex), intOffset, 90) & vbCrLf)
            Next
            rtxFil.AppendText(vbCrLf)

            ' File contents follow in regular weight.
            rtxFil.SelectionFont = New Font(rtxFil.Font, FontStyle.Regular)

            Try
                strLinie = My.Computer.FileSystem.ReadAllText(PubVisFilnavne(intFilindex), PubFileEncoding)
                rtxFil.AppendText(strLinie)
            Catch ex As Exception
                ' Inside the Catch, Err.Number and Err.Description still hold the caught
                ' exception.
                SkrivFejl(3021, "E", My.Resources.medd3021 & " " & PubVisFilnavne(intFilindex) & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
                Close()
                Exit Sub
            End Try
        Next

        btnVisUdskrift.Select()
    End Sub

    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        ' Preview shows the document on screen, while the print button sets Preview to False so
        ' Udskriv prints directly.
        jpPrtRtx.Preview = True
        Udskriv()
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.Preview = False
        Udskriv()
    End Sub

    Sub Udskriv()
        jpPrtRtx.DocumentName = My.Resources.visfilDoknavn
        ' The header carries the user's short name and the display name, not the resolved path.
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, PubVisFilnavn, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxFil)
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Trykkede der p <F1>.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmVisFil)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Trykkede der p <Prt Sc>.
        If e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
