' Windows Forms dialog for choosing how the program reaches the remote device: serial port, LAN
' over TCP, or WiFi. The choice is kept in the shared PubCommunicationmode as 1, 2 or 3, and the
' address and port are kept in PubData.BellIP. Loading fills the fields from those shared values,
' the radio buttons switch which group box is enabled, and Save writes the fields back and calls
' SkrivMelnovik. InsertComports picks a USB serial port by its ID prefix and opens the shared
' PubComport; StartConnection and LinkError use that port or a TcpClient depending on the mode.
' The btnDP2001 handler sends WiFi settings and twelve button names over the serial port, then
' closes it.
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window


Public Class FrmCommunication


    ''' <summary>
    ''' Sets captions from resources and loads address and port from PubData.BellIP. It clears all
    ''' three radio buttons, then uses PubCommunicationmode to enable controls; only mode 2 checks a
    ''' radio button again.
    ''' </summary>
    Private Sub FrmCommunication_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim blnCDCCheck As Boolean

        blnCDCCheck = False
        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication_Load ")


        btnSave.Text = My.Resources.Resources.commenubtnSave
        lblHelp.Text = My.Resources.Resources.commenulblHelp
        PingIP.Text = My.Resources.Resources.commenubtnPingIP
        btnConnect.Text = My.Resources.Resources.commenubtnModuleIP
        btnModuleIP.Text = My.Resources.Resources.commenubt6870
        ' This replaces the text set two lines above, so btnConnect shows commenubtMelnovikIP.
        btnConnect.Text = My.Resources.Resources.commenubtMelnovikIP
        rbComport.Text = My.Resources.Resources.commenurbComport
        txtLANaddress.Text = PubData.BellIP.BellIPaddress
        txtMelnovikLANport.Text = PubData.BellIP.BellIPport
        rbComport.Checked = False
        rbLAN.Checked = False
        rbWiFi.Checked = False

        Select Case PubCommunicationmode
            Case 1
                rbComport.Enabled = True
                boxComPort.Enabled = True
                boxTCP.Enabled = True
            Case 2
                ' Checking rbLAN raises RbTCP_CheckedChanged, which disables boxComPort; the next
                ' line enables it again, so both group boxes end up enabled in mode 2.
                rbLAN.Checked = True
                boxComPort.Enabled = True
                boxTCP.Enabled = True
                txtLANaddress.Text = PubData.BellIP.BellIPaddress
                txtMelnovikLANport.Text = PubData.BellIP.BellIPport
                txtLANaddress.Focus()

            Case 3
                rbWiFi.Enabled = True
                boxComPort.Enabled = True
                boxTCP.Enabled = True
                Me.Hide()

        End Select

        Dim strHostname As String
        Dim strIPaddress As String

        strHostname = Dns.GetHostName()
        ' Only the first address returned for the host name is shown, whichever adapter or address
        ' family it belongs to.
        strIPaddress = Dns.GetHostByName(strHostname).AddressList(0).ToString()
        lblThisPC.Text = My.Resources.Resources.commenulblThisPC & ":" & strIPaddress

        Dim nics As NetworkInterface() = Nothing
        Dim ipProps As IPInterfaceProperties = Nothing
        Dim gateways As GatewayIPAddressInformationCollection = Nothing

        nics = NetworkInterface.GetAllNetworkInterfaces()

        ' Each gateway found overwrites the label, so it ends up showing the last gateway of the
        ' last adapter that has one; with no gateways it keeps its designer text.
        For Each adapter As NetworkInterface In nics
            ipProps = adapter.GetIPProperties

            gateways = ipProps.GatewayAddresses
            For Each _addr As GatewayIPAddressInformation In gateways

                lblGateway.Text = My.Resources.Resources.commenulblGateway & ":  " & _addr.Address.ToString
            Next

        Next

        ' Captions and fields are assigned again after the network lookup; btnSave now takes
        ' commnubtGem, replacing the caption set at the start.
        btnSave.Text = My.Resources.Resources.commnubtGem
        lblHelp.Text = My.Resources.Resources.commenulblHelp
        btnModuleIP.Text = My.Resources.Resources.commenubt6870
        btnConnect.Text = My.Resources.Resources.commenubtMelnovikIP
        txtLANaddress.Text = PubData.BellIP.BellIPaddress
        txtMelnovikLANport.Text = PubData.BellIP.BellIPport

    End Sub

    ''' <summary>
    ''' Maps the checked radio button to a mode number; if none is checked, PubCommunicationmode
    ''' keeps its value. The address and port are stored as typed, without parsing, then logged,
    ''' registered against the logon level and form caption, and saved through SkrivMelnovik before
    ''' the dialog closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication OK-button clicked ")
        Dim strInput As String = Nothing

        ' Moves focus off the text boxes before their text is read.
        btnSave.Select()

        If rbComport.Checked = True Then PubCommunicationmode = 1
        If rbLAN.Checked = True Then PubCommunicationmode = 2
        If rbWiFi.Checked = True Then PubCommunicationmode = 3

        PubData.BellIP.BellIPaddress = (txtLANaddress.Text)
        PubData.BellIP.BellIPport = (txtMelnovikLANport.Text)

        GenerelleFunktionerFiler.Skrivlog(3163, "I", "IP address set to: " & PubData.BellIP.BellIPaddress & ", Port " & PubData.BellIP.BellIPport, "", "", "", "")

        GenerelleFunktionerFelter.RegistrerRettelse(PubLogonNiveau, Me.Text)


        GenerelleFunktionerFiler.SkrivMelnovik()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing the fields back, but the radio button handlers have already set
    ''' PubCommunicationmode while the dialog was open, so Cancel does not undo a mode change.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        Cancel_Button.Select()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Does nothing while PubComport is open, so an open port and the list box are left as they
    ''' are. Otherwise it lists matching USB serial ports and opens the port only when exactly one
    ''' is found.
    ''' </summary>
    Public Sub InsertComports()
        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication InsertComports ")

        If PubComport.IsOpen Then Exit Sub
        lbPorte.Items.Clear()

        Dim intPointer As Integer
        Dim strKlasse As String

        For Each strItem As String In USBPorts.GetAllSerialPortsName
            ' Each entry is read as a four-character prefix, a four-character code and then the
            ' port name. intPointer is the length of that port name; for example "04D8F55FCOM3"
            ' has length 12, so intPointer is 4 and Substring(8, 4) gives "COM3".
            intPointer = strItem.Length - 8

            ' Entries whose prefix and code match none of the cases are not listed.
            If strItem.StartsWith("0403") Then
                Select Case strItem.Substring(4, 4)
                    Case "6001"
                        lbPorte.Items.Add(strItem.Substring(8, intPointer) & " " & "(USB FTDI standard)")
                    Case "91E0"
                        lbPorte.Items.Add(strItem.Substring(8, intPointer) & " " & "(Melnovik DP2000)")
                End Select
                Continue For
            End If
            If strItem.StartsWith("04D8") Then
                Select Case strItem.Substring(4, 4)
                    Case "F55F"
                        lbPorte.Items.Add(strItem.Substring(8, intPointer) & " " & "(Melnovik DP6830)")
                    Case "EAC2"
                        lbPorte.Items.Add(strItem.Substring(8, intPointer) & " " & "(Melnovik DP2001)")
                End Select
                Continue For
            End If

        Next


        lbPorte.Focus()

        ' With several ports only a message is shown and nothing is opened. With none, message
        ' 3551 is written. With exactly one, it is selected and opened.
        If lbPorte.Items.Count > 1 Then
            MsgBox(My.Resources.Resources.commenuOneComport)
        ElseIf lbPorte.Items.Count = 0 Then
            GenerelleFunktionerFiler.SkrivFejl(3551, "I", My.Resources.Resources.medd3551 & vbCrLf & vbCrLf & My.Resources.Resources.medd3550c & vbCrLf & vbCrLf & My.Resources.Resources.commenuNoWiFiport3, "", "", "")
        Else
            lbPorte.SelectedIndex = 0
            strKlasse = CType(lbPorte.SelectedItem, String)
            ' The port name is the text before the first space, because the label is appended
            ' after a space. For example, "COM3 (Melnovik DP6830)" gives "COM3".
            PubComport.PortName = strKlasse.Substring(0, strKlasse.IndexOf(" "))
            lbPorte.Focus()

            ' Fixed line settings: 38400 baud, 8 data bits, no parity, one stop bit, a 2000 ms
            ' read timeout and UTF-8 text.
            PubComport.BaudRate = 38400
            PubComport.Parity = Parity.None
            PubComport.DataBits = 8
            PubComport.StopBits = StopBits.One
            PubComport.ReadTimeout = 2000
            PubComport.Encoding = Encoding.UTF8

            PubComport.Open()
            Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication PortName = " & PubComport.PortName & " is open")
        End If

    End Sub

    ''' <summary>
    ''' A ping that throws drops to InsertComports whatever the mode, and the result of that first
    ''' ping is not used. If PubOnline is already True, the function returns at once. Otherwise
    ''' frmControl.TimerKommando is paused while the mode-specific check runs. Each Return in the
    ''' function gives True.
    ''' </summary>
    Public Function StartConnection() As Boolean
        Dim ex As Exception

        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication StartConnection WARNING !!!!  no Protocol !! ")

        Try
            My.Computer.Network.Ping(PubData.BellIP.BellIPaddress)

        Catch ex
            InsertComports()
        End Try

        If PubOnline = True Then
            Return True

        End If

        frmControl.TimerKommando.Enabled = False

        ' Mode 1 opens the serial port, mode 2 calls LinkError when the ping fails or throws, and
        ' mode 3 does nothing here.
        Select Case PubCommunicationmode

            Case 1
                InsertComports()
            Case 2
                Try
                    If Not My.Computer.Network.Ping(PubData.BellIP.BellIPaddress) Then
                        LinkError()
                    End If
                Catch ex

                    LinkError()

                End Try

            Case 3

        End Select

        frmControl.TimerKommando.Enabled = True
        Return True

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object. The value is the decoded reply text, or
    ''' Nothing when it exits early because PubKeepTrying is set.
    ''' </summary>
    Public Function LinkError()
        Dim bReceivedSize As Integer
        Dim client As New TcpClient()
        Dim TCP As NetworkStream = Nothing
        Dim enc As System.Text.Encoding
        ' Code page 1252 turns each character of the command string, including the non-ASCII one,
        ' into a single byte.
        enc = System.Text.Encoding.GetEncoding(1252)
        Dim data As Byte() = enc.GetBytes("{COMVER}¤7EEB")
        ' VB array bounds give the upper index, so this buffer holds 256 bytes.
        Dim bReceivedData As Byte() = New [Byte](255) {}
        Dim strdisplayData As String = ""

        If PubKeepTrying = True Then
            Exit Function
        End If

        Select Case PubCommunicationmode
            Case 1
                InsertComports()
                ' In serial mode the command is only written; no reply is read.
                If PubComport.IsOpen Then PubComport.Write(data, 0, data.Length)
            Case 2
                Try
                    ' Only an exception from the ping reaches the outer Catch (message 116). A
                    ' False result still goes on to the TCP connect.
                    My.Computer.Network.Ping(PubData.BellIP.BellIPaddress)
                    Try
                        client.Connect(PubData.BellIP.BellIPaddress, CInt(PubData.BellIP.BellIPport))
                        TCP = client.GetStream()
                        TCP.Write(data, 0, data.Length)
                        ' This waits one second for the device to answer before reading. Read then
                        ' runs only when data has arrived.
                        Thread.Sleep(1000)
                        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication ping *********  SLEEP 1000 *************")

                        If TCP.DataAvailable Then
                            bReceivedSize = TCP.Read(bReceivedData, 0, bReceivedData.Length)
                        End If
                        ' When no data has arrived, bReceivedSize stays 0 and the result is an
                        ' empty string.
                        strdisplayData = System.Text.Encoding.ASCII.GetString(bReceivedData, 0, bReceivedSize)

                        ' This prompt appears after every successful connect and send, whatever
                        ' the reply. Yes reopens this form modally.
                        Select Case MsgBox(My.Resources.Resources.medd0117 & vbCrLf & My.Resources.Resources.medd0117a & vbCrLf & My.Resources.Resources.medd0117b, MsgBoxStyle.YesNoCancel, "Transmission error")
                            Case vbYes
                                Me.ShowDialog()
                            Case vbCancel
                                ' Cancel sets PubKeepTrying, so later calls to LinkError return at
                                ' once, and it turns on the communication trace before sending the
                                ' command once more.
                                PubKeepTrying = True
                                PubCommTraceAktiveret = True
                                TCP.Write(data, 0, data.Length)
                                TCP.Close()
                                client.Close()
                            ' No ends the whole application at once through End.
                            Case vbNo
                                End
                        End Select

                    Catch ex As Exception
                        ' Reached when connect, write or read fails after the ping.
                        GenerelleFunktionerFiler.SkrivFejl(116, "E", My.Resources.Resources.medd0116a & vbCrLf & My.Resources.Resources.medd0116b, "", "", "")
                    End Try

                Catch ex As Exception
                    GenerelleFunktionerFiler.SkrivFejl(116, "E", My.Resources.Resources.medd0116, "", "", "")
                Finally
                    If TCP IsNot Nothing Then TCP.Close()
                    client.Close()
                End Try

            Case 3
        End Select

        Return strdisplayData

    End Function


    ''' <summary>
    ''' Form-level key events reach this handler from child controls only when the form's KeyPreview
    ''' is on.
    ''' </summary>
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If (e.KeyCode = Keys.F1) Or (e.KeyCode = Keys.Help) Then
            GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmComPortnrTemp)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Print Screen with no modifier prints this form through jpPrtForm; with Alt, Ctrl or Shift
    ''' the key is left unhandled.
    ''' </summary>
    Private Sub FrmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp


        If (e.KeyCode = Keys.Snapshot) Then
            If ((e.Alt = False) And (e.Control = False) And (e.Shift = False)) Then

                jpPrtForm.Print(Me)
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = False
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged is raised when the button is cleared as well as when it is checked, and this
    ''' handler does not test Checked, so it also sets mode 1 and runs InsertComports when the
    ''' button is cleared.
    ''' </summary>
    Private Sub rbComport_CheckedChanged_1(sender As Object, e As EventArgs) Handles rbComport.CheckedChanged
        boxComPort.Enabled = True
        boxTCP.Enabled = False
        rbWiFi.Enabled = True
        ' Hides the WiFi form that rbWiFi_CheckedChanged may have shown.
        FrmCommWiFi.Hide()
        PubCommunicationmode = 1
        InsertComports()
    End Sub

    Private Sub RbTCP_CheckedChanged(sender As Object, e As EventArgs) Handles rbLAN.CheckedChanged
        boxComPort.Enabled = False
        boxTCP.Enabled = True
        rbWiFi.Enabled = True
        FrmCommWiFi.Hide()
        PubCommunicationmode = 2
        txtLANaddress.Focus()
    End Sub

    Private Sub rbWiFi_CheckedChanged(sender As Object, e As EventArgs) Handles rbWiFi.CheckedChanged
        boxComPort.Enabled = False
        boxTCP.Enabled = False
        rbWiFi.Enabled = True
        PubCommunicationmode = 3
        ' Shows FrmCommWiFi without waiting, so this form stays usable. Like the other radio
        ' handlers, this also runs when the button is cleared.
        FrmCommWiFi.Show()
    End Sub

    ''' <summary>
    ''' Starts IP-tool.exe from the Drivers folder beside the running assembly. Shell raises
    ''' FileNotFoundException when that file is missing, which shows message
    ''' controlMenuFilerIPtool1.
    ''' </summary>
    Private Sub BtnModuleIP_Click(sender As Object, e As EventArgs) Handles btnModuleIP.Click

        Try
            Dim strPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
            Shell(strPath & "\Drivers\IP-tool.exe", AppWinStyle.NormalFocus)
        Catch ex As FileNotFoundException
            MsgBox(My.Resources.Resources.controlMenuFilerIPtool1)
        End Try
    End Sub

    Private Sub BtnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Dim client As TcpClient
        Dim blnNotNumber As Boolean
        Dim intPort As Integer

        ' True here means the text did not parse. TryParse writes its result into a local
        ' variable, so this button does not change the stored port.
        blnNotNumber = Not Integer.TryParse(txtMelnovikLANport.Text, intPort)
        If blnNotNumber Then
            MsgBox("Portnumber must be numeric", MsgBoxStyle.Exclamation, "Portnumber")
            txtMelnovikLANport.Focus()
        Else

            Me.Cursor = Cursors.WaitCursor
            client = New TcpClient
            Try
                ' Passes the port text where an integer is expected; it is converted implicitly
                ' and has the value TryParse already accepted. Only a SocketException is caught
                ' here.
                client.Connect(txtLANaddress.Text, txtMelnovikLANport.Text)
                MsgBox("TCP connection succesfull on IP adr = " & txtLANaddress.Text & " Port = " & txtMelnovikLANport.Text)
                client.Close()
            Catch ex As SocketException
                client.Close()

                MsgBox(My.Resources.Resources.controlMenuCommunication1 & " " & txtLANaddress.Text & " Port: " & txtMelnovikLANport.Text & vbCrLf & My.Resources.Resources.controlMenuCommunication2 & vbCrLf & My.Resources.Resources.controlMenuCommunication3 & vbCrLf & My.Resources.Resources.controlMenuCommunication4)
            End Try
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' pingOk starts False, so message 3701 appears unless PerformPing sets it to True through its
    ''' argument.
    ''' </summary>
    Public Sub PingIP_Click(sender As Object, e As EventArgs) Handles PingIP.Click
        Dim pingOk As Boolean
        Dim parsedAddress As IPAddress = Nothing

        ' IPAddress.TryParse also accepts short forms such as a single number, so that kind of
        ' text passes this check.
        If String.IsNullOrWhiteSpace(txtLANaddress.Text) Or
           Not IPAddress.TryParse(txtLANaddress.Text, parsedAddress) Then
            MessageBox.Show("Please enter a valid IP address.",
                            "Invalid IP",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the address is validated above. The port text is checked here before the ping.
        Dim intPort As Integer
        If Not Integer.TryParse(txtMelnovikLANport.Text, intPort) Then
            MsgBox("Portnumber must be numeric", MsgBoxStyle.Exclamation, "Portnumber")
            Exit Sub
        End If
        PingHelper.PerformPing(txtLANaddress.Text, intPort, pingOk)

        If pingOk Then
            GenerelleFunktionerFiler.SkrivFejl(3700, "I", My.Resources.Resources.medd3700, "", "", "")
        Else
            GenerelleFunktionerFiler.SkrivFejl(3701, "I", My.Resources.Resources.medd3701, "", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Shows the twelve button names for confirmation; No opens FrmRemote modally, and either
    ''' answer then goes on to send. It opens the serial port, sends a $WIFI command with six quoted
    ''' fields and a $BTNS command with the names, then closes the port.
    ''' </summary>
    Private Sub btnDP2001_Click(sender As Object, e As EventArgs) Handles btnDP2001.Click
        Dim intBtnName As Integer
        Dim strBtns As String

        Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication routine btnDP2001 Send data to DP2001 ")

        Try
            Dim strBtnNames As String = ""

            ' PubBtnNames is read at indexes 1 to 12, so it needs at least 13 elements. This
            ' string is only written to debug output.
            For intBtnName = 1 To 12
                strBtnNames += """,""" & PubBtnNames(intBtnName)
            Next
            Debug.WriteLine("$Btnname;FLA:" & strBtnNames & """)")
            Dim strKeyList As String = ""

            For intBtnName = 1 To 12
                strKeyList += My.Resources.Resources.commenuGuide19 & " " & intBtnName & " = " & PubBtnNames(intBtnName) & vbCrLf
            Next
            Debug.WriteLine(strKeyList)
            If MessageBox.Show(strKeyList & vbCrLf, My.Resources.Resources.commenuGuide18, MessageBoxButtons.YesNo) = DialogResult.No Then
                FrmRemote.ShowDialog()
            End If
            GenerelleFunktionerFiler.SkrivFejl(3552, "I", My.Resources.Resources.medd3552 & vbCrLf & vbCrLf & My.Resources.Resources.commenuNoWiFiport3, "", "", "")

            Try
                InsertComports()
                Debug.Print("Line " & New StackTrace(New StackFrame(True)).GetFrame(0).GetFileLineNumber() & "  FrmCommunication Serial port = " & PubComport.PortName & " opened ")
                PubComport.Write("$WIFI;FLA:""" & PubData.WiFi.SSDI & """,""" & PubData.WiFi.WiFiPW & """,""" & PubData.WiFi.WiFiAddress & """,""" & PubData.WiFi.WiFiPort & """,""" & PubData.WiFi.WiFiGW & """,""" & PubData.WiFi.WiFiCode & """)")
                ' Same text as the command sent on the line above, but the password field is
                ' masked for debug output.
                Debug.Print("$WIFI;FLA:""" & PubData.WiFi.SSDI & """,""" & "********" & """,""" & PubData.WiFi.WiFiAddress & """,""" & PubData.WiFi.WiFiPort & """,""" & PubData.WiFi.WiFiGW & """,""" & PubData.WiFi.WiFiCode & """)")


                strBtns = ""
                ' Builds quoted, comma-separated names with no trailing comma; names A to L give
                ' "A","B",...,"L".
                For intBtnName = 1 To 12
                    strBtns += """" & PubBtnNames(intBtnName) & """"
                    If intBtnName <> 12 Then strBtns += ","
                Next

                PubComport.Write("$BTNS;FLA:" & strBtns)

                Debug.Print("$BTNS;FLA:" & strBtns)
            Catch ex As InvalidOperationException
                Exit Sub

            End Try


        Catch ex As IOException

            MsgBox(My.Resources.Resources.commenuGuide1 & vbCrLf & My.Resources.Resources.commenuGuide3)
            Exit Sub

        End Try


        ' Setting PubOnline to False means StartConnection no longer returns early and runs its
        ' mode checks again.
        PubComport.Close()
        PubOnline = False

        GenerelleFunktionerFiler.Skrivlog(5061, "I", "WiFi credentials are saved in the dat-file and uploaded to DP2001", "", "", "", "")
        GenerelleFunktionerFiler.SkrivFejl(5061, "I", My.Resources.Resources.medd5061 & vbCrLf & vbCrLf & My.Resources.Resources.medd5061a & vbCrLf & My.Resources.Resources.medd5061b & vbCrLf & vbCrLf & My.Resources.Resources.medd5061c, "", "", "")


    End Sub

End Class
