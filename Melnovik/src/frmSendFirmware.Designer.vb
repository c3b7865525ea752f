<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendFirmware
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendFirmware))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFirmwareVersion = New System.Windows.Forms.TextBox()
        Me.txtFilnavn = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSoeg = New System.Windows.Forms.Button()
        Me.cbResetAutomatisk = New System.Windows.Forms.CheckBox()
        Me.cbStartForbindelse = New System.Windows.Forms.CheckBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cbKontrollerFil = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtFirmwareVersion
        '
        resources.ApplyResources(Me.txtFirmwareVersion, "txtFirmwareVersion")
        Me.txtFirmwareVersion.Name = "txtFirmwareVersion"
        Me.txtFirmwareVersion.ReadOnly = True
        '
        'txtFilnavn
        '
        resources.ApplyResources(Me.txtFilnavn, "txtFilnavn")
        Me.txtFilnavn.Name = "txtFilnavn"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnSoeg
        '
        resources.ApplyResources(Me.btnSoeg, "btnSoeg")
        Me.btnSoeg.Name = "btnSoeg"
        Me.btnSoeg.UseVisualStyleBackColor = True
        '
        'cbResetAutomatisk
        '
        resources.ApplyResources(Me.cbResetAutomatisk, "cbResetAutomatisk")
        Me.cbResetAutomatisk.Name = "cbResetAutomatisk"
        Me.cbResetAutomatisk.UseVisualStyleBackColor = True
        '
        'cbStartForbindelse
        '
        resources.ApplyResources(Me.cbStartForbindelse, "cbStartForbindelse")
        Me.cbStartForbindelse.Name = "cbStartForbindelse"
        Me.cbStartForbindelse.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.Name = "lblStatus"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'cbKontrollerFil
        '
        resources.ApplyResources(Me.cbKontrollerFil, "cbKontrollerFil")
        Me.cbKontrollerFil.Name = "cbKontrollerFil"
        Me.cbKontrollerFil.UseVisualStyleBackColor = True
        '
        'frmSendFirmware
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cbKontrollerFil)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cbStartForbindelse)
        Me.Controls.Add(Me.cbResetAutomatisk)
        Me.Controls.Add(Me.btnSoeg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFilnavn)
        Me.Controls.Add(Me.txtFirmwareVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendFirmware"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtFirmwareVersion As TextBox
    Friend WithEvents txtFilnavn As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnSoeg As Button
    Friend WithEvents cbResetAutomatisk As CheckBox
    Friend WithEvents cbStartForbindelse As CheckBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents cbKontrollerFil As CheckBox
End Class
