''' <summary>
''' Shows a live communication trace in a rich text box. A timer drains the shared TraceData list on
''' each tick and appends every non-empty entry in its own colour, keeping the view scrolled to the
''' newest text. Closing the form clears PubCommTraceAktiveret and writes log message 67. F1 or Help
''' opens the form's help page, and PrintScreen with no modifier keys prints the form.
''' </summary>
Public Class frmLineTrace

    Private Sub frmLineTrace_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PubCommTraceAktiveret = False
        SkrivLog(67, "I", My.Resources.medd0067, "", "", "", "")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Works on a copy and empties the shared list straight away, so each entry is shown once
        ' and the loop never walks a list that is being cleared.
        Dim TempTrace As New List(Of StructTraceData)(TraceData)
        TraceData.Clear()

        Try
            For Each item As StructTraceData In TempTrace

                If item.Txt <> "" Then
                    RichTextBoxExtensions.AppendText(rtxTrace, item.Txt, item.Farve)
                    rtxTrace.SelectionStart = rtxTrace.TextLength
                    rtxTrace.SelectionLength = 0
                    rtxTrace.ScrollToCaret()
                End If

            Next
        Catch ex As System.ArgumentException
            ' An ArgumentException from the text box ends the rest of this tick's batch, and those
            ' entries are not retried because TraceData was already cleared.
            SkrivLog(5042, "E", "Linetrace error", "", "", "", "")
            SkrivFejl(5042, "E", My.Resources.medd5042, "", "", "")
        End Try

        TempTrace = Nothing

    End Sub

    'Modtag trykkede taster, som ikke anvendes af formen
    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmLineTrace)
            e.Handled = True
        End If
    End Sub
    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a bare PrintScreen is taken; with Alt, Ctrl or Shift held the key is passed on.
        If e.KeyCode() = Keys.PrintScreen And e.Alt = False And e.Control = False And e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub frmLineTrace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rtxTrace.Text = ""
    End Sub

End Class

Module RichTextBoxExtensions

    Public Sub AppendText(ByVal box As RichTextBox, text As String, color As Color)
        box.SelectionStart = box.TextLength
        box.SelectionLength = 0

        box.SelectionColor = color
        box.AppendText(text)
        ' Restores the default colour so text added later does not inherit this entry's colour.
        box.SelectionColor = box.ForeColor
    End Sub

End Module
