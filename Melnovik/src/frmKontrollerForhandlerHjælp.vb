Imports System.ComponentModel
Imports System.Net

Imports Microsoft.VisualBasic.FileIO

Public Class frmKontrollerForhandlerHjælp

	Private Klient As System.Net.WebClient
	Private Filnavn As String
	Private TempFilnavn As String
	Private ProgressGlTid As Long
	Private ProgramStatus As String    ' OPDOPL(entopdateringsoplysninger), HENTER(fethergenerelinfofraserveren), INSTALL
	Private NyVersion As String
	Private Filer() As structOpdOpl
	Private Filnr As Integer
	Private Versionsnumre() As String	'For hver linje i Deb indsættes versionsnummeret i denne variabel
	Private FilTimestamp As String
	Private InstallLængde As Integer
	Private GlPercentage As Integer
	Structure structOpdOpl
		Dim Navn As String
		Dim FilDato As String
		Dim FilLængde As Integer
	End Structure

	'	Procedure navn......:	btnJa_Click
	'								Kunden vil gerne deltage i deb
	Private Sub btnJa_Click(sender As System.Object, e As System.EventArgs) Handles btnJa.Click

		' In the OPDOPL state this click starts the downloads, and in the INSTALL state it closes
		' the form with OK; in any other state it only hides the two buttons.
		btnJa.Select()
		btnJa.Visible = False
		btnNej.Visible = False

		Select Case ProgramStatus
			Case "OPDOPL"
				' Her er handlingen sidste skridt i kontrol af opdateringsoplysninger.
				' Der er nu tegnet op til en frisk afhentning af opdateringer.

				Skrivlog(3501, "I", My.Resources.medd3501, "", "", "", "")
				' The state change must come before HentFil, because Afsluttet reads ProgramStatus
				' to decide whether a finished download is the update list or one of the listed
				' files.
				ProgramStatus = "HENTER"

				'Historikken skal nu downloades.
				Filnr = 0
				' Downloads start at Filer(0); each next file is started from Afsluttet, so only
				' one download runs at a time.
				lblStatus.Text = String.Format(My.Resources.konhjaelpHenter, Filer(Filnr).Navn)
				lblResttid.Visible = False
				' Ny is True, so the file is saved under its listed name plus ".NY" rather than
				' over the existing file; False means the download could not be started.
				If HentFil(Filer(Filnr).Navn, True) = False Then
					DialogResult = Windows.Forms.DialogResult.Cancel
					Me.Close()
				End If

			Case "INSTALL"
                DialogResult = DialogResult.OK
                Me.Close()
		End Select

	End Sub

	Private Sub btnNej_Click(sender As System.Object, e As System.EventArgs) Handles btnNej.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

		' CancelAsync only requests the stop; FormClosing then detaches the handlers and disposes
		' the client.
		If Klient.IsBusy =True Then
			Klient.CancelAsync
			Skrivlog(3507, "I", My.Resources.medd3507, "", "", "", "")
        End If
        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

	Private Sub frmKontrollerForhandlerHjælp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

		' Filer(-1) creates an empty array, so GetUpperBound(0) returns -1 and the ReDim Preserve
		' in HentOpdateringsoplysninger can grow it from index 0.
		ReDim Filer(-1)

		lblProgress.Visible = False
		lblResttid.Visible = False
		pbProgress.Visible = False

		btnJa.Text = My.Resources.genJa
		btnJa.Visible = False
		btnNej.Visible = False

		ProgramStatus = "OPDOPL"
		lblStatus.Text = My.Resources.konhjaelpHenterOpl
	End Sub

	Private Sub frmKontrollerForhandlerHjælp_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
		' Refresh paints the form before the download starts.
		Refresh()

		Skrivlog(3504, "I", My.Resources.medd3504, "", "", "", "")

		' The update list is fetched with Ny False and is parsed straight from the temporary file
		' in Afsluttet.
		If HentFil("OpdOpl.txt", False) = False Then
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
		End If
	End Sub

	Private Sub frmKontrollerForhandlerHjælp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Detaching the handlers before Dispose keeps a completion raised by CancelAsync from
		' reaching Afsluttet after the form has closed.
		If Klient Is Nothing = False Then
			If Klient.IsBusy =True Then Klient.CancelAsync
			RemoveHandler Klient.DownloadProgressChanged, AddressOf Me.Fremskridt
			RemoveHandler Klient.DownloadFileCompleted, AddressOf Me.Afsluttet
			Klient.Dispose
		End If
	End Sub

	Public Sub Fremskridt(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
		Dim TilbageSekunder As integer
		lblProgress.Text = String.Format(My.Resources.konhjaelpHentet, e.ProgressPercentage.ToString, e.BytesReceived, e.TotalBytesToReceive)
		lblProgress.Visible = True
		lblProgress.Refresh

		' The remaining time is estimated only after 5 percent, and only when the percentage has
		' risen since the last estimate.
		If e.ProgressPercentage > 5 And e.ProgressPercentage > GlPercentage Then
			' TilbageSekunder first holds the elapsed milliseconds since HentFil recorded
			' ProgressGlTid.
			TilbageSekunder = CInt(PubStopUr.ElapsedMilliseconds - ProgressGlTid)
			' Elapsed time is scaled to the full download, the part already spent is subtracted,
			' and adding 999 before dividing by 1000 rounds up to whole seconds; e.g. 12100 ms at
			' 25 percent gives 48400 - 12100 = 36300, then (36300 + 999) / 1000 = 37.299,
			' truncated to 37.
			TilbageSekunder = CInt(Math.Truncate(((((TilbageSekunder * 100) / e.ProgressPercentage) - TilbageSekunder + 999) / 1000)))
			lblResttid.Text = String.Format(My.Resources.konopdResttid, TilbageSekunder, My.Resources.controlProgressSek)
			lblProgress.Refresh
			lblResttid.Visible = True
			lblProgress.Refresh
			GlPercentage = e.ProgressPercentage
		End If

		pbProgress.Value = e.ProgressPercentage
		pbProgress.Visible = True
		pbProgress.Refresh

	End Sub

	''' <summary>
	''' Handlers are removed and the client disposed first, because each HentFil call creates a new
	''' WebClient and attaches them again.
	''' </summary>
	Public Sub Afsluttet(ByVal sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
		RemoveHandler Klient.DownloadProgressChanged, AddressOf Me.Fremskridt
		RemoveHandler Klient.DownloadFileCompleted, AddressOf Me.Afsluttet
		Klient.Dispose

		If e.Cancelled = True Then
			SkrivFejl (3490, "I", My.Resources.medd3490, e.Error.Message, "", "")
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End If

		If e.Error Is Nothing = False Then
			SkrivFejl(3491, "E", My.Resources.medd3491a & vbNewLine & My.Resources.medd3491b, e.Error.Message, "", "")
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End If

		Dim objFil As System.IO.FileInfo
		Try
			' The download can complete without an error and still leave no file or an empty one,
			' so both are checked before the file is used.
			If My.Computer.FileSystem.FileExists(TempFilnavn) = False Then
				SkrivFejl(3492, "E", My.Resources.medd3492, TempFilnavn, "", "")
				DialogResult = Windows.Forms.DialogResult.Cancel
				Me.Close()
				Exit Sub
			End If

			objFil = My.Computer.FileSystem.GetFileInfo(TempFilnavn)

			If objFil.Length = 0 Then
				SkrivFejl(3493, "E", My.Resources.medd3493, TempFilnavn, "", "")
				DialogResult = Windows.Forms.DialogResult.Cancel
				Me.Close()
				Exit Sub
			End If
		Catch ex As Exception
			SkrivFejl(3509, "E", My.Resources.medd3509 & vbNewLine & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End Try

		lblProgress.Visible = False
		lblResttid.Visible = False
		pbProgress.Visible = False

		Select Case ProgramStatus

			Case "OPDOPL"

				' HentOpdateringsoplysninger appends to Filer, so the list starts from the empty
				' array made in Load.
				If HentOpdateringsoplysninger(TempFilnavn) = False Then
					DialogResult = Windows.Forms.DialogResult.Cancel
					Me.Close()
					Exit Sub
				End If

				' Kontroller om filerne er til stede
				Dim FilerEksisterer As Boolean = False
				Dim Tæller As Integer
				Dim Filnavn As String
				' The loop sets FilerEksisterer True at the first listed file that is missing from
				' the program folder or whose size differs from the listed FilLængde; exceptions
				' are ignored and the check moves to the next file.
				For Tæller = 0 To Filer.GetUpperBound(0)
					Try
						Filnavn = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, Filer(Tæller).Navn)

						If My.Computer.FileSystem.FileExists(Filnavn) = False Then
							FilerEksisterer = True
							Exit For
						End If

						objFil = My.Computer.FileSystem.GetFileInfo(Filnavn)
						' This compares the result of the size test with False, so the branch runs
						' only when the sizes differ.
						If objFil.Length = Filer(Tæller).FilLængde = False Then
							FilerEksisterer = True
							Exit For
						End If

					Catch ex As Exception
					End Try
				Next

				' Both branches offer the same choice; they differ only in the text shown and
				' whether Ja or Nej gets focus.
				If FilerEksisterer = True Then
					Skrivlog(3505, "I", My.Resources.medd3505, "", "", "", "")
					lblStatus.Text = My.Resources.konhjaelpVilDuHenteSeneste
					lblResttid.Text = My.Resources.konhjaelpIkkePåBrugerPC
					lblResttid.Visible = True
					btnJa.Visible = True
					btnNej.Visible = True
					btnJa.Select
				Else
					Skrivlog(3506, "I", My.Resources.medd3506, "", "", "", "")
					lblStatus.Text = My.Resources.konhjaelpIngenOpdat
					lblProgress.Text = My.Resources.konhjaelpHentAlligevel
					lblProgress.Visible = True
					lblResttid.Text = My.Resources.konhjaelpIkkePåBrugerPC
					lblResttid.Visible = True
					btnJa.Visible = True
					btnNej.Visible = True
					btnNej.Select
				End If

			Case "HENTER"


                ' objFil still describes the downloaded temporary file from the checks above, so
                ' its size is compared with the size listed for Filer(Filnr).
                If objFil.Length <> Filer(Filnr).FilLængde Then
                    SkrivFejl(3494, "E", My.Resources.medd3494, CStr(objFil.Length), CStr(Filer(Filnr).FilLængde), "")
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If

                Try
                    ' Filnavn is the form field set by HentFil, the target path with ".NY". The
                    ' old file is deleted because RenameFile fails when the target already exists.
                    If My.Computer.FileSystem.FileExists(Filnavn) Then
                        My.Computer.FileSystem.DeleteFile(Filnavn)
                    End If
                    ' RenameFile takes only a new name, so the temporary file stays in the program
                    ' folder.
                    My.Computer.FileSystem.RenameFile(TempFilnavn, My.Computer.FileSystem.GetName(Filnavn))
                Catch ex As Exception
                    SkrivFejl(3508, "E", String.Format(My.Resources.medd3508, TempFilnavn, Filnavn) & vbNewLine & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End Try

                Filnr += 1
                ' After the last file, the form moves to INSTALL and Ja becomes an OK button that
                ' closes the form with OK.
                If Filnr <= Filer.GetUpperBound(0) Then
					lblStatus.Text = String.Format(My.Resources.konhjaelpHenter, Filer(Filnr).Navn)
					If HentFil(Filer(Filnr).Navn, True) = False Then
						DialogResult = Windows.Forms.DialogResult.Cancel
						Me.Close()
					End If
				Else
					Skrivlog(3502, "I", My.Resources.medd3502, "", "", "", "")
					ProgramStatus = "INSTALL"
					lblStatus.Text = My.Resources.konhjaelpAfsluttet1 & vbNewLine & My.Resources.konhjaelpAfsluttet2
					btnJa.Text = My.Resources.genOK
					btnJa.Visible = True
					btnNej.Visible = False
					btnJa.Select
				End If

			Case Else
				DialogResult = Windows.Forms.DialogResult.Cancel
				Me.Close()
		End Select
	End Sub

	'	Procedure navn......:	HentFil
	'									Klienten henter den efterspurgte fil
	Public Function HentFil(Navn As String, Ny As Boolean) As Boolean
		' Returns True once the asynchronous download has started; its success or failure is
		' handled later in Afsluttet.
		Dim SuffixNY As String

		SuffixNy = ""
		If Ny = True Then SuffixNY = ".NY"

		Try
			' A fresh client per call pairs with the Dispose in Afsluttet and FormClosing.
			Klient = New WebClient()
			AddHandler Klient.DownloadProgressChanged, AddressOf Me.Fremskridt
			AddHandler Klient.DownloadFileCompleted, AddressOf Me.Afsluttet

			Dim URL As New Uri("http://www.melnovik.example/OpdNet/Forhandler/" & Navn)
			Filnavn = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, Navn & SuffixNY)
			' Navn comes from the downloaded list, so the resolved target must stay inside the
			' program folder; e.g. a name such as "..\x.dll" resolves outside it and is refused.
			If LiggerIMappe(Filnavn, My.Application.Info.DirectoryPath) = False Then
				SkrivFejl(3495, "E", My.Resources.medd3495a & vbNewLine & My.Resources.medd3495b, Navn, "", "")
				Return False
			End If
			' Every download uses the same temporary name, so any leftover from an earlier run is
			' deleted first.
			TempFilnavn = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "fh.tmp")

			If My.Computer.FileSystem.FileExists(TempFilnavn) = True Then
				My.Computer.FileSystem.DeleteFile(TempFilnavn)
			End If

			' The start time for the remaining-time estimate in Fremskridt.
			ProgressGlTid = PubStopUr.ElapsedMilliseconds

			Klient.DownloadFileAsync(URL, TempFilnavn)

		Catch ex As Exception
			SkrivFejl(3495, "E", My.Resources.medd3495a & vbNewLine & My.Resources.medd3495b, ex.Message, "", "")
			Return False
		End Try

		Return True

	End Function

	Private Function LiggerIMappe(sti As String, mappe As String) As Boolean
		Dim fuld As String = System.IO.Path.GetFullPath(sti)
		' The base always ends with one separator, so a folder named "C:\App" does not match a
		' path under "C:\App2"; the test ignores case.
		Dim basis As String = System.IO.Path.GetFullPath(mappe).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
		Return fuld.StartsWith(basis, StringComparison.OrdinalIgnoreCase)
	End Function

	'	Procedure navn......:	HentOpdateringsoplysninger
	'									Oplysningerne anvendes til at fortælle brugeren at der er en ny opdatering
	'									og om det samme program ellers ændres eller hentes
	Public Function HentOpdateringsoplysninger(filnavn As String) As Boolean

		' Fields are split on ";", and lines starting with an apostrophe are skipped as comments.
		Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(filnavn, PubFileEncoding)
			parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
			parser.SetDelimiters(";")
			parser.CommentTokens = New String() {"'"}

			' Læs rækkerne
			While parser.EndOfData = False

				Try
					Dim currentRow() As String = parser.ReadFields()

					If currentRow.GetLength(0) < 1 Then
						SkrivFejl (3496, "E", My.Resources.medd3496, "", "", "")
						Return False
					End If

					Dim Kortkode As String = currentRow(0)
					' Only rows whose first field is CHM, in any case, add a file; rows with other
					' codes are read and ignored.
					Select Case UCase(Kortkode)
						Case "CHM"
							' A CHM row needs name, date and size after the code; extra fields are
							' ignored.
							If currentRow.GetLength(0) < 4 Then
								SkrivFejl(3497, "E", My.Resources.medd3497, "", "", "")
								Return False
							End If

							ReDim Preserve Filer(Filer.GetUpperBound(0) + 1)
							Filer(Filer.GetUpperBound(0)).Navn = currentRow(1)
							Filer(Filer.GetUpperBound(0)).FilDato = currentRow(2)
							' The size must pass IsCifre before CInt converts it, so CInt is not
							' reached with a value IsCifre rejects.
							If IsCifre(currentRow(3)) = False Then
								SkrivFejl(3499, "E", My.Resources.medd3499, "", "", "")
								DialogResult = Windows.Forms.DialogResult.Cancel
								Me.Close()
								Return False
							End If
							Filer(Filer.GetUpperBound(0)).FilLængde = CInt(currentRow(3))
					End Select
				Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
					SkrivFejl(3500, "E", My.Resources.medd3500 & vbNewLine & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
					Return False
				Catch ex As Exception
					SkrivFejl(3500, "E", My.Resources.medd3500 & vbNewLine & PubSystemfejlMedd, CStr(Err.Number), Err.Description, "")
					Return False
				End Try
			End While
		End Using

		' A list with no CHM rows is an error, because there would be nothing to check or
		' download.
		If Filer.GetUpperBound(0) < 0 Then
			SkrivFejl(3498, "E", My.Resources.medd3498, "", "", "")
			Return False
		End If

		Return True

	End Function

    Private Sub Sub_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 and the Help key both open the help page for this form.
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
			GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmKontrollerForForhandlerHjælp)
			e.Handled = True
		End If
	End Sub

	Private Sub frmControl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
		' Print Screen - Udskriv skærmbillede
		If e.KeyCode = Keys.Snapshot AndAlso e.Alt = False AndAlso e.Control = False AndAlso e.Shift = False Then
			jpPrtForm.Print(Me)
			e.Handled = True
		Else
			e.Handled = False
		End If
	End Sub
End Class
