<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComPort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComPort))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblDSRTimeout0 = New System.Windows.Forms.Label()
        Me.txtDSRTimeout = New System.Windows.Forms.TextBox()
        Me.lblDSRTimeout = New System.Windows.Forms.Label()
        Me.txtWriteTimeout = New System.Windows.Forms.TextBox()
        Me.lblWriteTimeout = New System.Windows.Forms.Label()
        Me.txtReadTimeout = New System.Windows.Forms.TextBox()
        Me.lblReadTimeout = New System.Windows.Forms.Label()
        Me.cboHandshake = New System.Windows.Forms.ComboBox()
        Me.lblHandshake = New System.Windows.Forms.Label()
        Me.cboHastighed = New System.Windows.Forms.ComboBox()
        Me.cboStopbits = New System.Windows.Forms.ComboBox()
        Me.lblStopbits = New System.Windows.Forms.Label()
        Me.CboParitet = New System.Windows.Forms.ComboBox()
        Me.lblParitet = New System.Windows.Forms.Label()
        Me.txtDatabits = New System.Windows.Forms.TextBox()
        Me.lblDatabits = New System.Windows.Forms.Label()
        Me.cboComport = New System.Windows.Forms.ComboBox()
        Me.lblhastighed = New System.Windows.Forms.Label()
        Me.lblComport = New System.Windows.Forms.Label()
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
        'lblDSRTimeout0
        '
        resources.ApplyResources(Me.lblDSRTimeout0, "lblDSRTimeout0")
        Me.lblDSRTimeout0.Name = "lblDSRTimeout0"
        '
        'txtDSRTimeout
        '
        resources.ApplyResources(Me.txtDSRTimeout, "txtDSRTimeout")
        Me.txtDSRTimeout.Name = "txtDSRTimeout"
        '
        'lblDSRTimeout
        '
        resources.ApplyResources(Me.lblDSRTimeout, "lblDSRTimeout")
        Me.lblDSRTimeout.Name = "lblDSRTimeout"
        '
        'txtWriteTimeout
        '
        resources.ApplyResources(Me.txtWriteTimeout, "txtWriteTimeout")
        Me.txtWriteTimeout.Name = "txtWriteTimeout"
        '
        'lblWriteTimeout
        '
        resources.ApplyResources(Me.lblWriteTimeout, "lblWriteTimeout")
        Me.lblWriteTimeout.Name = "lblWriteTimeout"
        '
        'txtReadTimeout
        '
        resources.ApplyResources(Me.txtReadTimeout, "txtReadTimeout")
        Me.txtReadTimeout.Name = "txtReadTimeout"
        '
        'lblReadTimeout
        '
        resources.ApplyResources(Me.lblReadTimeout, "lblReadTimeout")
        Me.lblReadTimeout.Name = "lblReadTimeout"
        '
        'cboHandshake
        '
        resources.ApplyResources(Me.cboHandshake, "cboHandshake")
        Me.cboHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHandshake.FormattingEnabled = True
        Me.cboHandshake.Name = "cboHandshake"
        '
        'lblHandshake
        '
        resources.ApplyResources(Me.lblHandshake, "lblHandshake")
        Me.lblHandshake.Name = "lblHandshake"
        '
        'cboHastighed
        '
        resources.ApplyResources(Me.cboHastighed, "cboHastighed")
        Me.cboHastighed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHastighed.FormattingEnabled = True
        Me.cboHastighed.Name = "cboHastighed"
        '
        'cboStopbits
        '
        resources.ApplyResources(Me.cboStopbits, "cboStopbits")
        Me.cboStopbits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopbits.FormattingEnabled = True
        Me.cboStopbits.Name = "cboStopbits"
        '
        'lblStopbits
        '
        resources.ApplyResources(Me.lblStopbits, "lblStopbits")
        Me.lblStopbits.Name = "lblStopbits"
        '
        'CboParitet
        '
        resources.ApplyResources(Me.CboParitet, "CboParitet")
        Me.CboParitet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboParitet.FormattingEnabled = True
        Me.CboParitet.Name = "CboParitet"
        '
        'lblParitet
        '
        resources.ApplyResources(Me.lblParitet, "lblParitet")
        Me.lblParitet.Name = "lblParitet"
        '
        'txtDatabits
        '
        resources.ApplyResources(Me.txtDatabits, "txtDatabits")
        Me.txtDatabits.Name = "txtDatabits"
        '
        'lblDatabits
        '
        resources.ApplyResources(Me.lblDatabits, "lblDatabits")
        Me.lblDatabits.Name = "lblDatabits"
        '
        'cboComport
        '
        resources.ApplyResources(Me.cboComport, "cboComport")
        Me.cboComport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComport.FormattingEnabled = True
        Me.cboComport.Name = "cboComport"
        '
        'lblhastighed
        '
        resources.ApplyResources(Me.lblhastighed, "lblhastighed")
        Me.lblhastighed.Name = "lblhastighed"
        '
        'lblComport
        '
        resources.ApplyResources(Me.lblComport, "lblComport")
        Me.lblComport.Name = "lblComport"
        '
        'frmComPort
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblDSRTimeout0)
        Me.Controls.Add(Me.txtDSRTimeout)
        Me.Controls.Add(Me.lblDSRTimeout)
        Me.Controls.Add(Me.txtWriteTimeout)
        Me.Controls.Add(Me.lblWriteTimeout)
        Me.Controls.Add(Me.txtReadTimeout)
        Me.Controls.Add(Me.lblReadTimeout)
        Me.Controls.Add(Me.cboHandshake)
        Me.Controls.Add(Me.lblHandshake)
        Me.Controls.Add(Me.cboHastighed)
        Me.Controls.Add(Me.cboStopbits)
        Me.Controls.Add(Me.lblStopbits)
        Me.Controls.Add(Me.CboParitet)
        Me.Controls.Add(Me.lblParitet)
        Me.Controls.Add(Me.txtDatabits)
        Me.Controls.Add(Me.lblDatabits)
        Me.Controls.Add(Me.cboComport)
        Me.Controls.Add(Me.lblhastighed)
        Me.Controls.Add(Me.lblComport)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComPort"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents lblDSRTimeout0 As Label
    Friend WithEvents txtDSRTimeout As TextBox
    Friend WithEvents lblDSRTimeout As Label
    Friend WithEvents txtWriteTimeout As TextBox
    Friend WithEvents lblWriteTimeout As Label
    Friend WithEvents txtReadTimeout As TextBox
    Friend WithEvents lblReadTimeout As Label
    Friend WithEvents cboHandshake As ComboBox
    Friend WithEvents lblHandshake As Label
    Friend WithEvents cboHastighed As ComboBox
    Friend WithEvents cboStopbits As ComboBox
    Friend WithEvents lblStopbits As Label
    Friend WithEvents CboParitet As ComboBox
    Friend WithEvents lblParitet As Label
    Friend WithEvents txtDatabits As TextBox
    Friend WithEvents lblDatabits As Label
    Friend WithEvents cboComport As ComboBox
    Friend WithEvents lblhastighed As Label
    Friend WithEvents lblComport As Label
End Class
