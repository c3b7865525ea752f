''' <summary>
''' Funktioner > Test > Nodetest: strikes the carillon's notes (the "AN.." functions) on the
''' connected DP2000, one at a time or all in turn, the way frmKoncertKeyboard plays them: PLSTRT 1
''' puts DP2000 in concert mode, and each note goes out with PLNOTE or PLNOTN. If this window
''' started the concert, closing it stops the concert again with PLSTRT 0.
''' </summary>
Public Class frmNodetest
    Dim Noder As New List(Of String)        ' Funktionskoderne i lbNoder's rækkefølge
    Dim Kommando As String
    Dim NaesteNode As Integer = -1          ' Næste node under "Slå alle an"; -1 når der ikke spilles
    Dim PLSTRTSendt As Boolean
    Dim KoncertStartetHer As Boolean

    Private Sub frmNodetest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = False
        lbNoder.Items.Clear()
        Noder.Clear()
        If PubData.AFunktion IsNot Nothing Then
            For Each Funk As StructAFunktion In PubData.AFunktion
                If Mid(Funk.Funktion, 1, 2) = "AN" Then
                    Noder.Add(Funk.Funktion)
                    lbNoder.Items.Add(Funk.Funktion & "  " & GenerelleFunktionerKlokkespil.Nodekode2Nodenavn(Mid(Funk.Funktion, 3, 2)) & "  " & PubData.GetFunktionsnavn(Funk.Funktion))
                End If
            Next
        End If
        ' With no note functions the dialog closes from inside Load, as frmKoncertKeyboard does.
        If Noder.Count = 0 Then
            GenerelleFunktionerFiler.SkrivFejl(3322, "I", My.Resources.medd3322, "", "", "")
            Me.Close()
            Exit Sub
        End If
        lbNoder.SelectedIndex = 0
        Kommando = If(PubData.HW.PLNOTE, "PLNOTE", "PLNOTN")
        NaesteNode = -1
        PLSTRTSendt = False
        KoncertStartetHer = False
        SaetKnapper()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Once the link is online and free, PLSTRT 1 is sent (only once, so a refusal is shown only
    ''' once); then "Slå alle an" sends one note per tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped while a message box from IndlaegKommando may be open, so ticks cannot overlap.
        Timer1.Enabled = False
        If Not PLSTRTSendt And PubOnline And PubKommando = "" Then
            PLSTRTSendt = True
            If PubOnlineSubStatus <> bmOnlineSubstatus.KlokkeKoncert Then
                KoncertStartetHer = frmControl.IndlaegKommando("PLSTRT", False, "1") = 0
            End If
        End If
        If NaesteNode >= 0 And PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
            ' 1 means a command is still on its way; the same note is tried on the next tick.
            Select Case frmControl.IndlaegKommando(Kommando, False, Noder(NaesteNode))
                Case 0
                    lbNoder.SelectedIndex = NaesteNode
                    NaesteNode += 1
                    If NaesteNode >= Noder.Count Then NaesteNode = -1
                Case 9
                    NaesteNode = -1
            End Select
        End If
        SaetKnapper()
        Timer1.Enabled = True
    End Sub

    Private Sub SaetKnapper()
        Dim Koncert As Boolean = PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert
        btnSpil.Enabled = Koncert And NaesteNode < 0
        btnSpilAlle.Enabled = Koncert And NaesteNode < 0
        lblKoncertStartet.Text = If(Koncert, "", My.Resources.konKoncertIkkeStartet)
        btnLuk.Text = If(NaesteNode < 0, My.Resources.genLuk, My.Resources.genAfbryd)
    End Sub

    Private Sub btnSpil_Click(sender As Object, e As EventArgs) Handles btnSpil.Click
        If lbNoder.SelectedIndex < 0 Then Exit Sub
        frmControl.IndlaegKommando(Kommando, False, Noder(lbNoder.SelectedIndex))
    End Sub

    Private Sub btnSpilAlle_Click(sender As Object, e As EventArgs) Handles btnSpilAlle.Click
        NaesteNode = 0
        SaetKnapper()
    End Sub

    Private Sub btnLuk_Click(sender As Object, e As EventArgs) Handles btnLuk.Click
        ' While "Slå alle an" runs, the button is Afbryd and only stops the run.
        If NaesteNode >= 0 Then
            NaesteNode = -1
            SaetKnapper()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmNodetest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        NaesteNode = -1
        ' A note still in the queue would make IndlaegKommando drop PLSTRT 0 during the concert.
        Do While PubKommando <> "" And PubOnline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        If KoncertStartetHer And PubOnline And PubOnlineSubStatus = bmOnlineSubstatus.KlokkeKoncert Then
            frmControl.IndlaegKommando("PLSTRT", False, "0")
        End If
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmNodetest)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a plain PrintScreen, with no modifier key, prints the form.
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
