<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDP2000
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDP2000))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.nudSimForsinkelse = New System.Windows.Forms.NumericUpDown()
        Me.lblSimForsinkelse = New System.Windows.Forms.Label()
        Me.nudSekMlStatus = New System.Windows.Forms.NumericUpDown()
        Me.txtFirmwareVersion = New System.Windows.Forms.TextBox()
        Me.lblFirmwareVersion = New System.Windows.Forms.Label()
        Me.txtInstallationskode = New System.Windows.Forms.TextBox()
        Me.lblInstallationskode = New System.Windows.Forms.Label()
        Me.lblSekMlStatus = New System.Windows.Forms.Label()
        Me.cboStartComm = New System.Windows.Forms.ComboBox()
        Me.lblStartComm = New System.Windows.Forms.Label()
        Me.cboSimulering = New System.Windows.Forms.ComboBox()
        Me.cboDP2000Type = New System.Windows.Forms.ComboBox()
        Me.cboForbindelse = New System.Windows.Forms.ComboBox()
        Me.lblSimulation = New System.Windows.Forms.Label()
        Me.lblConnection = New System.Windows.Forms.Label()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblDp2000type = New System.Windows.Forms.Label()
        Me.txtPauseEfterProgAfbrydelse = New System.Windows.Forms.TextBox()
        Me.lblPauseEfterProgAfbrydelse = New System.Windows.Forms.Label()
        Me.lblKunEmulering = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudSimForsinkelse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSekMlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'nudSimForsinkelse
        '
        resources.ApplyResources(Me.nudSimForsinkelse, "nudSimForsinkelse")
        Me.nudSimForsinkelse.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSimForsinkelse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSimForsinkelse.Name = "nudSimForsinkelse"
        Me.nudSimForsinkelse.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSimForsinkelse
        '
        resources.ApplyResources(Me.lblSimForsinkelse, "lblSimForsinkelse")
        Me.lblSimForsinkelse.Name = "lblSimForsinkelse"
        '
        'nudSekMlStatus
        '
        resources.ApplyResources(Me.nudSekMlStatus, "nudSekMlStatus")
        Me.nudSekMlStatus.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSekMlStatus.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudSekMlStatus.Name = "nudSekMlStatus"
        Me.nudSekMlStatus.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'txtFirmwareVersion
        '
        resources.ApplyResources(Me.txtFirmwareVersion, "txtFirmwareVersion")
        Me.txtFirmwareVersion.Name = "txtFirmwareVersion"
        '
        'lblFirmwareVersion
        '
        resources.ApplyResources(Me.lblFirmwareVersion, "lblFirmwareVersion")
        Me.lblFirmwareVersion.Name = "lblFirmwareVersion"
        '
        'txtInstallationskode
        '
        resources.ApplyResources(Me.txtInstallationskode, "txtInstallationskode")
        Me.txtInstallationskode.Name = "txtInstallationskode"
        '
        'lblInstallationskode
        '
        resources.ApplyResources(Me.lblInstallationskode, "lblInstallationskode")
        Me.lblInstallationskode.Name = "lblInstallationskode"
        '
        'lblSekMlStatus
        '
        resources.ApplyResources(Me.lblSekMlStatus, "lblSekMlStatus")
        Me.lblSekMlStatus.Name = "lblSekMlStatus"
        '
        'cboStartComm
        '
        Me.cboStartComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartComm.FormattingEnabled = True
        resources.ApplyResources(Me.cboStartComm, "cboStartComm")
        Me.cboStartComm.Name = "cboStartComm"
        '
        'lblStartComm
        '
        resources.ApplyResources(Me.lblStartComm, "lblStartComm")
        Me.lblStartComm.Name = "lblStartComm"
        '
        'cboSimulering
        '
        Me.cboSimulering.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSimulering.FormattingEnabled = True
        resources.ApplyResources(Me.cboSimulering, "cboSimulering")
        Me.cboSimulering.Name = "cboSimulering"
        '
        'cboDP2000Type
        '
        Me.cboDP2000Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDP2000Type.FormattingEnabled = True
        resources.ApplyResources(Me.cboDP2000Type, "cboDP2000Type")
        Me.cboDP2000Type.Name = "cboDP2000Type"
        '
        'cboForbindelse
        '
        Me.cboForbindelse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboForbindelse.FormattingEnabled = True
        resources.ApplyResources(Me.cboForbindelse, "cboForbindelse")
        Me.cboForbindelse.Name = "cboForbindelse"
        '
        'lblSimulation
        '
        resources.ApplyResources(Me.lblSimulation, "lblSimulation")
        Me.lblSimulation.Name = "lblSimulation"
        '
        'lblConnection
        '
        resources.ApplyResources(Me.lblConnection, "lblConnection")
        Me.lblConnection.Name = "lblConnection"
        '
        'txtSerialNumber
        '
        resources.ApplyResources(Me.txtSerialNumber, "txtSerialNumber")
        Me.txtSerialNumber.Name = "txtSerialNumber"
        '
        'lblSerialNumber
        '
        resources.ApplyResources(Me.lblSerialNumber, "lblSerialNumber")
        Me.lblSerialNumber.Name = "lblSerialNumber"
        '
        'lblDp2000type
        '
        resources.ApplyResources(Me.lblDp2000type, "lblDp2000type")
        Me.lblDp2000type.Name = "lblDp2000type"
        '
        'txtPauseEfterProgAfbrydelse
        '
        resources.ApplyResources(Me.txtPauseEfterProgAfbrydelse, "txtPauseEfterProgAfbrydelse")
        Me.txtPauseEfterProgAfbrydelse.Name = "txtPauseEfterProgAfbrydelse"
        '
        'lblPauseEfterProgAfbrydelse
        '
        resources.ApplyResources(Me.lblPauseEfterProgAfbrydelse, "lblPauseEfterProgAfbrydelse")
        Me.lblPauseEfterProgAfbrydelse.Name = "lblPauseEfterProgAfbrydelse"
        '
        'lblKunEmulering
        '
        resources.ApplyResources(Me.lblKunEmulering, "lblKunEmulering")
        Me.lblKunEmulering.Name = "lblKunEmulering"
        '
        'frmDP2000
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblKunEmulering)
        Me.Controls.Add(Me.txtPauseEfterProgAfbrydelse)
        Me.Controls.Add(Me.lblPauseEfterProgAfbrydelse)
        Me.Controls.Add(Me.nudSimForsinkelse)
        Me.Controls.Add(Me.lblSimForsinkelse)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.nudSekMlStatus)
        Me.Controls.Add(Me.cboForbindelse)
        Me.Controls.Add(Me.txtFirmwareVersion)
        Me.Controls.Add(Me.lblDp2000type)
        Me.Controls.Add(Me.lblFirmwareVersion)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.txtInstallationskode)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.lblInstallationskode)
        Me.Controls.Add(Me.lblConnection)
        Me.Controls.Add(Me.lblSekMlStatus)
        Me.Controls.Add(Me.lblSimulation)
        Me.Controls.Add(Me.cboStartComm)
        Me.Controls.Add(Me.cboDP2000Type)
        Me.Controls.Add(Me.lblStartComm)
        Me.Controls.Add(Me.cboSimulering)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDP2000"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudSimForsinkelse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSekMlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents lblDp2000type As Label
    Friend WithEvents cboDP2000Type As ComboBox
    Friend WithEvents cboForbindelse As ComboBox
    Friend WithEvents lblSimulation As Label
    Friend WithEvents lblConnection As Label
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents lblSerialNumber As Label
    Friend WithEvents cboSimulering As ComboBox
    Friend WithEvents cboStartComm As ComboBox
    Friend WithEvents lblStartComm As Label
    Friend WithEvents txtInstallationskode As TextBox
    Friend WithEvents lblInstallationskode As Label
    Friend WithEvents lblSekMlStatus As Label
    Friend WithEvents txtFirmwareVersion As TextBox
    Friend WithEvents lblFirmwareVersion As Label
    Friend WithEvents nudSekMlStatus As NumericUpDown
    Friend WithEvents nudSimForsinkelse As NumericUpDown
    Friend WithEvents lblSimForsinkelse As Label
    Friend WithEvents txtPauseEfterProgAfbrydelse As TextBox
    Friend WithEvents lblPauseEfterProgAfbrydelse As Label
    Friend WithEvents lblKunEmulering As Label
End Class
