<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKalenderPaaske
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKalenderPaaske))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnBeregn = New System.Windows.Forms.Button()
        Me.txtPaaskedato = New System.Windows.Forms.TextBox()
        Me.lblPaaskedatoer = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblPaaskedato = New System.Windows.Forms.Label()
        Me.livPaaske = New System.Windows.Forms.ListView()
        Me.btnModify = New System.Windows.Forms.Button()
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
        'btnBeregn
        '
        resources.ApplyResources(Me.btnBeregn, "btnBeregn")
        Me.btnBeregn.Name = "btnBeregn"
        Me.btnBeregn.UseVisualStyleBackColor = True
        '
        'txtPaaskedato
        '
        resources.ApplyResources(Me.txtPaaskedato, "txtPaaskedato")
        Me.txtPaaskedato.Name = "txtPaaskedato"
        '
        'lblPaaskedatoer
        '
        resources.ApplyResources(Me.lblPaaskedatoer, "lblPaaskedatoer")
        Me.lblPaaskedatoer.Name = "lblPaaskedatoer"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblPaaskedato
        '
        resources.ApplyResources(Me.lblPaaskedato, "lblPaaskedato")
        Me.lblPaaskedato.Name = "lblPaaskedato"
        '
        'livPaaske
        '
        resources.ApplyResources(Me.livPaaske, "livPaaske")
        Me.livPaaske.MultiSelect = False
        Me.livPaaske.Name = "livPaaske"
        Me.livPaaske.UseCompatibleStateImageBehavior = False
        Me.livPaaske.View = System.Windows.Forms.View.Details
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'frmKalenderPaaske
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnBeregn)
        Me.Controls.Add(Me.txtPaaskedato)
        Me.Controls.Add(Me.lblPaaskedatoer)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblPaaskedato)
        Me.Controls.Add(Me.livPaaske)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKalenderPaaske"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents btnBeregn As Button
    Friend WithEvents txtPaaskedato As TextBox
    Friend WithEvents lblPaaskedatoer As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents lblPaaskedato As Label
    Friend WithEvents livPaaske As ListView
    Friend WithEvents btnModify As Button
End Class
