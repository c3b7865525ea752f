' Lets the user pick one of the immediate subfolders of PubIni.Datadir as the data folder. On
' confirmation, the folder's full path is stored in PubIni.Datafilsti. Load fills the list and
' preselects its first entry. If the folders cannot be read, or none exist, it reports an error
' and closes with Cancel. OK and double-click share one validation path, F1 or Help opens help,
' and a bare PrintScreen prints the form.
Option Explicit On

Imports system.io

Public Class frmVaelgDatadir
	
	Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
		
		' Exactly one entry must be selected; otherwise error 1091 is reported and the dialog
		' stays open for another choice.
		If lbDataMappe.SelectedItems.Count <> 1 Then
			SkrivFejl(1091, "N",  My.Resources.medd1091, "", "", "")
		Else
			' The list holds bare folder names, so the full path is rebuilt from Datadir, e.g.
			' Datadir C:\Data plus item Kunde1 gives C:\Data\Kunde1.
			PubIni.Datafilsti = My.Computer.FileSystem.CombinePath(PubIni.Datadir, CStr(lbDataMappe.SelectedItem))
			
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		End If
		
	End Sub
	
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
	
	Private Sub frmVaelgDatadir_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		
		Try
            
            ' Only top-level folders are listed, and DirectoryInfo.Name drops the parent path so
            ' the entry matches what OK joins back on.
            For Each mappe As String In My.Computer.FileSystem.GetDirectories(PubIni.Datadir, FileIO.SearchOption.SearchTopLevelOnly)
                Dim folder As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(mappe)
                lbDataMappe.Items.Add(folder.Name)
            Next
		Catch ex As Exception
            ' Any failure while reading Datadir cancels the dialog; Exit Sub keeps the selection
            ' code below from running.
            SkrivFejl(1092, "E",   My.Resources.medd1092 & vbCrLf & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End Try
		Me.Activate()
        ' Preselecting index 0 lets OK succeed at once, while an empty folder list cancels the
        ' dialog.
        If lbDataMappe.Items.Count > 0 Then
            lbDataMappe.SelectedIndex = 0
            lbDataMappe.Select()
        Else
            SkrivFejl(1090, "E", My.Resources.medd1090, "", "", "")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
		
	End Sub
	
	Private Sub lbDataMappe_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lbDataMappe.DoubleClick
		
		' Double-click goes through the same selection check as OK.
		Call OK_Button_Click(sender, e)
		
	End Sub
	
	Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
		
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmVaelgDatadir)
            e.Handled = True
        End If
		
	End Sub
	
	Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp
		
		If e.KeyCode = Keys.PrintScreen AndAlso (e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False) Then '---Print skærmen
			jpPrtForm.Print(Me)
			e.Handled = True
		Else
			e.Handled = False
		End If
		
	End Sub
End Class
