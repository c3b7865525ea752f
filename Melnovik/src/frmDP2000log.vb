' Lists log files from the data folder whose names carry a date, keeps those dated inside a chosen
' range, and opens the selected ones in a viewer dialog. Load sets up the list columns, defaults
' the range to the last month up to now, and fills the list through DanVisning, which the refresh
' button reruns. A selection enables OK, and OK or a double-click passes the selected file names
' through shared fields to frmVisFil.
Imports System.ComponentModel
Imports Melnovik.GenerelleData
Imports Melnovik.GenerelleFunktionerFiler
Imports Melnovik.GenerelleFunktionerFelter
Imports Melnovik.GenerelleFunktionerHjaelp

Public Class frmDP2000Log

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        OK_Button.[Select]()
        VisFil()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.[Select]()
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmDP2000Log_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        livFiler.Clear()
        livFiler.View = View.Details
        livFiler.AllowColumnReorder = True
        livFiler.FullRowSelect = True
        livFiler.GridLines = True
        livFiler.Sorting = SortOrder.Ascending
        ' The name column has zero width, so it stays hidden while the item text keeps the full
        ' path that VisFil hands on; ascending sorting orders rows by that path.
        livFiler.Columns.Add(My.Resources.dplogFilnavn, 0, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.dplogDato, 70, HorizontalAlignment.Left)
        livFiler.Columns.Add(My.Resources.dplogKl, 70, HorizontalAlignment.Left)

        txtDatoFra.Text = Dato2ShortDateString(HentNu().AddMonths(-1))
        txtDatoTil.Text = Dato2ShortDateString(HentNu())
        DanVisning()
        txtDatoFra.Select()

    End Sub

    Sub DanVisning()

        Dim dtDatoFra As DateTime
        Dim dtDatoTil As DateTime
        Dim [cDate] As DateTime = PubMinDate
        Dim dtFileDate As DateTime

        ' Both dates are checked before they are compared, so DatoVaerdi only sees valid text; any
        ' early exit leaves the previous list on screen.
        If Not IsValidDato(txtDatoFra.Text, lblDatofra.Text) Then
            txtDatoFra.Select()
            Exit Sub
        End If
        If Not IsValidDato(txtDatoTil.Text, lblDatotil.Text) Then
            txtDatoTil.Select()
            Exit Sub
        End If

        If DatoVaerdi(txtDatoTil.Text) < DatoVaerdi(txtDatoFra.Text) Then
            SkrivFejl(3014, "N", My.Resources.medd3014, "", "", "")
            txtDatoTil.Select()
            Exit Sub
        End If
        dtDatoFra = DatoVaerdi(txtDatoFra.Text)
        dtDatoTil = DatoVaerdi(txtDatoTil.Text)


        livFiler.Items.Clear()
        Try

            For Each foundFile As String In My.Computer.FileSystem.GetFiles(
             PubIni.Datafilsti, FileIO.SearchOption.SearchTopLevelOnly, String.Format("DP2000{0}.log", "?????????????????"))
                dtFileDate = GetDatoFraDP2000logFilnavn(foundFile)
                ' Only the date parts are compared and both ends are inclusive, so with a range of
                ' 01-03 to 31-03 a file stamped 31-03 at 14:00 is still listed.
                If dtFileDate.Date >= dtDatoFra.Date And dtFileDate.Date <= dtDatoTil.Date Then
                    Dim lvItem = New ListViewItem(foundFile)
                    lvItem.SubItems.Clear()
                    lvItem.Text = foundFile
                    lvItem.SubItems.Add(Dato2ShortDateString(dtFileDate))
                    lvItem.SubItems.Add(Dato2LongTimeString(dtFileDate))
                    livFiler.Items.Add(lvItem)
                End If
            Next foundFile
        Catch ex As Exception
            ' Items added before the failure stay in the list.
            SkrivFejl(3016, "E", My.Resources.medd3016 & vbCrLf & PubSystemfejlMedd, Err.Number, Err.Description, "")
        End Try

        ' After each rebuild nothing is selected, so OK stays disabled until the selection handler
        ' sees a new selection.
        livFiler.SelectedIndices.Clear()
        OK_Button.Enabled = False


    End Sub

    Public Sub VisFil()

        If livFiler.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        PubVisFilnavn = "DP2000log"
        ' Starting from an empty array (upper bound -1) lets each loop pass grow it by one, so the
        ' first path lands at index 0 and the paths follow the order of the selected indices.
        PubVisFilnavne = {}
        For Each iX In livFiler.SelectedIndices
            ReDim Preserve PubVisFilnavne(PubVisFilnavne.GetUpperBound(0) + 1)
            PubVisFilnavne(UBound(PubVisFilnavne)) = livFiler.Items(iX).Text
        Next

        ' Modal, so this dialog waits until the viewer is closed.
        frmVisFil.ShowDialog()

    End Sub


#Region "Events"

    Private Sub txtDatoFra_Leave(sender As Object, e As EventArgs) Handles txtDatoFra.Leave

        ' Typed dates are normalised on leaving the box, before DanVisning validates them.
        txtDatoFra.Text = FormatInputDato(txtDatoFra.Text)

    End Sub

    Private Sub txtDatoTil_Leave(sender As Object, e As EventArgs) Handles txtDatoTil.Leave

        txtDatoTil.Text = FormatInputDato(txtDatoTil.Text)

    End Sub


    Private Sub btnOpdater_Click(sender As Object, e As EventArgs) Handles btnOpdater.Click

        btnOpdater.Select()
        DanVisning()
        txtDatoFra.Select()

    End Sub

    Private Sub livFiler_DoubleClick(sender As Object, e As EventArgs) Handles livFiler.DoubleClick

        VisFil()
    End Sub


    Private Sub livFiler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livFiler.SelectedIndexChanged

        If livFiler.SelectedIndices.Count = 0 Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If

    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmDP2000Log)
            e.Handled = True
        End If

    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

        ' Print Screen prints the form only when no Alt, Ctrl or Shift is held; any other key is
        ' left unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso (Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


#End Region

    Private Sub lblDatotil_Click(sender As Object, e As EventArgs) Handles lblDatotil.Click

    End Sub
End Class
