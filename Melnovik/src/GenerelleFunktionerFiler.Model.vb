' Converts the timestamps embedded in log and exit-test file names into Date values, and installs
' a configuration chosen from a model file. Both date parsers read 17 digits laid out as year(4)
' month(2) day(2) hour(2) minute(2) second(2) millisecond(3). On any failure they return one day
' before PubMinDate as a sentinel. OpretKonfigFraModel copies PubKonfigModel into
' PubIni.Datafilsti, renames the copy with a timestamped name, and records the result in
' PubAktuelMelnovikFilnavn.
Imports System.IO


Partial Module GenerelleFunktionerFiler

#Region "Konfiguration fra Melnovik"

    ''' <summary>Hent dato fra Melnovik filnavn</summary>
    Public Function GetDatoFraDP2000logFilnavn(ByVal Filnavn As String) As Date
        Debug.Print(String.Format("Line {0} GetDatoFraMelnovikFilnavn", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber))

        Dim IsoDatoStr As String

        ' Mid is 1-based, so the digits start after a six-character prefix and take 17 characters.
        IsoDatoStr = Mid(My.Computer.FileSystem.GetName(Filnavn), 7, 17)

        ' A too-short or non-digit slice gives the sentinel instead of an exception.
        If Not IsNumeric(IsoDatoStr) Then
            GetDatoFraDP2000logFilnavn = PubMinDate.AddDays(-1)
        Else
            ' Numeric input can still name an impossible date, such as month 13, which makes the
            ' Date constructor throw.
            Try
                GetDatoFraDP2000logFilnavn = New Date(Str2Tal(Mid(IsoDatoStr, 1, 4)), Str2Tal(Mid(IsoDatoStr, 5, 2)), Str2Tal(Mid(IsoDatoStr, 7, 2)), Str2Tal(Mid(IsoDatoStr, 9, 2)), Str2Tal(Mid(IsoDatoStr, 11, 2)), Str2Tal(Mid(IsoDatoStr, 13, 2)), Str2Tal(Mid(IsoDatoStr, 15, 3)))
            Catch ex As Exception
                GetDatoFraDP2000logFilnavn = PubMinDate.AddDays(-1)
            End Try
        End If

    End Function

    ''' <summary>Hent datetime fra Udgangstest  filnavn</summary>
    Public Function GetDatoFraUdgangstestFilnavn(ByVal Filnavn As String) As Date

        Dim IsoDatoStr As String

        ' Same layout as the log parser, but after an eight-character prefix.
        IsoDatoStr = Mid(My.Computer.FileSystem.GetName(Filnavn), 9, 17)
        If Not IsNumeric(IsoDatoStr) Then
            GetDatoFraUdgangstestFilnavn = PubMinDate.AddDays(-1)
        Else
            Try
                GetDatoFraUdgangstestFilnavn = New Date(Str2Tal(Mid(IsoDatoStr, 1, 4)), Str2Tal(Mid(IsoDatoStr, 5, 2)), Str2Tal(Mid(IsoDatoStr, 7, 2)), Str2Tal(Mid(IsoDatoStr, 9, 2)), Str2Tal(Mid(IsoDatoStr, 11, 2)), Str2Tal(Mid(IsoDatoStr, 13, 2)), Str2Tal(Mid(IsoDatoStr, 15, 3)))
            Catch ex As Exception
                GetDatoFraUdgangstestFilnavn = PubMinDate.AddDays(-1)
            End Try
        End If

    End Function

    ''' <summary>Opret konfiguration til Melnovik fra Model</summary>
    Public Function OpretKonfigFraModel() As Boolean
        Dim Ny As String
        Dim NytNavn As String
        Dim nu As Date
        Dim nu2 As Date

        ' Cleared so that the copy below works on the path held after the dialog closes.
        PubKonfigModel = ""

        If frmVaelgModel.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            Return False
        Else
            SkrivFejl(1026, "I",
                      My.Resources.medd1026a & vbNewLine &
                      My.Resources.medd1026b,
                      PubKonfigModel, "", "")

            Try
                Ny = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, My.Computer.FileSystem.GetName(PubKonfigModel))
            Catch ex As Exception
                SkrivFejl(1037, "E",
                          My.Resources.medd1037 & vbNewLine & PubSystemfejlMedd,
                          CStr(Err.Number), Err.Description, "")
                Return False
            End Try

            Try
                ' The final True overwrites an existing file of the same name in the data folder.
                My.Computer.FileSystem.CopyFile(PubKonfigModel, Ny, True)
            Catch ex As Exception
                SkrivFejl(1023, "E",
                          My.Resources.medd1023 & vbNewLine & PubSystemfejlMedd,
                          CStr(Err.Number), Err.Description, "")
                Return False
            End Try

            nu = HentNu()
            NytNavn = "Melnovik" & Date2FilStr(nu) & ".dat"
            Try
                ' RenameFile takes only the new name, so the file stays in Datafilsti.
                My.Computer.FileSystem.RenameFile(Ny, NytNavn)
            Catch ex As IO.IOException
                ' A clash is retried once with a timestamp 1 ms later; a second IOException is not
                ' caught here.
                nu2 = nu.AddMilliseconds(1)
                NytNavn = "Melnovik" & Date2FilStr(nu2) & ".dat"
                My.Computer.FileSystem.RenameFile(Ny, NytNavn)
            End Try

            PubAktuelMelnovikFilnavn = My.Computer.FileSystem.CombinePath(PubIni.Datafilsti, NytNavn)

            Return True

        End If

    End Function

#End Region

End Module
