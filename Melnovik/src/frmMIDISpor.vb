''' <summary>
''' Dialog for choosing which tracks in PubMIDIInfo.MIDISpor the program will use. On load it lists
''' each track's name and note count and preselects every track that has notes. OK checks that
''' something is selected and that at least one selected track has notes; only then does it set
''' BrugesIProgram on every track and close with DialogResult.OK. List item i and array element i
''' must refer to the same track, because both handlers index the list by the array position.
''' </summary>
Public Class frmMIDISpor

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If livSpor.SelectedIndices.Count = 0 Then
            SkrivFejl(3260, "N", My.Resources.medd3260, "", "", "")
            Exit Sub
        End If

        Dim i As Integer
        Dim SporValgt As Integer = 0

        ' Counts only selected tracks with notes, so a selection made up entirely of empty tracks
        ' is rejected below.
        For i = 0 To PubMIDIInfo.MIDISpor.GetUpperBound(0)
            If livSpor.Items(i).Selected Then
                If PubMIDIInfo.MIDISpor(i).AntalNoder > 0 Then
                    SporValgt = SporValgt + 1
                End If
            End If
        Next
        If SporValgt = 0 Then
            SkrivFejl(3261, "N", My.Resources.medd3261, "", "", "")
            Exit Sub
        End If

        ' Every track is reset first, so a track used before but not chosen now ends up with
        ' BrugesIProgram False.
        For i = 0 To PubMIDIInfo.MIDISpor.GetUpperBound(0)
            PubMIDIInfo.MIDISpor(i).BrugesIProgram = False

            If livSpor.Items(i).Selected Then
                If PubMIDIInfo.MIDISpor(i).AntalNoder > 0 Then
                    PubMIDIInfo.MIDISpor(i).BrugesIProgram = True
                End If
            End If
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmKlokkespilSpor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        livSpor.Clear()

        livSpor.View = View.Details
        livSpor.AllowColumnReorder = True
        livSpor.FullRowSelect = True
        livSpor.GridLines = True
        ' Sorting stays off so list row order keeps matching the array order that the OK handler
        ' depends on.
        livSpor.Sorting = System.Windows.Forms.SortOrder.None

        livSpor.Columns.Add(My.Resources.midispNavn, 120, HorizontalAlignment.Left)
        livSpor.Columns.Add(My.Resources.midispAntalNoder, 70, HorizontalAlignment.Right)

        Dim i As Integer
        Dim ListeItem As ListViewItem
        For i = 0 To PubMIDIInfo.MIDISpor.GetUpperBound(0)
            ListeItem = New ListViewItem(PubMIDIInfo.MIDISpor(i).Spornavn)
            ListeItem.SubItems.Clear()
            ListeItem.Text = PubMIDIInfo.MIDISpor(i).Spornavn
            ListeItem.SubItems.Add(PubMIDIInfo.MIDISpor(i).AntalNoder.ToString())
            livSpor.Items.Add(ListeItem)
        Next

        ' Runs from last to first so the final Focused and EnsureVisible call lands on the
        ' lowest-indexed track with notes. With tracks of 0, 12 and 5 notes, track 2 is focused
        ' first, then track 1, which stays focused and in view, while track 0 is left unselected.
        For i = PubMIDIInfo.MIDISpor.GetUpperBound(0) To 0 Step -1
            If PubMIDIInfo.MIDISpor(i).AntalNoder = 0 Then
                livSpor.Items(i).Selected = False
            Else
                livSpor.Items(i).Selected = True

                livSpor.Items(i).Focused = True
                livSpor.Items(i).EnsureVisible()
            End If
        Next

        livSpor.Select()
    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmMIDISpor)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode() = Keys.PrintScreen And e.Alt = False And e.Control = False And e.Shift = False Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
