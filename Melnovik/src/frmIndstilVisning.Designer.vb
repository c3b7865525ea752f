<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndstilVisning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIndstilVisning))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblDatoTidFormat = New System.Windows.Forms.Label()
        Me.lblEksempel = New System.Windows.Forms.Label()
        Me.lblEksempelTTMMSSSSS = New System.Windows.Forms.Label()
        Me.lblEksempelTTMMSS = New System.Windows.Forms.Label()
        Me.lblEksempelDato = New System.Windows.Forms.Label()
        Me.cboDatoTidFormat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboStartComm = New System.Windows.Forms.ComboBox()
        Me.lblStartComm = New System.Windows.Forms.Label()
        Me.lblStartStatus = New System.Windows.Forms.Label()
        Me.cboStartStatus = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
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
        'lblDatoTidFormat
        '
        resources.ApplyResources(Me.lblDatoTidFormat, "lblDatoTidFormat")
        Me.lblDatoTidFormat.Name = "lblDatoTidFormat"
        '
        'lblEksempel
        '
        resources.ApplyResources(Me.lblEksempel, "lblEksempel")
        Me.lblEksempel.Name = "lblEksempel"
        '
        'lblEksempelTTMMSSSSS
        '
        resources.ApplyResources(Me.lblEksempelTTMMSSSSS, "lblEksempelTTMMSSSSS")
        Me.lblEksempelTTMMSSSSS.Name = "lblEksempelTTMMSSSSS"
        '
        'lblEksempelTTMMSS
        '
        resources.ApplyResources(Me.lblEksempelTTMMSS, "lblEksempelTTMMSS")
        Me.lblEksempelTTMMSS.Name = "lblEksempelTTMMSS"
        '
        'lblEksempelDato
        '
        resources.ApplyResources(Me.lblEksempelDato, "lblEksempelDato")
        Me.lblEksempelDato.Name = "lblEksempelDato"
        '
        'cboDatoTidFormat
        '
        resources.ApplyResources(Me.cboDatoTidFormat, "cboDatoTidFormat")
        Me.cboDatoTidFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatoTidFormat.FormattingEnabled = True
        Me.cboDatoTidFormat.Name = "cboDatoTidFormat"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboStartComm
        '
        resources.ApplyResources(Me.cboStartComm, "cboStartComm")
        Me.cboStartComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartComm.FormattingEnabled = True
        Me.cboStartComm.Name = "cboStartComm"
        '
        'lblStartComm
        '
        resources.ApplyResources(Me.lblStartComm, "lblStartComm")
        Me.lblStartComm.Name = "lblStartComm"
        '
        'lblStartStatus
        '
        resources.ApplyResources(Me.lblStartStatus, "lblStartStatus")
        Me.lblStartStatus.Name = "lblStartStatus"
        '
        'cboStartStatus
        '
        resources.ApplyResources(Me.cboStartStatus, "cboStartStatus")
        Me.cboStartStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartStatus.FormattingEnabled = True
        Me.cboStartStatus.Name = "cboStartStatus"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'frmIndstilVisning
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblStartStatus)
        Me.Controls.Add(Me.cboStartStatus)
        Me.Controls.Add(Me.cboStartComm)
        Me.Controls.Add(Me.lblStartComm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboDatoTidFormat)
        Me.Controls.Add(Me.lblEksempelDato)
        Me.Controls.Add(Me.lblEksempelTTMMSS)
        Me.Controls.Add(Me.lblEksempelTTMMSSSSS)
        Me.Controls.Add(Me.lblEksempel)
        Me.Controls.Add(Me.lblDatoTidFormat)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIndstilVisning"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents lblDatoTidFormat As Label
    Friend WithEvents lblEksempel As Label
    Friend WithEvents lblEksempelTTMMSSSSS As Label
    Friend WithEvents lblEksempelTTMMSS As Label
    Friend WithEvents lblEksempelDato As Label
    Friend WithEvents cboDatoTidFormat As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cboStartComm As ComboBox
    Friend WithEvents lblStartComm As Label
    Friend WithEvents lblStartStatus As Label
    Friend WithEvents cboStartStatus As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
