<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBFunktioner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBFunktioner))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.livFunktioner = New System.Windows.Forms.ListView()
        Me.lblFunktion = New System.Windows.Forms.Label()
        Me.txtFunktion = New System.Windows.Forms.TextBox()
        Me.txtNavn = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFunktioner = New System.Windows.Forms.Label()
        Me.cboUdgang = New System.Windows.Forms.ComboBox()
        Me.lblUdgang = New System.Windows.Forms.Label()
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
        'livFunktioner
        '
        resources.ApplyResources(Me.livFunktioner, "livFunktioner")
        Me.livFunktioner.MultiSelect = False
        Me.livFunktioner.Name = "livFunktioner"
        Me.livFunktioner.UseCompatibleStateImageBehavior = False
        Me.livFunktioner.View = System.Windows.Forms.View.Details
        '
        'lblFunktion
        '
        resources.ApplyResources(Me.lblFunktion, "lblFunktion")
        Me.lblFunktion.Name = "lblFunktion"
        '
        'txtFunktion
        '
        resources.ApplyResources(Me.txtFunktion, "txtFunktion")
        Me.txtFunktion.Name = "txtFunktion"
        '
        'txtNavn
        '
        resources.ApplyResources(Me.txtNavn, "txtNavn")
        Me.txtNavn.Name = "txtNavn"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblFunktioner
        '
        resources.ApplyResources(Me.lblFunktioner, "lblFunktioner")
        Me.lblFunktioner.Name = "lblFunktioner"
        '
        'cboUdgang
        '
        resources.ApplyResources(Me.cboUdgang, "cboUdgang")
        Me.cboUdgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang.FormattingEnabled = True
        Me.cboUdgang.Name = "cboUdgang"
        '
        'lblUdgang
        '
        resources.ApplyResources(Me.lblUdgang, "lblUdgang")
        Me.lblUdgang.Name = "lblUdgang"
        '
        'frmBFunktioner
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cboUdgang)
        Me.Controls.Add(Me.lblUdgang)
        Me.Controls.Add(Me.lblFunktioner)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNavn)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.txtFunktion)
        Me.Controls.Add(Me.lblFunktion)
        Me.Controls.Add(Me.livFunktioner)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBFunktioner"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents livFunktioner As System.Windows.Forms.ListView
    Friend WithEvents lblFunktion As System.Windows.Forms.Label
    Friend WithEvents txtFunktion As System.Windows.Forms.TextBox
    Friend WithEvents txtNavn As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFunktioner As System.Windows.Forms.Label
    Friend WithEvents cboUdgang As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgang As System.Windows.Forms.Label

End Class
