Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' DP2000's IP-adresse og port (PubData.BellIP) med en test af forbindelsen, som LAN-delen af
''' FrmCommunication, og valg af netværk som forbindelse (PubCommunicationmode 2).
''' </summary>
Public Class frmTCPconfig

    ''' <summary>
    ''' Nothing is written to PubData until ErGyldig accepts both boxes; when it rejects them, the
    ''' dialog stays open with the reason in lblPingStatus.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        OK_Button.Select()
        Dim Port As Integer
        ' Port is filled through the ByRef argument and holds the parsed number only after a True
        ' return.
        If Not ErGyldig(Port) Then Exit Sub
        PubData.BellIP.BellIPaddress = txtIP.Text
        ' The port is stored as the text of the parsed number, so input such as " 0502" is saved
        ' as "502".
        PubData.BellIP.BellIPport = CStr(Port)
        ' Clearing the box leaves PubCommunicationmode as it was; only a checked box changes the
        ' mode.
        If cbBrugTCP.Checked Then PubCommunicationmode = 2
        RegistrerRettelse(PubLogonNiveau, Me.Text)
        ' Gemmes straks, som i FrmCommunication.
        SkrivMelnovik()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Cancel_Button.Select()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTCPconfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = My.Resources.TCPmenu1
        lblHelp.Text = My.Resources.lblHelpTCP
        lblIP.Text = My.Resources.commenulblTCP1
        lblPort.Text = My.Resources.commenulblTCP2
        cbBrugTCP.Text = My.Resources.TCPmenu2
        txtIP.Text = PubData.BellIP.BellIPaddress
        txtPort.Text = PubData.BellIP.BellIPport
        ' Any mode other than 2 shows the box unchecked.
        cbBrugTCP.Checked = PubCommunicationmode = 2
        lblPingStatus.Text = ""
        txtIP.Select()
    End Sub

    ''' <summary>Adressen skal være en IP-adresse og porten et tal fra 1 til 65535.</summary>
    Private Function ErGyldig(ByRef Port As Integer) As Boolean
        Dim Adresse As IPAddress = Nothing
        ' The address is checked first, so with both boxes wrong only the address message is
        ' shown. TryParse takes IPv4 or IPv6 text but no host name.
        If Not IPAddress.TryParse(txtIP.Text, Adresse) Then
            lblPingStatus.Text = My.Resources.commenumsgPing5
            txtIP.Select()
            Return False
        End If
        ' OrElse stops at a failed parse, so the range tests only see a parsed value; for example
        ' "0" and "65536" are rejected and "502" is accepted.
        If Not Integer.TryParse(txtPort.Text, Port) OrElse Port < 1 OrElse Port > 65535 Then
            lblPingStatus.Text = My.Resources.commenumsgPing6
            txtPort.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Ping af adressen og derefter et forsøg på at åbne porten.</summary>
    Private Sub btnPing_Click(sender As Object, e As EventArgs) Handles btnPing.Click
        Dim Port As Integer
        Dim PingOK As Boolean
        If Not ErGyldig(Port) Then Exit Sub
        lblPingStatus.Text = My.Resources.commenumsgPing0
        ' The label is repainted at once because the UI thread is busy until both tests finish.
        lblPingStatus.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Any exception from the ping counts as no answer.
            PingHelper.PerformPing(txtIP.Text, Port, PingOK)
        Catch ex As Exception
            PingOK = False
        End Try
        Dim Tekst As String = If(PingOK, My.Resources.commenumsgPing1, My.Resources.commenumsgPing2)
        Using Client As New TcpClient
            Dim PortAaben As Boolean
            Try
                ' The port is tried even after a failed ping. Wait returns False after 3000 ms
                ' without a connection, and a refused connection ends in an exception, so both
                ' give the closed-port text.
                PortAaben = Client.ConnectAsync(txtIP.Text, Port).Wait(3000) AndAlso Client.Connected
            Catch ex As Exception
                PortAaben = False
            End Try
            Tekst &= " " & If(PortAaben, My.Resources.commenumsgPing3, My.Resources.commenumsgPing4)
        End Using
        Me.Cursor = Cursors.Default
        lblPingStatus.Text = Tekst
    End Sub

    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then
            VisHjaelp(Me, bmHjaelp.frmTCPconfigmenu)
            e.Handled = True
        End If
    End Sub

    Private Sub frmTCPconfig_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        ' Only a bare Print Screen prints the form; with a modifier held, the key is passed on
        ' unhandled.
        If e.KeyCode = Keys.Snapshot AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
