''' <summary>
''' Dialog for editing the name/address lines and contact details of one shared record in PubData:
''' the Forhandler record when PubLoginFunktion is "F", otherwise the Bruger record. Load copies
''' that record into the text boxes. OK checks the fields in screen order and stops at the first
''' failure. If every check passes, it writes the values back, calls RegistrerRettelse and closes
''' with DialogResult.OK. Cancel closes without touching PubData.
''' </summary>
Public Class frmNavn

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim X As Integer

        ' Moving focus off the text box being edited lets its leave and validation events run
        ' before the values are read.
        OK_Button.Select()

        If Not IsValidStreng(txtNavnAdr1.Text, 1, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr1.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtNavnAdr2.Text, 0, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr2.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtNavnAdr3.Text, 0, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr3.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtNavnAdr4.Text, 0, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr4.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtNavnAdr5.Text, 0, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr5.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtNavnAdr6.Text, 0, 35, lblNavnadr.Text) Then
            TabControlNavn.SelectTab(0)
            txtNavnAdr6.Select()
            Exit Sub
        End If

        ' The short name is only checked when the login function is "K", but the save below writes
        ' it for every value other than "F".
        If PubLoginFunktion = "K" Then 'Bruger
            If Not IsValidStreng(txtKortnavn.Text, 1, 35, lblKortnavn.Text) Then
                TabControlNavn.SelectTab(0)
                txtKortnavn.Select()
                Exit Sub
            End If
        End If

        ' The contact fields sit on tab 1, with upper limits of 100, 30, 100 and 200 characters.
        If Not IsValidStreng(txtTlf.Text, 0, 100, lblTlf.Text) Then
            TabControlNavn.SelectTab(1)
            txtTlf.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtFax.Text, 0, 30, lblFax.Text) Then
            TabControlNavn.SelectTab(1)
            txtFax.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtEmail.Text, 0, 100, lblEmail.Text) Then
            TabControlNavn.SelectTab(1)
            txtEmail.Select()
            Exit Sub
        End If

        If Not IsValidStreng(txtHomepage.Text, 0, 200, lblHomepage.Text) Then
            TabControlNavn.SelectTab(1)
            txtHomepage.Select()
            Exit Sub
        End If

        ' The format check runs only on a non-empty address and only after the length check has
        ' passed. Error 2140 is shown before focus returns to the field.
        If txtEmail.Text <> "" Then
            If Not ValidateEmail(txtEmail.Text) Then
                SkrivFejl(2140, "N", My.Resources.medd2140, "", "", "")
                TabControlNavn.SelectTab(1)
                txtEmail.Select()
                Exit Sub
            End If
        End If

        ' Bound 5 gives six slots (0 to 5), one per address box, so both branches below can loop
        ' over them the same way.
        Dim tempAdr(5) As String
        tempAdr(0) = txtNavnAdr1.Text
        tempAdr(1) = txtNavnAdr2.Text
        tempAdr(2) = txtNavnAdr3.Text
        tempAdr(3) = txtNavnAdr4.Text
        tempAdr(4) = txtNavnAdr5.Text
        tempAdr(5) = txtNavnAdr6.Text

        If PubLoginFunktion = "F" Then
            'Forhandler
            PubData.Forhandler.Adresse = Nothing

            For X = 0 To 5
                If tempAdr(X) <> "" Then
                    If PubData.Forhandler.Adresse Is Nothing Then
                        ReDim PubData.Forhandler.Adresse(0)
                    Else
                        ReDim Preserve PubData.Forhandler.Adresse(PubData.Forhandler.Adresse.GetUpperBound(0) + 1)
                    End If
                    PubData.Forhandler.Adresse(PubData.Forhandler.Adresse.GetUpperBound(0)) = tempAdr(X)
                End If
            Next

            PubData.Forhandler.Tlf = txtTlf.Text
            PubData.Forhandler.Fax = txtFax.Text
            PubData.Forhandler.Email = txtEmail.Text
            PubData.Forhandler.HomePage = txtHomepage.Text
        Else
            'Bruger
            PubData.Bruger.Adresse = Nothing

            ' Same compaction as in the branch above, applied to the Bruger record.
            For X = 0 To 5
                If tempAdr(X) <> "" Then
                    If PubData.Bruger.Adresse Is Nothing Then
                        ReDim PubData.Bruger.Adresse(0)
                    Else
                        ReDim Preserve PubData.Bruger.Adresse(PubData.Bruger.Adresse.GetUpperBound(0) + 1)
                    End If
                    PubData.Bruger.Adresse(PubData.Bruger.Adresse.GetUpperBound(0)) = tempAdr(X)
                End If
            Next

            PubData.Bruger.Shortname = txtKortnavn.Text
            PubData.Bruger.Tlf = txtTlf.Text
            PubData.Bruger.Fax = txtFax.Text
            PubData.Bruger.Email = txtEmail.Text
            PubData.Bruger.HomePage = txtHomepage.Text
        End If

        ' This is called only after the record has been updated, with the logon level and the
        ' window title chosen in Load.
        RegistrerRettelse(PubLogonNiveau, Me.Text)

        ' Setting DialogResult tells a ShowDialog caller that the data was accepted.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel leaves PubData exactly as Load found it.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmNavn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim k As Integer

        If PubLoginFunktion = "F" Then
            Me.Text = My.Resources.navnVindueTitelForhandler
        Else
            Me.Text = My.Resources.NavnVindueTitelBruger
        End If

        ' All six boxes are cleared first, so boxes with no matching array element stay empty.
        txtNavnAdr1.Text = ""
        txtNavnAdr2.Text = ""
        txtNavnAdr3.Text = ""
        txtNavnAdr4.Text = ""
        txtNavnAdr5.Text = ""
        txtNavnAdr6.Text = ""

        If PubLoginFunktion = "F" Then
            'Forhandler
            If PubData.Forhandler.Adresse IsNot Nothing Then
                ' k counts from 1 whatever the array's lower bound is, so the nth element goes
                ' into the nth box. Elements past the sixth match no Case and are ignored; a later
                ' OK would drop them from the record.
                k = 1
                For i = PubData.Forhandler.Adresse.GetLowerBound(0) To PubData.Forhandler.Adresse.GetUpperBound(0)
                    Select Case k
                        Case 1
                            txtNavnAdr1.Text = PubData.Forhandler.Adresse(i)
                        Case 2
                            txtNavnAdr2.Text = PubData.Forhandler.Adresse(i)
                        Case 3
                            txtNavnAdr3.Text = PubData.Forhandler.Adresse(i)
                        Case 4
                            txtNavnAdr4.Text = PubData.Forhandler.Adresse(i)
                        Case 5
                            txtNavnAdr5.Text = PubData.Forhandler.Adresse(i)
                        Case 6
                            txtNavnAdr6.Text = PubData.Forhandler.Adresse(i)
                    End Select
                    k = k + 1
                Next
            End If
            ' The short name is hidden for "F", which matches OK: it never checks or saves that
            ' field in this mode.
            lblKortnavn.Visible = False
            txtKortnavn.Visible = False
            txtTlf.Text = PubData.Forhandler.Tlf
            txtFax.Text = PubData.Forhandler.Fax
            txtEmail.Text = PubData.Forhandler.Email
            txtHomepage.Text = PubData.Forhandler.HomePage
        Else
            'Bruger
            If PubData.Bruger.Adresse IsNot Nothing Then
                k = 1
                For i = PubData.Bruger.Adresse.GetLowerBound(0) To PubData.Bruger.Adresse.GetUpperBound(0)
                    Select Case k
                        Case 1
                            txtNavnAdr1.Text = PubData.Bruger.Adresse(i)
                        Case 2
                            txtNavnAdr2.Text = PubData.Bruger.Adresse(i)
                        Case 3
                            txtNavnAdr3.Text = PubData.Bruger.Adresse(i)
                        Case 4
                            txtNavnAdr4.Text = PubData.Bruger.Adresse(i)
                        Case 5
                            txtNavnAdr5.Text = PubData.Bruger.Adresse(i)
                        Case 6
                            txtNavnAdr6.Text = PubData.Bruger.Adresse(i)
                    End Select
                    k = k + 1
                Next
            End If
            lblKortnavn.Visible = True
            txtKortnavn.Visible = True
            txtKortnavn.Text = PubData.Bruger.Shortname
            txtTlf.Text = PubData.Bruger.Tlf
            txtFax.Text = PubData.Bruger.Fax
            txtEmail.Text = PubData.Bruger.Email
            txtHomepage.Text = PubData.Bruger.HomePage
        End If

        ' The dialog always opens on the first tab with the cursor in the first address line.
        TabControlNavn.SelectTab(0)
        txtNavnAdr1.Select()

    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F1 or the Help key opens the help topic for the current login function. Marking the
        ' event handled stops any further processing of the key.
        If (e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help) Then
            If PubLoginFunktion = "F" Then
                VisHjaelp(Me, bmHjaelp.frmNavn_Forhandler)
            Else
                VisHjaelp(Me, bmHjaelp.frmNavn_Bruger)
            End If
            e.Handled = True
        End If

    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Print form
        If e.KeyCode = Keys.Snapshot AndAlso ((e.Alt = False) AndAlso (e.Control = False) AndAlso (e.Shift = False)) Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub


    Public Function ValidateEmail(ByVal email As String) As Boolean
        ' The pattern needs at least one non-@ character, then an @, then at least one more
        ' character. "a@b" passes, while "@b" and "a@" fail. The user part cannot contain @, so
        ' the first @ splits the address. The host part accepts anything, so "a@b@c" also passes.
        Dim expression As New System.Text.RegularExpressions.Regex("^(?<user>[^@]+)@(?<host>.+)$")
        Dim match As System.Text.RegularExpressions.Match = expression.Match(email)
        Return match.Success
    End Function

End Class
