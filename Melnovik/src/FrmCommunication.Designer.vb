<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCommunication
    Inherits System.Windows.Forms.Form

    'Formen overskriver dispose for at rense komponentlisten.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Kræves af Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'BEMÆRK: Den følgende procedure er påkrævet af Windows Form Designer
    'Den kan modificeres ved hjælp af Windows Form Designer.  
    'Modificer den ikke ved hjælp af tekstredigeringsværktøjet i kodeeditoren.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCommunication))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rbComport = New System.Windows.Forms.RadioButton()
        Me.rbLAN = New System.Windows.Forms.RadioButton()
        Me.boxComPort = New System.Windows.Forms.GroupBox()
        Me.lbPorte = New System.Windows.Forms.ListBox()
        Me.boxTCP = New System.Windows.Forms.GroupBox()
        Me.PingIP = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnModuleIP = New System.Windows.Forms.Button()
        Me.btnDP2001 = New System.Windows.Forms.Button()
        Me.txtLANaddress = New System.Windows.Forms.TextBox()
        Me.txtMelnovikLANport = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblThisPC = New System.Windows.Forms.Label()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.ToolTipWiFi = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbWiFi = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.boxComPort.SuspendLayout()
        Me.boxTCP.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'rbComport
        '
        resources.ApplyResources(Me.rbComport, "rbComport")
        Me.rbComport.Name = "rbComport"
        Me.rbComport.TabStop = True
        Me.rbComport.UseVisualStyleBackColor = True
        '
        'rbLAN
        '
        resources.ApplyResources(Me.rbLAN, "rbLAN")
        Me.rbLAN.Name = "rbLAN"
        Me.rbLAN.TabStop = True
        Me.rbLAN.UseVisualStyleBackColor = True
        '
        'boxComPort
        '
        Me.boxComPort.Controls.Add(Me.lbPorte)
        resources.ApplyResources(Me.boxComPort, "boxComPort")
        Me.boxComPort.Name = "boxComPort"
        Me.boxComPort.TabStop = False
        '
        'lbPorte
        '
        Me.lbPorte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbPorte.FormattingEnabled = True
        resources.ApplyResources(Me.lbPorte, "lbPorte")
        Me.lbPorte.Name = "lbPorte"
        '
        'boxTCP
        '
        Me.boxTCP.Controls.Add(Me.PingIP)
        Me.boxTCP.Controls.Add(Me.btnConnect)
        Me.boxTCP.Controls.Add(Me.Label4)
        Me.boxTCP.Controls.Add(Me.btnModuleIP)
        Me.boxTCP.Controls.Add(Me.btnDP2001)
        Me.boxTCP.Controls.Add(Me.txtLANaddress)
        Me.boxTCP.Controls.Add(Me.txtMelnovikLANport)
        Me.boxTCP.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.boxTCP, "boxTCP")
        Me.boxTCP.Name = "boxTCP"
        Me.boxTCP.TabStop = False
        '
        'PingIP
        '
        Me.PingIP.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.PingIP, "PingIP")
        Me.PingIP.Name = "PingIP"
        Me.PingIP.UseVisualStyleBackColor = False
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnConnect, "btnConnect")
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btnModuleIP
        '
        Me.btnModuleIP.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnModuleIP, "btnModuleIP")
        Me.btnModuleIP.Name = "btnModuleIP"
        Me.btnModuleIP.UseVisualStyleBackColor = False
        '
        'btnDP2001
        '
        resources.ApplyResources(Me.btnDP2001, "btnDP2001")
        Me.btnDP2001.Name = "btnDP2001"
        Me.btnDP2001.UseVisualStyleBackColor = True
        '
        'txtLANaddress
        '
        resources.ApplyResources(Me.txtLANaddress, "txtLANaddress")
        Me.txtLANaddress.Name = "txtLANaddress"
        '
        'txtMelnovikLANport
        '
        resources.ApplyResources(Me.txtMelnovikLANport, "txtMelnovikLANport")
        Me.txtMelnovikLANport.Name = "txtMelnovikLANport"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'lblHelp
        '
        resources.ApplyResources(Me.lblHelp, "lblHelp")
        Me.lblHelp.Name = "lblHelp"
        '
        'lblThisPC
        '
        resources.ApplyResources(Me.lblThisPC, "lblThisPC")
        Me.lblThisPC.Name = "lblThisPC"
        '
        'lblGateway
        '
        resources.ApplyResources(Me.lblGateway, "lblGateway")
        Me.lblGateway.Name = "lblGateway"
        '
        'rbWiFi
        '
        resources.ApplyResources(Me.rbWiFi, "rbWiFi")
        Me.rbWiFi.Name = "rbWiFi"
        Me.rbWiFi.TabStop = True
        Me.rbWiFi.UseVisualStyleBackColor = True
        '
        'FrmCommunication
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.rbWiFi)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.lblThisPC)
        Me.Controls.Add(Me.boxTCP)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.rbLAN)
        Me.Controls.Add(Me.rbComport)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.boxComPort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCommunication"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.boxComPort.ResumeLayout(False)
        Me.boxTCP.ResumeLayout(False)
        Me.boxTCP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnSave As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents rbComport As RadioButton
    Friend WithEvents rbLAN As RadioButton
    Friend WithEvents boxComPort As GroupBox
    Friend WithEvents boxTCP As GroupBox
    Friend WithEvents lblHelp As Label
    Friend WithEvents lbPorte As ListBox
    Friend WithEvents RtbGuide As RichTextBox
    Friend WithEvents PingIP As Button
    Friend WithEvents btnConnect As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents btnModuleIP As Button
    Friend WithEvents btnDP2001 As Button
    Friend WithEvents txtLANaddress As TextBox
    Friend WithEvents txtMelnovikLANport As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lblThisPC As Label
    Friend WithEvents lblGateway As Label
    Friend WithEvents ToolTipWiFi As ToolTip
    Friend WithEvents rbWiFi As RadioButton
End Class
