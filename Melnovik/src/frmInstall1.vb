''' <summary>
''' Asks for the folder under which the program's data will live and, once the user confirms, writes
''' a fresh set of start-up settings. On load the folder box is filled with a shared documents
''' folder chosen from the Windows major version. The browse button and leaving the box can replace
''' or reformat that text. OK checks the folder, asks for confirmation, fills the shared PubIni
''' settings and calls SkrivInifil, and the form closes with DialogResult.OK only if that returns
''' True.
''' </summary>
Public Class frmInstall1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        ' A missing folder stops here with message 1080, and the folder is not created.
        If My.Computer.FileSystem.DirectoryExists(txtMappe.Text) = False Then _
            Call SkrivFejl(1080, "N", My.Resources.medd1080, "", "", "") : Exit Sub
        ' The default button is the second one (No), so pressing Enter declines, and any answer
        ' other than Yes leaves the form open.
        If SkrivSpg(1081, "N", My.Resources.medd1081a & vbCrLf & My.Resources.medd1081b & vbCrLf & vbCrLf & _
                       My.Resources.medd1081c, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2, "", "", "", 0) _
        <> DialogResult.Yes Then Exit Sub
        PubIni.OprettetAf = PubAktuelBrugernavn
        PubIni.DatadirOpr = txtMappe.Text
        PubIni.Datadir = My.Computer.FileSystem.CombinePath(PubIni.DatadirOpr, "Brimeno\Melnovik\Cfg")
        ' The other settings are reset to fixed defaults and the VidPid list is emptied, so
        ' earlier values do not carry over.
        PubIni.DataSubDir = False
        PubIni.Culture = ""
        PubIni.UICulture = ""
        PubIni.PorteTilBrug = PorteTilBrugType.USBBrimeno
        PubIni.OpenHandling = OpenHandlingType.OpenAtOnce
        PubIni.VidPid.Clear()
        ' If writing the settings file fails, the form stays open and no dialog result is set.
        If Not SkrivInifil() Then Exit Sub
        ' Bogfør ændringer
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Luk formularen
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Markér knap
        Cancel_Button.Select()
        ' Luk formularen
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmInstall1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Default filplacering afhængig af Windows-versionen
        Dim OS As Integer
        Try
            ' The part of the version string before the first dot is read as the major version; if it
            ' cannot be read, 6 is used, giving the public documents folder.
            OS = Str2Tal(Split(My.Computer.Info.OSVersion, ".")(0))
        Catch ex As Exception
            OS = 6
        End Try
        ' Above version 5 the public documents folder is used. Otherwise the Danish-named folder
        ' is tried first, falling back to the English name if it does not exist.
        If OS > 5 Then
            txtMappe.Text = "C:\users\public\documents"
        Else
            txtMappe.Text = "C:\Documents and Settings\All Users\Dokumenter"
            If My.Computer.FileSystem.DirectoryExists(txtMappe.Text) = False Then
                txtMappe.Text = "C:\Documents and Settings\All Users\Documents"
            End If
        End If
        txtMappe.Select()
    End Sub

    '
    ' Vis søgekriterier - Mappe
    '
    Private Sub btnSoeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoeg.Click
        Dim fd As New FolderBrowserDialog
        btnSoeg.Select()
        fd.Description = My.Resources.inst1FolderDialogHeader
        fd.RootFolder = Environment.SpecialFolder.MyComputer
        If txtMappe.Text <> "" Then
            ' The dialog starts at the current text only when that folder exists, otherwise at its
            ' MyComputer root.
            If My.Computer.FileSystem.DirectoryExists(txtMappe.Text) = True Then fd.SelectedPath = txtMappe.Text
        End If
        fd.ShowNewFolderButton = True
        Try
            If fd.ShowDialog = Windows.Forms.DialogResult.OK Then txtMappe.Text = fd.SelectedPath
        Catch ex As Exception
            ' If showing the dialog throws, the error is reported and the text is left unchanged.
            Call SkrivFejl(1083, "N", My.Resources.medd1083a & vbCrLf & My.Resources.medd1083b, "", "", "")
        End Try
    End Sub

    '
    ' Formattér mappe
    '
    Private Sub txtMappe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMappe.Leave
        txtMappe.Text = FormatInputString(txtMappe.Text)
    End Sub

    '
    ' Sub_KeyDown
    ' Håndtering af det tilknyttede vindues Hjælp
    '
    Private Sub Sub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F1 Or e.KeyCode = Windows.Forms.Keys.Help Then
            Dim Ctl As Control = Me
            Call VisHjaelp(Ctl, bmHjaelp.frmInstall1)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a bare Print Screen prints the form. With Alt, Ctrl or Shift held, the key is left
        ' unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            ' (Print Screen - The Print Screen key must be tested separately, as KeyDown will not fire due to system processing) 
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
