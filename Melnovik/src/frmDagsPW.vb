''' <summary>
''' Builds a table of generated passwords from an installation code: one row for today and each of
''' the next six days, plus three month rows at the extra logon level. Load decides which controls
''' and columns appear from PubLoginFunktion and PubLogonNiveau, then calls DanPW to fill the rows.
''' DanPW checks the same two globals, so each row's subitems line up with the columns Load created.
''' btnVis lets an "F" user enter another code, checks it and rebuilds the table.
''' </summary>
Public Class frmDagsPW
    Private Sub btnLuk_Click(sender As Object, e As EventArgs) Handles btnLuk.Click
        btnLuk.Select()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub frmDagsPW_Load(sender As Object, e As EventArgs) Handles Me.Load

        '--Indlæs evt. tom installationskode 
        If PubLoginFunktion = "F" Then
            lblInstallationskode.Visible = True
            txtInstallationskode.Visible = True
            btnVis.Visible = True
        Else
            lblInstallationskode.Visible = False
            txtInstallationskode.Visible = False
            btnVis.Visible = False
        End If
        ' The box is filled even when hidden, so DanPW always has the stored code for users who
        ' cannot see or edit it.
        txtInstallationskode.Text = PubData.HW.Installationskode

        ' Clear removes columns as well as items, so the columns added below are never duplicated.
        livPW.Clear()
        livPW.View = View.Details
        livPW.AllowColumnReorder = False
        livPW.FullRowSelect = True
        livPW.GridLines = False
        livPW.Sorting = Windows.Forms.SortOrder.None
        livPW.Columns.Add(My.Resources.dagspwDato, 70, HorizontalAlignment.Left)
        livPW.Columns.Add(My.Resources.dagspwBrugerPassword, 105, HorizontalAlignment.Left)
        If PubLoginFunktion = "F" Then livPW.Columns.Add(My.Resources.dagspwForhandlerPassword, 120, HorizontalAlignment.Left)
        If PubLogonNiveau = bmLogonNiveau.Brimeno Then livPW.Columns.Add(My.Resources.dagspwBrimenoPassword, 120, HorizontalAlignment.Left)

        DanPW()
        If PubLoginFunktion = "F" Then
            btnVis.Select()
        Else
            btnLuk.Select()
        End If
    End Sub
    Sub DanPW()
        Dim d As Date
        Dim n As Integer
        Dim PW As String

        d = Today

        '--først alle dagspasswords
        livPW.Items.Clear()
        ' Items.Clear above makes the row just added sit at index n, so Items(n) reaches the
        ' current day's row.
        For n = 0 To 6
            '--Dato
            livPW.Items.Add(Dato2ShortDateString(d))

            '--Almindeligt passwood
            PW = DanDagsPW(txtInstallationskode.Text, d, "K")
            livPW.Items(n).SubItems.Add(PW)

            If PubLoginFunktion = "F" Then
                '--Forhandler password
                PW = DanDagsPW(txtInstallationskode.Text, d, "F")
                livPW.Items(n).SubItems.Add(PW)
            End If

            If PubLogonNiveau = bmLogonNiveau.Brimeno Then
                '--Brimeno password
                PW = DanDagsPW(txtInstallationskode.Text, d, "D")
                livPW.Items(n).SubItems.Add(PW)
            End If

            d = d.AddDays(1)
        Next

        ' Month rows follow at indexes 7 to 9, starting again from today and stepping one month at
        ' a time.
        If PubLogonNiveau = bmLogonNiveau.Brimeno Then
            '--nu alle månedspasswords
            d = Today

            ' Two empty subitems fill the day-password positions, so the month password lands in
            ' the fourth position.
            For n = 7 To 9

                '--Dato
                livPW.Items.Add(Dato2ShortmonthString(d))

                '--Almindeligt password - ingen -
                livPW.Items(n).SubItems.Add("")

                '--Forhandler password - ingen -
                livPW.Items(n).SubItems.Add("")

                '--Brimeno password
                PW = DanMaanedsPW(txtInstallationskode.Text, d, "D")
                livPW.Items(n).SubItems.Add(PW)

                d = d.AddMonths(1)

            Next
        End If
    End Sub
    Private Sub txtInstallationskode_Leave(sender As Object, e As EventArgs) Handles txtInstallationskode.Leave
        ' The code is reformatted whenever focus leaves the box, before btnVis validates it.
        txtInstallationskode.Text = FormatInputString(txtInstallationskode.Text)
    End Sub
    Private Sub btnVis_Click(sender As Object, e As EventArgs) Handles btnVis.Click
        ' Taking focus first runs the code box's Leave handler, so the text is formatted before it
        ' is checked.
        btnVis.Select()
        ' The check is called with 5 as both limits; on failure focus returns to the box and the
        ' table keeps its old rows.
        If Not IsValidStreng(txtInstallationskode.Text, 5, 5, lblInstallationskode.Text) Then
            txtInstallationskode.Select()
            Exit Sub
        End If
        DanPW()
    End Sub
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        '--Søge/hjælp
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            ' The help topic follows the same two globals that decide which columns are shown.
            If PubLoginFunktion = "F" Then
                If PubLogonNiveau = bmLogonNiveau.Brimeno Then
                    VisHjaelp(Me, bmHjaelp.frmDagsPW_Brimeno)
                Else
                    VisHjaelp(Me, bmHjaelp.frmDagsPW_Forhandler)
                End If
            Else
                VisHjaelp(Me, bmHjaelp.frmDagsPW_Bruger)
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        '--PrintScreen printer vindue/form
        If _
            (e.KeyCode = Windows.Forms.Keys.Snapshot) AndAlso _
            (Not e.Alt) AndAlso _
            (Not e.Control) AndAlso _
            (Not e.Shift) _
        Then
            ' Only a plain PrintScreen prints the form; with Alt, Ctrl or Shift held the key is
            ' left unhandled.
            jpPrtForm.Print(Me)
            e.Handled = True
        Else : e.Handled = False
        End If
    End Sub
End Class
