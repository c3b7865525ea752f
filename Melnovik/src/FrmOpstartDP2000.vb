''' <summary>
''' Shows what DP2000 writes while it starts up, one line with date and time per received line.
''' After REBOOT (PubAutostartEfterReset) the link is open already (PubPortErAaben); the window closes
''' by itself once DP2000 has been quiet for a while, and the port stays open for the COMVER that
''' follows. From Forbindelse > Vis opstart the window opens the configured port itself, reads
''' until Luk is pressed, and closes the port again.
''' Timer1 runs one step of the OpstartStatus state machine per tick, as frmLukker does.
''' </summary>
Public Class FrmOpstartDP2000

    ' Ticks of 100 ms: wait at most 30 s for the first text; the start-up is over after 3 s of quiet.
    Const MaxVentFoerste As Integer = 300
    Const MaxStille As Integer = 30

    Dim OpstartStatus As Integer
    Dim Antal As Integer
    Dim Modtaget As Boolean
    Dim Rest As String
    Dim PortAabnetHer As Boolean
    Dim Tegnsaet As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

    Private Sub FrmOpstartDP2000_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rtxOpstart.Clear()
        rtxOpstart.SelectionFont = New Font(rtxOpstart.Font, FontStyle.Bold)
        rtxOpstart.AppendText(My.Resources.opstartDatoTid & vbTab & My.Resources.opstartTekst & vbNewLine)
        rtxOpstart.SelectionFont = rtxOpstart.Font
        OpstartStatus = 0
        Antal = 0
        Modtaget = False
        Rest = ""
        PortAabnetHer = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Select Case OpstartStatus
            Case 0 ' Tilslut
                Linie(My.Resources.opstartTilslutter, Color.Blue)
                Timer1.Enabled = False
                If Not PubPortErAaben Then
                    PortAabnetHer = Tilslut()
                    If Not PortAabnetHer Then
                        OpstartStatus = 3
                        Timer1.Enabled = True
                        Exit Sub
                    End If
                End If
                Linie(My.Resources.opstartTilsluttet, Color.Blue)
                Linie(My.Resources.opstartHenter, Color.Blue)
                OpstartStatus = 1
                Timer1.Enabled = True
            Case 1 ' Modtag
                Dim Tekst As String
                Try
                    Tekst = LaesData()
                Catch ex As Exception
                    Linie(ex.Message, Color.Red)
                    OpstartStatus = 2
                    Exit Sub
                End Try
                If Tekst = "" Then
                    Antal += 1
                Else
                    Antal = 0
                    Modtaget = True
                    Rest &= Tekst
                    ' Complete lines are shown at once; the rest waits for its line end.
                    Dim Linier() As String = Split(Replace(Rest, vbCr, vbLf), vbLf)
                    For i As Integer = 0 To Linier.GetUpperBound(0) - 1
                        If Linier(i) <> "" Then Linie(Linier(i), Color.Black)
                    Next
                    Rest = Linier(Linier.GetUpperBound(0))
                End If
                ' After a reset the window ends by itself; from the menu it reads until Luk.
                If PubAutostartEfterReset And ((Modtaget And Antal >= MaxStille) Or (Not Modtaget And Antal >= MaxVentFoerste)) Then
                    OpstartStatus = 2
                End If
            Case 2 ' Afslut
                If Rest <> "" Then Linie(Rest, Color.Black)
                Rest = ""
                If Not Modtaget Then Linie(My.Resources.opstartUkendtStatus, Color.Red)
                Linie(My.Resources.opstartAfslutter, Color.Blue)
                Afbryd()
                OpstartStatus = 3
            Case Else ' Afsluttet
                Timer1.Enabled = False
                Linie(My.Resources.opstartAfsluttet, Color.Blue)
                If PubAutostartEfterReset Then Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the port of PubCommunicationmode the way the link does: the serial port through
    ''' FrmCommunication.InsertComports, LAN and WiFi with a new PubTcpClient. False when it fails.
    ''' </summary>
    Private Function Tilslut() As Boolean
        Try
            Select Case PubCommunicationmode
                Case 1
                    FrmCommunication.InsertComports()
                    Return PubComport.IsOpen
                Case 2, 3
                    ' A closed TcpClient cannot connect again.
                    PubTcpClient.Close()
                    PubTcpClient = New Net.Sockets.TcpClient
                    If PubCommunicationmode = 2 Then
                        PubTcpClient.Connect(PubData.BellIP.BellIPaddress, CInt(PubData.BellIP.BellIPport))
                    Else
                        PubTcpClient.Connect(PubData.WiFi.WiFiAddress, CInt(PubData.WiFi.WiFiPort))
                    End If
                    Return True
            End Select
        Catch ex As Exception
            If PubCommunicationmode = 1 Then
                Linie(ex.Message, Color.Red)
            Else
                SkrivFejl(3550, "N", My.Resources.medd3550 & vbCrLf & vbCrLf & My.Resources.medd3550a & vbCrLf & vbCrLf &
                          My.Resources.medd3550b & vbCrLf & vbCrLf & My.Resources.medd3550c)
            End If
        End Try
        Return False
    End Function

    ''' <summary>What has arrived on the port since the last tick, "" when nothing.</summary>
    Private Function LaesData() As String
        Dim Buffer(4095) As Byte
        Dim Laengde As Integer = 0
        If PubCommunicationmode = 1 Then
            If PubComport.BytesToRead > 0 Then Laengde = PubComport.Read(Buffer, 0, Buffer.Length)
        ElseIf PubTcpClient.Available > 0 Then
            Laengde = PubTcpClient.GetStream.Read(Buffer, 0, Buffer.Length)
        End If
        Return Tegnsaet.GetString(Buffer, 0, Laengde)
    End Function

    ''' <summary>Closes the port only when this window opened it.</summary>
    Private Sub Afbryd()
        If Not PortAabnetHer Then Exit Sub
        PortAabnetHer = False
        Try
            If PubCommunicationmode = 1 Then
                PubComport.Close()
            Else
                PubTcpClient.Close()
            End If
        Catch ex As Exception
            Linie(ex.Message, Color.Red)
        End Try
    End Sub

    Private Sub Linie(Tekst As String, Farve As Color)
        RichTextBoxExtensions.AppendText(rtxOpstart, Dato2ShortDateString(HentNu()) & " " & Dato2LongTimeString(HentNu()) & vbTab & Tekst & vbNewLine, Farve)
        rtxOpstart.SelectionStart = rtxOpstart.TextLength
        rtxOpstart.ScrollToCaret()
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub FrmOpstartDP2000_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        Afbryd()
    End Sub

    Private Sub btnVisUdskrift_Click(sender As Object, e As EventArgs) Handles btnVisUdskrift.Click
        jpPrtRtx.Preview = True
        Udskriv()
    End Sub

    Private Sub btnUdskriv_Click(sender As Object, e As EventArgs) Handles btnUdskriv.Click
        jpPrtRtx.Preview = False
        Udskriv()
    End Sub

    Private Sub Udskriv()
        jpPrtRtx.DocumentName = My.Resources.opstartDoknavn
        jpPrtRtx.SetHeader(PubData.Bruger.Shortname, My.Resources.opstartDokHeader, My.Resources.printHeader3)
        jpPrtRtx.Print(rtxOpstart)
    End Sub

    Private Sub Sub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmOpstartDP2000)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Only a plain PrintScreen, with no modifier key, prints the form.
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
