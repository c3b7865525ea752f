<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCommWiFi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCommWiFi))
        Me.LblPW = New System.Windows.Forms.Label()
        Me.txtUserSSID = New System.Windows.Forms.TextBox()
        Me.txtSDDIPW = New System.Windows.Forms.TextBox()
        Me.LblSSID = New System.Windows.Forms.Label()
        Me.btnPingIP = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.LblPort = New System.Windows.Forms.Label()
        Me.txtWiFiAddress = New System.Windows.Forms.TextBox()
        Me.txtWiFiPort = New System.Windows.Forms.TextBox()
        Me.LblIP = New System.Windows.Forms.Label()
        Me.LblAdminPW = New System.Windows.Forms.Label()
        Me.txtSubnet = New System.Windows.Forms.TextBox()
        Me.txtWiFiCode = New System.Windows.Forms.TextBox()
        Me.LblSubnet = New System.Windows.Forms.Label()
        Me.ToolTipWiFi = New System.Windows.Forms.ToolTip(Me.components)
        Me.boxWiFi = New System.Windows.Forms.GroupBox()
        Me.btnSaveWiFi = New System.Windows.Forms.Button()
        Me.txtGW = New System.Windows.Forms.TextBox()
        Me.LblGW = New System.Windows.Forms.Label()
        Me.btnSaveButtons = New System.Windows.Forms.Button()
        Me.boxButtons = New System.Windows.Forms.GroupBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.RichBoxBtns = New System.Windows.Forms.RichTextBox()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.lblThisPC = New System.Windows.Forms.Label()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.lblWifi = New System.Windows.Forms.Label()
        Me.DebugWiFi = New System.Windows.Forms.TextBox()
        Me.debugButt = New System.Windows.Forms.TextBox()
        Me.lblButt = New System.Windows.Forms.Label()
        Me.imgWiFI = New System.Windows.Forms.PictureBox()
        Me.imgUSB = New System.Windows.Forms.PictureBox()
        Me.TimerImage = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPing = New System.Windows.Forms.Timer(Me.components)
        Me.boxWiFi.SuspendLayout()
        Me.boxButtons.SuspendLayout()
        CType(Me.imgWiFI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblPW
        '
        Me.LblPW.AutoSize = True
        Me.LblPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblPW.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPW.Location = New System.Drawing.Point(12, 85)
        Me.LblPW.Name = "LblPW"
        Me.LblPW.Size = New System.Drawing.Size(67, 16)
        Me.LblPW.TabIndex = 15
        Me.LblPW.Text = "Password"
        '
        'txtUserSSID
        '
        Me.txtUserSSID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtUserSSID.Location = New System.Drawing.Point(175, 40)
        Me.txtUserSSID.Name = "txtUserSSID"
        Me.txtUserSSID.Size = New System.Drawing.Size(150, 22)
        Me.txtUserSSID.TabIndex = 1
        Me.txtUserSSID.Text = "SSID"
        '
        'txtSDDIPW
        '
        Me.txtSDDIPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtSDDIPW.Location = New System.Drawing.Point(175, 80)
        Me.txtSDDIPW.Name = "txtSDDIPW"
        Me.txtSDDIPW.Size = New System.Drawing.Size(150, 22)
        Me.txtSDDIPW.TabIndex = 2
        Me.txtSDDIPW.Text = "password"
        '
        'LblSSID
        '
        Me.LblSSID.AutoSize = True
        Me.LblSSID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblSSID.ForeColor = System.Drawing.Color.Black
        Me.LblSSID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblSSID.Location = New System.Drawing.Point(12, 45)
        Me.LblSSID.Name = "LblSSID"
        Me.LblSSID.Size = New System.Drawing.Size(93, 16)
        Me.LblSSID.TabIndex = 14
        Me.LblSSID.Text = "Netværk SSID"
        '
        'btnPingIP
        '
        Me.btnPingIP.BackColor = System.Drawing.SystemColors.Control
        Me.btnPingIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnPingIP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPingIP.Location = New System.Drawing.Point(832, 88)
        Me.btnPingIP.Name = "btnPingIP"
        Me.btnPingIP.Size = New System.Drawing.Size(232, 33)
        Me.btnPingIP.TabIndex = 19
        Me.btnPingIP.Text = "Ping IP address"
        Me.btnPingIP.UseVisualStyleBackColor = False
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.SystemColors.Control
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnConnect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnConnect.Location = New System.Drawing.Point(832, 129)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(232, 33)
        Me.btnConnect.TabIndex = 18
        Me.btnConnect.Text = "Connect to IP address / port"
        Me.btnConnect.UseVisualStyleBackColor = False
        '
        'LblPort
        '
        Me.LblPort.AutoSize = True
        Me.LblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblPort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPort.Location = New System.Drawing.Point(12, 165)
        Me.LblPort.Name = "LblPort"
        Me.LblPort.Size = New System.Drawing.Size(31, 16)
        Me.LblPort.TabIndex = 21
        Me.LblPort.Text = "Port"
        '
        'txtWiFiAddress
        '
        Me.txtWiFiAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtWiFiAddress.Location = New System.Drawing.Point(175, 120)
        Me.txtWiFiAddress.Name = "txtWiFiAddress"
        Me.txtWiFiAddress.Size = New System.Drawing.Size(150, 22)
        Me.txtWiFiAddress.TabIndex = 3
        Me.txtWiFiAddress.Text = "191.168.0.238"
        '
        'txtWiFiPort
        '
        Me.txtWiFiPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtWiFiPort.Location = New System.Drawing.Point(175, 160)
        Me.txtWiFiPort.Name = "txtWiFiPort"
        Me.txtWiFiPort.Size = New System.Drawing.Size(150, 22)
        Me.txtWiFiPort.TabIndex = 4
        Me.txtWiFiPort.Text = "8238"
        '
        'LblIP
        '
        Me.LblIP.AutoSize = True
        Me.LblIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblIP.ForeColor = System.Drawing.Color.Black
        Me.LblIP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblIP.Location = New System.Drawing.Point(12, 125)
        Me.LblIP.Name = "LblIP"
        Me.LblIP.Size = New System.Drawing.Size(73, 16)
        Me.LblIP.TabIndex = 20
        Me.LblIP.Text = "IP-adresse"
        '
        'LblAdminPW
        '
        Me.LblAdminPW.AutoSize = True
        Me.LblAdminPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblAdminPW.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAdminPW.Location = New System.Drawing.Point(12, 285)
        Me.LblAdminPW.Name = "LblAdminPW"
        Me.LblAdminPW.Size = New System.Drawing.Size(107, 16)
        Me.LblAdminPW.TabIndex = 25
        Me.LblAdminPW.Text = "Admin password"
        '
        'txtSubnet
        '
        Me.txtSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtSubnet.Location = New System.Drawing.Point(175, 240)
        Me.txtSubnet.Name = "txtSubnet"
        Me.txtSubnet.Size = New System.Drawing.Size(150, 22)
        Me.txtSubnet.TabIndex = 6
        Me.txtSubnet.Text = "255.255.255.0"
        '
        'txtWiFiCode
        '
        Me.txtWiFiCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtWiFiCode.Location = New System.Drawing.Point(175, 280)
        Me.txtWiFiCode.Name = "txtWiFiCode"
        Me.txtWiFiCode.Size = New System.Drawing.Size(150, 22)
        Me.txtWiFiCode.TabIndex = 7
        Me.txtWiFiCode.Text = "Admin password"
        '
        'LblSubnet
        '
        Me.LblSubnet.AutoSize = True
        Me.LblSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblSubnet.ForeColor = System.Drawing.Color.Black
        Me.LblSubnet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblSubnet.Location = New System.Drawing.Point(12, 245)
        Me.LblSubnet.Name = "LblSubnet"
        Me.LblSubnet.Size = New System.Drawing.Size(49, 16)
        Me.LblSubnet.TabIndex = 24
        Me.LblSubnet.Text = "Subnet"
        '
        'boxWiFi
        '
        Me.boxWiFi.Controls.Add(Me.btnSaveWiFi)
        Me.boxWiFi.Controls.Add(Me.txtGW)
        Me.boxWiFi.Controls.Add(Me.LblGW)
        Me.boxWiFi.Controls.Add(Me.txtUserSSID)
        Me.boxWiFi.Controls.Add(Me.LblAdminPW)
        Me.boxWiFi.Controls.Add(Me.LblSSID)
        Me.boxWiFi.Controls.Add(Me.txtSubnet)
        Me.boxWiFi.Controls.Add(Me.txtSDDIPW)
        Me.boxWiFi.Controls.Add(Me.txtWiFiCode)
        Me.boxWiFi.Controls.Add(Me.LblPW)
        Me.boxWiFi.Controls.Add(Me.LblSubnet)
        Me.boxWiFi.Controls.Add(Me.LblPort)
        Me.boxWiFi.Controls.Add(Me.txtWiFiAddress)
        Me.boxWiFi.Controls.Add(Me.LblIP)
        Me.boxWiFi.Controls.Add(Me.txtWiFiPort)
        Me.boxWiFi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.boxWiFi.Location = New System.Drawing.Point(36, 20)
        Me.boxWiFi.Name = "boxWiFi"
        Me.boxWiFi.Size = New System.Drawing.Size(370, 412)
        Me.boxWiFi.TabIndex = 28
        Me.boxWiFi.TabStop = False
        Me.boxWiFi.Text = "WiFi"
        '
        'btnSaveWiFi
        '
        Me.btnSaveWiFi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveWiFi.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveWiFi.Location = New System.Drawing.Point(15, 350)
        Me.btnSaveWiFi.Name = "btnSaveWiFi"
        Me.btnSaveWiFi.Size = New System.Drawing.Size(310, 50)
        Me.btnSaveWiFi.TabIndex = 8
        Me.btnSaveWiFi.Text = "Save WiFi Setup"
        Me.btnSaveWiFi.UseVisualStyleBackColor = True
        '
        'txtGW
        '
        Me.txtGW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtGW.Location = New System.Drawing.Point(175, 200)
        Me.txtGW.Name = "txtGW"
        Me.txtGW.Size = New System.Drawing.Size(150, 22)
        Me.txtGW.TabIndex = 5
        Me.txtGW.Text = "191.168.0.1"
        '
        'LblGW
        '
        Me.LblGW.AutoSize = True
        Me.LblGW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblGW.ForeColor = System.Drawing.Color.Black
        Me.LblGW.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblGW.Location = New System.Drawing.Point(12, 205)
        Me.LblGW.Name = "LblGW"
        Me.LblGW.Size = New System.Drawing.Size(60, 16)
        Me.LblGW.TabIndex = 28
        Me.LblGW.Text = "Gateway"
        '
        'btnSaveButtons
        '
        Me.btnSaveButtons.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveButtons.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveButtons.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSaveButtons.Location = New System.Drawing.Point(27, 350)
        Me.btnSaveButtons.Name = "btnSaveButtons"
        Me.btnSaveButtons.Size = New System.Drawing.Size(310, 50)
        Me.btnSaveButtons.TabIndex = 29
        Me.btnSaveButtons.Text = "Save Buttons"
        Me.btnSaveButtons.UseVisualStyleBackColor = False
        '
        'boxButtons
        '
        Me.boxButtons.Controls.Add(Me.btnUpdate)
        Me.boxButtons.Controls.Add(Me.RichBoxBtns)
        Me.boxButtons.Controls.Add(Me.btnSaveButtons)
        Me.boxButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.boxButtons.Location = New System.Drawing.Point(424, 20)
        Me.boxButtons.Name = "boxButtons"
        Me.boxButtons.Size = New System.Drawing.Size(360, 412)
        Me.boxButtons.TabIndex = 30
        Me.boxButtons.TabStop = False
        Me.boxButtons.Text = "Buttons"
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Blue
        Me.btnUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUpdate.Location = New System.Drawing.Point(27, 295)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(310, 50)
        Me.btnUpdate.TabIndex = 31
        Me.btnUpdate.Text = "Update Buttons"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'RichBoxBtns
        '
        Me.RichBoxBtns.Location = New System.Drawing.Point(27, 36)
        Me.RichBoxBtns.Name = "RichBoxBtns"
        Me.RichBoxBtns.Size = New System.Drawing.Size(310, 250)
        Me.RichBoxBtns.TabIndex = 30
        Me.RichBoxBtns.Text = ""
        '
        'lblGateway
        '
        Me.lblGateway.AutoSize = True
        Me.lblGateway.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGateway.Location = New System.Drawing.Point(829, 60)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(89, 13)
        Me.lblGateway.TabIndex = 64
        Me.lblGateway.Text = "Displays gateway"
        '
        'lblThisPC
        '
        Me.lblThisPC.AutoSize = True
        Me.lblThisPC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblThisPC.Location = New System.Drawing.Point(829, 37)
        Me.lblThisPC.Name = "lblThisPC"
        Me.lblThisPC.Size = New System.Drawing.Size(99, 13)
        Me.lblThisPC.TabIndex = 63
        Me.lblThisPC.Text = "Displays IP-address"
        '
        'btnUpload
        '
        Me.btnUpload.BackColor = System.Drawing.SystemColors.Control
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.ForeColor = System.Drawing.Color.Blue
        Me.btnUpload.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUpload.Location = New System.Drawing.Point(832, 370)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(232, 50)
        Me.btnUpload.TabIndex = 65
        Me.btnUpload.Text = "Upload to WiFi"
        Me.btnUpload.UseVisualStyleBackColor = False
        '
        'lblWifi
        '
        Me.lblWifi.AutoSize = True
        Me.lblWifi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblWifi.Location = New System.Drawing.Point(47, 444)
        Me.lblWifi.Name = "lblWifi"
        Me.lblWifi.Size = New System.Drawing.Size(148, 20)
        Me.lblWifi.TabIndex = 66
        Me.lblWifi.Text = "Debug $WiFi string:"
        '
        'DebugWiFi
        '
        Me.DebugWiFi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.DebugWiFi.Location = New System.Drawing.Point(211, 441)
        Me.DebugWiFi.Name = "DebugWiFi"
        Me.DebugWiFi.Size = New System.Drawing.Size(573, 26)
        Me.DebugWiFi.TabIndex = 67
        Me.DebugWiFi.Text = "debug"
        '
        'debugButt
        '
        Me.debugButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.debugButt.Location = New System.Drawing.Point(211, 477)
        Me.debugButt.Name = "debugButt"
        Me.debugButt.Size = New System.Drawing.Size(573, 26)
        Me.debugButt.TabIndex = 69
        Me.debugButt.Text = "debug"
        '
        'lblButt
        '
        Me.lblButt.AutoSize = True
        Me.lblButt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblButt.Location = New System.Drawing.Point(47, 480)
        Me.lblButt.Name = "lblButt"
        Me.lblButt.Size = New System.Drawing.Size(150, 20)
        Me.lblButt.TabIndex = 68
        Me.lblButt.Text = "Debug $Btns string:"
        '
        'imgWiFI
        '
        Me.imgWiFI.Image = CType(resources.GetObject("imgWiFI.Image"), System.Drawing.Image)
        Me.imgWiFI.InitialImage = CType(resources.GetObject("imgWiFI.InitialImage"), System.Drawing.Image)
        Me.imgWiFI.Location = New System.Drawing.Point(832, 180)
        Me.imgWiFI.Name = "imgWiFI"
        Me.imgWiFI.Size = New System.Drawing.Size(232, 171)
        Me.imgWiFI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgWiFI.TabIndex = 70
        Me.imgWiFI.TabStop = False
        '
        'imgUSB
        '
        Me.imgUSB.Image = CType(resources.GetObject("imgUSB.Image"), System.Drawing.Image)
        Me.imgUSB.InitialImage = CType(resources.GetObject("imgUSB.InitialImage"), System.Drawing.Image)
        Me.imgUSB.Location = New System.Drawing.Point(832, 180)
        Me.imgUSB.Name = "imgUSB"
        Me.imgUSB.Size = New System.Drawing.Size(232, 171)
        Me.imgUSB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgUSB.TabIndex = 71
        Me.imgUSB.TabStop = False
        '
        'TimerImage
        '
        Me.TimerImage.Interval = 2000
        '
        'TimerPing
        '
        Me.TimerPing.Interval = 200
        '
        'FrmCommWiFi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1156, 525)
        Me.Controls.Add(Me.imgUSB)
        Me.Controls.Add(Me.imgWiFI)
        Me.Controls.Add(Me.debugButt)
        Me.Controls.Add(Me.lblButt)
        Me.Controls.Add(Me.DebugWiFi)
        Me.Controls.Add(Me.lblWifi)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.lblThisPC)
        Me.Controls.Add(Me.boxButtons)
        Me.Controls.Add(Me.boxWiFi)
        Me.Controls.Add(Me.btnPingIP)
        Me.Controls.Add(Me.btnConnect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCommWiFi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WiFi Setup"
        Me.boxWiFi.ResumeLayout(False)
        Me.boxWiFi.PerformLayout()
        Me.boxButtons.ResumeLayout(False)
        CType(Me.imgWiFI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUSB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblPW As Label
    Friend WithEvents txtUserSSID As TextBox
    Friend WithEvents txtSDDIPW As TextBox
    Friend WithEvents LblSSID As Label
    Friend WithEvents btnPingIP As Button
    Friend WithEvents btnConnect As Button
    Friend WithEvents LblPort As Label
    Friend WithEvents txtWiFiAddress As TextBox
    Friend WithEvents txtWiFiPort As TextBox
    Friend WithEvents LblIP As Label
    Friend WithEvents LblAdminPW As Label
    Friend WithEvents txtSubnet As TextBox
    Friend WithEvents txtWiFiCode As TextBox
    Friend WithEvents LblSubnet As Label
    Friend WithEvents ToolTipWiFi As ToolTip
    Friend WithEvents boxWiFi As GroupBox
    Friend WithEvents txtGW As TextBox
    Friend WithEvents LblGW As Label
    Friend WithEvents btnSaveButtons As Button
    Friend WithEvents boxButtons As GroupBox
    Friend WithEvents btnSaveWiFi As Button
    Friend WithEvents lblGateway As Label
    Friend WithEvents lblThisPC As Label
    Friend WithEvents btnUpload As Button
    Friend WithEvents lblWifi As Label
    Friend WithEvents DebugWiFi As TextBox
    Friend WithEvents debugButt As TextBox
    Friend WithEvents lblButt As Label
    Friend WithEvents RichBoxBtns As RichTextBox
    Friend WithEvents btnUpdate As Button
    Friend WithEvents imgWiFI As PictureBox
    Friend WithEvents imgUSB As PictureBox
    Friend WithEvents TimerImage As Timer
    Friend WithEvents TimerPing As Timer
End Class
