' Implements a custom message box whose buttons are identified by their caption: a click maps the
' caption to a DialogResult and closes the form. When Nedlukningstid is non-zero, a timer appends
' a countdown to the message and, once it runs out, clicks the first button. Aaben reports whether
' the box is open, and closing without a recognised button yields Cancel.
Option Explicit On
Option Strict On


Public Class frmMessagebox
    ''' <summary>
    ''' Lets FormClosing tell a button close from other closes; reset on each load and close.
    ''' </summary>
    Private KnapTrykket As Boolean
    ''' <summary>
    ''' Original message text, kept so each tick appends one fresh countdown instead of stacking
    ''' them.
    ''' </summary>
    Private Tekst As String
    Private TidspunktStartet As Long

    ''' <summary>
    ''' Seconds until automatic close, read at load; 0 disables the countdown.
    ''' </summary>
    Friend Nedlukningstid As Integer
    Friend Aaben As Boolean = False

    Private Sub btnKnap1_Click(sender As Object, e As EventArgs) Handles btnKnap1.Click
        ' KnapTryk returns 0 for an unknown caption, so such a button leaves the form open.
        If KnapTryk(btnKnap1.Text) > 0 Then Me.Close()
    End Sub

    Private Sub btnKnap2_Click(sender As Object, e As EventArgs) Handles btnKnap2.Click
        If KnapTryk(btnKnap2.Text) > 0 Then Me.Close()
    End Sub

    Private Sub btnKnap3_Click(sender As Object, e As EventArgs) Handles btnKnap3.Click
        If KnapTryk(btnKnap3.Text) > 0 Then Me.Close()
    End Sub

    Private Sub btnKnap4_Click(sender As Object, e As EventArgs) Handles btnKnap4.Click
        If KnapTryk(btnKnap4.Text) > 0 Then Me.Close()
    End Sub

    Public Function KnapTryk(KnapTekst As String) As Integer

        Me.KnapTrykket = True

        ' Captions are compared with the localised resource strings, so a button's Text must match
        ' one exactly to give a result.
        Select Case KnapTekst

            Case My.Resources.msgAbort
                DialogResult = DialogResult.Abort
                Return 1

            Case My.Resources.msgCancel
                DialogResult = DialogResult.Cancel
                Return 1

            Case My.Resources.msgIgnore
                DialogResult = DialogResult.Ignore
                Return 1

            Case My.Resources.msgNo
                DialogResult = DialogResult.No
                Return 1

            Case My.Resources.msgOK
                DialogResult = DialogResult.OK
                Return 1

            Case My.Resources.msgRetry
                DialogResult = DialogResult.Retry
                Return 1

            Case My.Resources.msgYes
                DialogResult = DialogResult.Yes
                Return 1

            Case Else
                Return 0
        End Select

    End Function

    Private Sub frmMessagebox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Closing by any other route, such as the title bar, reports Cancel.
        If Not KnapTrykket Then
            DialogResult = DialogResult.Cancel
        End If

        KnapTrykket = False
        Aaben = False
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim tmpTekst As String

        ' A non-empty lblTopicId holds the help topic number for F1; without one, F1 shows a
        ' generic note titled with the program name and, if known, the user's short name.
        If lblTopicId.Text <> "" Then

            If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then     'F1 = Hjælp
                GenerelleFunktionerHjaelp.VisHjaelp(Me, GenerelleFunktionerFelter.Str2Tal(lblTopicId.Text))
                e.Handled = True
            End If
        ElseIf e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            tmpTekst = "Melnovik"
            If GenerelleData.PubData IsNot Nothing Then
                If GenerelleData.PubData.Bruger.Shortname <> "" Then tmpTekst = "Melnovik - " & GenerelleData.PubData.Bruger.Shortname
            End If

            MessageBox.Show(My.Resources.msgIngenYderligere, tmpTekst)
        End If

    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            GenerelleData.jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub frmMessagebox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Aaben = True
        Me.KnapTrykket = False

        If Me.Nedlukningstid = 0 Then
            Timer1.Enabled = False
        Else
            Tekst = lblTekst.Text
            TidspunktStartet = GenerelleData.PubStopUr.ElapsedMilliseconds

            Timer1.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim TimerCount As Integer

        ' The elapsed milliseconds are divided as Double and CInt rounds to nearest: with
        ' Nedlukningstid 10, 10400 ms gives -0.4, shown as 0 seconds, while 10600 ms gives -0.6,
        ' rounded to -1, which triggers the close.
        TimerCount = CInt(Me.Nedlukningstid - (GenerelleData.PubStopUr.ElapsedMilliseconds - TidspunktStartet) / 1000)

        If TimerCount >= 60 Then
            ' From 60 s upward minutes and seconds are shown, e.g. 85 s gives 1 and 25.
            lblTekst.Text = Tekst & String.Format(My.Resources.msgGentagerMinSekund, TimerCount \ 60, TimerCount Mod 60)
        Else
            lblTekst.Text = Tekst & String.Format(My.Resources.msgGentagerSekund, TimerCount)
        End If

        If TimerCount < 0 Then
            Me.Timer1.Enabled = False
            ' PerformClick does not raise Click on a hidden button, so button 1 is shown first;
            ' its caption decides the result.
            If btnKnap1.Visible = False Then btnKnap1.Visible = True
            btnKnap1.PerformClick()
        End If
    End Sub


End Class
