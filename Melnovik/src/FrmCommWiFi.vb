' Collects the WiFi adapter settings and checks them. On load it copies the text boxes into
' PubData.WiFi and stops at the first field that still holds its placeholder text; otherwise it
' goes on to show this PC's address, the gateway and the twelve button names. The save buttons
' build command strings from PubData.WiFi and PubBtnNames and keep them in StringWiFi and
' StringButtons. The ping and connect buttons test the typed address and port, and upload copies
' them into PubData.BellIP. TimerImage alternates the USB and WiFi pictures until a save, upload
' or update stops it and leaves one picture fixed.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Public Class FrmCommWiFi
    Dim StringWiFi As String
    Dim StringButtons As String
    ''' <summary>
    ''' Tracks which picture is showing. It starts True, so the first timer tick switches to the
    ''' WiFi picture.
    ''' </summary>
    Dim showImage1 As Boolean = True

    Private Sub FrmCommWiFi_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' These values are copied before any checks run, so PubData.WiFi still holds the box
        ' values even if a placeholder check below ends the load early.
        PubData.WiFi.SSDI = txtUserSSID.Text
        PubData.WiFi.WiFiPW = txtSDDIPW.Text
        PubData.WiFi.WiFiAddress = txtWiFiAddress.Text
        PubData.WiFi.WiFiPort = txtWiFiPort.Text
        PubData.WiFi.WiFiCode = txtWiFiCode.Text
        TimerImage.Start()

        btnSaveButtons.Text = My.Resources.WiFi3
        btnSaveWiFi.Text = My.Resources.WiFi4
        btnUpdate.Text = My.Resources.WiFi5
        btnUpload.Text = My.Resources.WiFi7
        btnConnect.Text = My.Resources.WiFi9

        '-   det er vanskelligt for en bruger safe at bruge password med special tegn, da f.eks. $ og * ikke er i brug på tysk tastatur
        Dim pattern As String = "^[a-zA-Z\s]+/&%#!0123456789"
        Dim reg As Regex = New Regex(txtSDDIPW.Text)
        Dim match As Match = Regex.Match(txtSDDIPW.Text, pattern, RegexOptions.IgnoreCase)
        If match.Success Then
            MsgBox("Please enter alphabetic characters only " & vbNewLine &
                   " and do NOT use characters €$¤)  ")
        End If

        ToolTipWiFi.IsBalloon = True
        ToolTipWiFi.InitialDelay = PubToolTipDelay
        ToolTipWiFi.SetToolTip(txtWiFiAddress, My.Resources.commenuGuide10 & vbNewLine &
                My.Resources.commenuToolTip2 & vbNewLine & My.Resources.commenuGuide12)

        ToolTipWiFi.SetToolTip(boxWiFi, My.Resources.commenuGuide1)
        ToolTipWiFi.SetToolTip(boxWiFi, My.Resources.commenuGuide4 & vbNewLine &
             My.Resources.commenuGuide5 & vbNewLine & My.Resources.commenuGuide6)

        ToolTipWiFi.SetToolTip(btnSaveWiFi, My.Resources.commenuToolTip1 & vbNewLine & My.Resources.commenuToolTip3)

        'Check that the fields do not hold their placeholder texts
        If txtUserSSID.Text = "Network name" Then
            MsgBox(My.Resources.commenuGuide14 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        ' Each field is stored only after its placeholder check passes. The first placeholder
        ' found shows its message and ends the load, so the address labels and the button list
        ' below stay unfilled.
        PubData.WiFi.SSDI = txtUserSSID.Text
        If txtSDDIPW.Text = "Network password" Then
            MsgBox(My.Resources.commenuGuide13 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        PubData.WiFi.WiFiPW = txtSDDIPW.Text
        If txtWiFiAddress.Text = "WiFi IP address" Then
            MsgBox(My.Resources.commenuGuide7 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        PubData.WiFi.WiFiAddress = txtWiFiAddress.Text
        If txtWiFiPort.Text = "WiFiPort" Then
            MsgBox(My.Resources.commenuGuide15 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        PubData.WiFi.WiFiPort = txtWiFiPort.Text
        If txtGW.Text = "Gateway" Then
            MsgBox(My.Resources.commenuGuide20 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        PubData.WiFi.WiFiGW = txtGW.Text
        If txtWiFiCode.Text = "Adapter password" Then
            MsgBox(My.Resources.commenuGuide16 & vbNewLine & My.Resources.commenuGuide8)
            Exit Sub
        End If
        PubData.WiFi.WiFiCode = txtWiFiCode.Text

        'Hent  lokal IP-address + IP-address på gateway
        Dim ipaddress, hostName As String
        hostName = System.Net.Dns.GetHostName()
        ' Only the first entry of the host's address list is shown, whatever address family it
        ' has.
        ipaddress = Net.Dns.GetHostByName(hostName).AddressList(0).ToString

        lblThisPC.Text = My.Resources.commenulblThisPC & ":" & ipaddress

        Dim networkInterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Dim ipProperties As IPInterfaceProperties = Nothing
        Dim addresses As System.Net.NetworkInformation.GatewayIPAddressInformationCollection = Nothing
        For Each networkInterface As NetworkInterface In networkInterfaces
            ipProperties = networkInterface.GetIPProperties()
            addresses = ipProperties.GatewayAddresses
            ' Every gateway found overwrites the label, so the last gateway of the last interface
            ' that has one is what stays. With no gateways the label keeps its designer text.
            For Each address As GatewayIPAddressInformation In addresses
                Dim gateWayAdr As String = address.Address.ToString()
                lblGateway.Text = My.Resources.commenulblGateway & ":  " & gateWayAdr

            Next
        Next
        ' -- display Melnovik  button names
        ' -------------------------------------------------------------------------------

        'Load  button names
        RichBoxBtns.AppendText(My.Resources.WiFi1 & vbNewLine) 'Just for readability
        ' Bolds only the header text; the button list keeps its own font.
        RichBoxBtns.Select(0, My.Resources.WiFi1.Length)
        RichBoxBtns.SelectionFont = New Font(RichBoxBtns.Font, FontStyle.Bold)

        ' Now list names for buttons 1-12
        Dim tmpbuttons As String = ""
        ' The start offset is taken after the header so that only the list that follows gets the
        ' size 11 font.
        Dim start As Integer = RichBoxBtns.Text.Length
        For i = 1 To 12
            ' Builds lines such as "1.  Name" from PubBtnNames entries 1 to 12; index 0 is not
            ' used.
            tmpbuttons = tmpbuttons & i & ".  " & PubBtnNames(i) & vbNewLine
        Next
        RichBoxBtns.AppendText(tmpbuttons)
        RichBoxBtns.Select(start, RichBoxBtns.Text.Length - start)
        RichBoxBtns.SelectionFont = New Font(RichBoxBtns.Font.FontFamily, 11)
    End Sub

    Private Sub TimerImage_Tick(sender As Object, e As EventArgs) Handles TimerImage.Tick
        ' Each tick flips the flag, so exactly one of the two pictures is visible at a time.
        showImage1 = Not showImage1
        imgUSB.Visible = showImage1
        imgWiFI.Visible = Not showImage1
    End Sub

    Private Sub PingIP_Click(sender As Object, e As EventArgs) Handles btnPingIP.Click

        Dim portIsOpen As Boolean
        Dim port As Integer
        Dim ip = txtWiFiAddress.Text
        Dim addr As System.Net.IPAddress = Nothing
        ' Empty, blank or unparsable addresses are rejected before the port is checked, and a
        ' non-numeric port is rejected before anything is sent.
        If String.IsNullOrWhiteSpace(ip) Or Not System.Net.IPAddress.TryParse(ip, addr) Then
            MessageBox.Show("Please enter a valid IP address.", "Invalid IP", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not Integer.TryParse(txtWiFiPort.Text, port) Then
            MessageBox.Show("Please enter a valid port number.", "Invalid port", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(Text:="Trying to ping IP address: " & txtWiFiAddress.Text + vbNewLine + vbNewLine + "Press OK to start",
                                                Caption:="Pinging...")
            ' The IP and the port text are both checked above.
            PingHelper.PerformPing(txtWiFiAddress.Text, port, portIsOpen)

            ' portIsOpen starts False as a Boolean local, so the closed-port message 3701 is shown
            ' unless the call sets it to True.
            If portIsOpen Then
                SkrivFejl(3700, "I", My.Resources.medd3700)
            Else
                SkrivFejl(3701, "I", My.Resources.medd3701)
            End If
            ' Sets the cursor back to the default once the result message has been shown.
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click

        'Store IP data
        PubData.BellIP.BellIPaddress = txtWiFiAddress.Text
        ' The address and port are stored as typed; no format check is made here, unlike the ping
        ' button.
        PubData.BellIP.BellIPport = txtWiFiPort.Text
        Skrivlog(3163, "I", "IP address set to: " & PubData.BellIP.BellIPaddress & ", " &
                 "Port " & PubData.BellIP.BellIPport)

        ' Stops the timer so the USB picture stays fixed while the first message is shown. After
        ' that come RegistrerRettelse with the logon level and this form's caption, and then
        ' SkrivMelnovik.
        TimerImage.Stop()
        imgUSB.Visible = True
        imgWiFI.Visible = False
        SkrivFejl(3552, "I", My.Resources.medd3552 & vbNewLine & vbNewLine & My.Resources.medd3554 & vbNewLine &
                            vbNewLine & My.Resources.WiFi8, 0)

        'Registrerer WiFi - rettigheden
        RegistrerRettelse(PubLogonNiveau, Me.Text)
        SkrivMelnovik()
        DialogResult = DialogResult.OK
        ' --------------------------------------------------------------------

        TimerPing.Start()
        ' The WiFi picture and the second message follow, while TimerPing runs from its start
        ' above until the end of this method.
        imgUSB.Visible = False
        imgWiFI.Visible = True
        SkrivFejl(3552, "I", My.Resources.medd3553 & vbNewLine & vbNewLine, 0)
        DialogResult = DialogResult.OK

        ' frmControl is hidden while this form is brought to the front. FrmCommunication is then
        ' closed and frmControl shown again.
        frmControl.Hide()
        Show()
        BringToFront()

        FrmCommunication.Close()
        frmControl.Show()
        TimerPing.Stop()
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        Me.Cursor = Cursors.WaitCursor

        Dim client As TcpClient = New TcpClient
        Try
            ' SocketException and a non-numeric port text are caught here. After any other
            ' exception the wait cursor is left on.
            client.Connect(txtWiFiAddress.Text, CInt(txtWiFiPort.Text))
            MsgBox("TCP connection succesfull on IP adr = " & txtWiFiAddress.Text & " Port = " & txtWiFiPort.Text)
            client.Close()
        Catch e1 As SocketException
            ' This message reports the address and port from the text boxes.
            MsgBox(My.Resources.controlMenuCommunication1 & " " & txtWiFiAddress.Text &
                " Port: " & txtWiFiPort.Text & vbNewLine &
                 My.Resources.controlMenuCommunication2 & vbNewLine &
                 My.Resources.controlMenuCommunication3 & vbNewLine &
                 My.Resources.controlMenuCommunication4)
        Catch e2 As InvalidCastException
            MsgBox("Please enter a valid port number.")
        Finally
            client.Close()
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub BtnSaveWiFi_Click(sender As Object, e As EventArgs) Handles btnSaveWiFi.Click

        Debug.Print(String.Format("Line {1}  FrmCommunication Serial port = {0} opened ", PubComport.PortName,
                                  New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber))

        ' All seven fields are copied, including the subnet, which the load handler never stores.
        PubData.WiFi.SSDI = txtUserSSID.Text
        PubData.WiFi.WiFiPW = txtSDDIPW.Text
        PubData.WiFi.WiFiAddress = txtWiFiAddress.Text
        PubData.WiFi.WiFiPort = txtWiFiPort.Text
        PubData.WiFi.WiFiSubnet = txtSubnet.Text
        PubData.WiFi.WiFiGW = txtGW.Text
        PubData.WiFi.WiFiCode = txtWiFiCode.Text
        TimerImage.Stop()
        imgUSB.Visible = False
        imgWiFI.Visible = True

        Try
            ' Each field is wrapped in double quotes and separated by commas. For example, SSID
            ' Home and password pw1 give $WIFI,SDC,"Home","pw1", followed by the address, port,
            ' subnet, gateway and code in that order.
            StringWiFi = "$WIFI,SDC,""" & PubData.WiFi.SSDI & """,""" &
                            PubData.WiFi.WiFiPW & """,""" &
                            PubData.WiFi.WiFiAddress & """,""" &
                            PubData.WiFi.WiFiPort & """,""" &
                            PubData.WiFi.WiFiSubnet & """,""" &
                            PubData.WiFi.WiFiGW & """,""" &
                            PubData.WiFi.WiFiCode & """)"

            Debug.Print(StringWiFi)
            DebugWiFi.Text = StringWiFi

        Catch exp As InvalidOperationException
        End Try


    End Sub

    Private Sub btnSaveButtons_Click(sender As Object, e As EventArgs) Handles btnSaveButtons.Click
        ' The format prints the source line number of this statement as a debug trace.
        Debug.Print(String.Format("Line {0}  FrmCommWiFi - Save buttons to StringButtons ", New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber))
        '  Builds a $BTNS string with the button names

        TimerImage.Stop()
        imgUSB.Visible = True
        imgWiFI.Visible = False

        Try

            'Show the button names for confirmation
            Dim tmpStringBtns As String = ""
            For i = 1 To 12
                ' This string is only written to the debug output.
                tmpStringBtns = tmpStringBtns & """,""" & PubBtnNames(i)
            Next
            Debug.WriteLine("$Btnnames = " & tmpStringBtns & """)")

            Dim tmpbuttons As String = ""
            For i = 1 To 12
                tmpbuttons = tmpbuttons & My.Resources.commenuGuide19 & " " & i & " = " & PubBtnNames(i) & vbNewLine
            Next
            Debug.WriteLine(tmpbuttons)
            ' Answering No opens FrmRemote as a modal dialog. When it closes, the code continues
            ' and builds StringButtons from PubBtnNames as they stand at that point.
            If MessageBox.Show(tmpbuttons & vbNewLine, My.Resources.commenuGuide18,
              MessageBoxButtons.YesNo) = DialogResult.No Then
                FrmRemote.ShowDialog()
            End If

        Catch exp As IO.IOException
            MsgBox(My.Resources.commenuGuide1 & vbNewLine & My.Resources.commenuGuide3)
            Exit Sub
        End Try

        PubComport.Close() 'Needed to avoid duplicate  License-information
        ' The online flag is cleared to match the serial port that was just closed.
        PubOnline = False

        Skrivlog(5061, "I", "WiFi credentials are saved in the StringWiFi")

        'Make buttonname ready before upload to Melnovik

        StringButtons = ""
        For i = 1 To 12
            ' A comma is added between names but not after the twelfth. Names A to L give
            ' "A","B",...,"L", and the next line puts $BTNS,FLA, in front.
            StringButtons &= """" + PubBtnNames(i) & """"
            If i <> 12 Then StringButtons &= ","
        Next
        StringButtons = "$BTNS,FLA," & StringButtons

        Debug.Print("$BTNS,FLA," & StringButtons)
        debugButt.Text = StringButtons
    End Sub


    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' Fixes whichever picture is showing and opens FrmRemote as a non-modal form, so this form
        ' stays usable.
        TimerImage.Stop()
        FrmRemote.Show()
    End Sub

End Class
