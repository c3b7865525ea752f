<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUdgange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUdgange))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblVises = New System.Windows.Forms.Label()
        Me.cboVises = New System.Windows.Forms.ComboBox()
        Me.lblUdgtype = New System.Windows.Forms.Label()
        Me.cboUdgType = New System.Windows.Forms.ComboBox()
        Me.lblUdgange = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtUdgangNavn = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtUdgangNr = New System.Windows.Forms.TextBox()
        Me.lblUdgang = New System.Windows.Forms.Label()
        Me.livUdgange = New System.Windows.Forms.ListView()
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
        'lblVises
        '
        resources.ApplyResources(Me.lblVises, "lblVises")
        Me.lblVises.Name = "lblVises"
        '
        'cboVises
        '
        resources.ApplyResources(Me.cboVises, "cboVises")
        Me.cboVises.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVises.FormattingEnabled = True
        Me.cboVises.Name = "cboVises"
        '
        'lblUdgtype
        '
        resources.ApplyResources(Me.lblUdgtype, "lblUdgtype")
        Me.lblUdgtype.Name = "lblUdgtype"
        '
        'cboUdgType
        '
        resources.ApplyResources(Me.cboUdgType, "cboUdgType")
        Me.cboUdgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgType.FormattingEnabled = True
        Me.cboUdgType.Name = "cboUdgType"
        '
        'lblUdgange
        '
        resources.ApplyResources(Me.lblUdgange, "lblUdgange")
        Me.lblUdgange.Name = "lblUdgange"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtUdgangNavn
        '
        resources.ApplyResources(Me.txtUdgangNavn, "txtUdgangNavn")
        Me.txtUdgangNavn.Name = "txtUdgangNavn"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'txtUdgangNr
        '
        resources.ApplyResources(Me.txtUdgangNr, "txtUdgangNr")
        Me.txtUdgangNr.Name = "txtUdgangNr"
        '
        'lblUdgang
        '
        resources.ApplyResources(Me.lblUdgang, "lblUdgang")
        Me.lblUdgang.Name = "lblUdgang"
        '
        'livUdgange
        '
        resources.ApplyResources(Me.livUdgange, "livUdgange")
        Me.livUdgange.MultiSelect = False
        Me.livUdgange.Name = "livUdgange"
        Me.livUdgange.UseCompatibleStateImageBehavior = False
        Me.livUdgange.View = System.Windows.Forms.View.Details
        '
        'frmUdgange
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblVises)
        Me.Controls.Add(Me.cboVises)
        Me.Controls.Add(Me.lblUdgtype)
        Me.Controls.Add(Me.cboUdgType)
        Me.Controls.Add(Me.lblUdgange)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtUdgangNavn)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.txtUdgangNr)
        Me.Controls.Add(Me.lblUdgang)
        Me.Controls.Add(Me.livUdgange)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUdgange"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblVises As System.Windows.Forms.Label
    Friend WithEvents cboVises As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgtype As System.Windows.Forms.Label
    Friend WithEvents cboUdgType As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgange As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtUdgangNavn As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents txtUdgangNr As System.Windows.Forms.TextBox
    Friend WithEvents lblUdgang As System.Windows.Forms.Label
    Friend WithEvents livUdgange As System.Windows.Forms.ListView

End Class
