' Lets the user pick a model file matching Melnovik*.dat found anywhere below the application's
' folder. The list shows a shortened name, while ModelTabel holds the full paths in the same
' order, so a list index maps straight to its path. OK or double-click stores the selected path in
' PubKonfigModel. Load clears both list and array before refilling them. A search error or no
' matching files reports an error and closes with Cancel.
Option Explicit On

Imports System.IO

Public Class frmVaelgModel
	
    ''' <summary>
    ''' Parallel to lbModelMappe.Items: entry i is the full path of the item shown at index i, so
    ''' both must be appended together and the list must not be reordered.
    ''' </summary>
    Private ModelTabel() As String
	
	Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
		
		If lbModelMappe.SelectedItems.Count <> 1 Then
			SkrivFejl(1095, "N",  My.Resources.medd1095, "", "", "")
			
		Else
			' Uses the selected list index directly as the ModelTabel index, relying on the
			' parallel ordering.
			PubKonfigModel = ModelTabel(lbModelMappe.SelectedIndex)
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		End If
		
	End Sub
	
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmVaelgModel_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim modelnavn As String
        lbModelMappe.Items.Clear()
        ' ReDim to -1 leaves an empty array with upper bound -1, so the first append below lands
        ' at index 0.
        ReDim ModelTabel(-1)
        'Tom listeboks
        Try
            For Each modelfil As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath, FileIO.SearchOption.SearchAllSubDirectories, "Melnovik*.dat")
                modelnavn = My.Computer.FileSystem.GetName(modelfil)
                ' Names shorter than 13 characters are skipped so the Mid length below cannot go
                ' negative; Melnovik.dat (12) is skipped, and a 13-character name yields an empty
                ' display text.
                If Len(modelnavn) < 13 Then Continue For
                ' Strips the first nine characters and the four-character extension, e.g.
                ' Melnovik_Std.dat (16 chars) shows as Std (Mid from 10, length 3).
                lbModelMappe.Items.Add(Mid(modelnavn, 10, Len(modelnavn) - 13))
                ' Each match grows the array by one, keeping earlier paths, then writes the new
                ' path at the new upper bound.
                ReDim Preserve ModelTabel(ModelTabel.GetUpperBound(0) + 1)
                ModelTabel(ModelTabel.GetUpperBound(0)) = modelfil
            Next

        Catch ex As Exception
            ' Any failure during the search cancels the dialog; Exit Sub skips the selection code
            ' below.
            SkrivFejl(1097, "E", My.Resources.medd1097 & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End Try

        ' With no model files found, error 1096 is reported and the dialog cancels.
        If lbModelMappe.Items.Count > 0 Then
            lbModelMappe.SelectedIndex = 0
            lbModelMappe.Select()
        Else
            SkrivFejl(1096, "E", My.Resources.medd1096, "", "", "")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub
	
    Private Sub lbModelMappe_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lbModelMappe.DoubleClick
        Call OK_Button_Click(sender, e)
    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmVaelgModel)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp
        ' Only PrintScreen without Alt, Control or Shift prints the form; every other key is left
        ' unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then '---Print skærmen
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
