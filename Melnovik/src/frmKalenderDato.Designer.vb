<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKalenderDato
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKalenderDato))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblTidspunkt = New System.Windows.Forms.Label()
        Me.cboProgrammer = New System.Windows.Forms.ComboBox()
        Me.lblProgrammer = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.lblHusk = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.lblDagMaaned = New System.Windows.Forms.Label()
        Me.txtDatofra = New System.Windows.Forms.TextBox()
        Me.txtDatoTil = New System.Windows.Forms.TextBox()
        Me.txtTid = New System.Windows.Forms.TextBox()
        Me.txtDagMaaned = New System.Windows.Forms.TextBox()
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
        'lblTidspunkt
        '
        resources.ApplyResources(Me.lblTidspunkt, "lblTidspunkt")
        Me.lblTidspunkt.Name = "lblTidspunkt"
        '
        'cboProgrammer
        '
        Me.cboProgrammer.BackColor = System.Drawing.SystemColors.Window
        Me.cboProgrammer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboProgrammer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboProgrammer, "cboProgrammer")
        Me.cboProgrammer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboProgrammer.Name = "cboProgrammer"
        '
        'lblProgrammer
        '
        resources.ApplyResources(Me.lblProgrammer, "lblProgrammer")
        Me.lblProgrammer.Name = "lblProgrammer"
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
        'lblProgram
        '
        resources.ApplyResources(Me.lblProgram, "lblProgram")
        Me.lblProgram.Name = "lblProgram"
        '
        'livProgrammer
        '
        Me.livProgrammer.HideSelection = False
        resources.ApplyResources(Me.livProgrammer, "livProgrammer")
        Me.livProgrammer.MultiSelect = False
        Me.livProgrammer.Name = "livProgrammer"
        Me.livProgrammer.UseCompatibleStateImageBehavior = False
        Me.livProgrammer.View = System.Windows.Forms.View.Details
        '
        'lblHusk
        '
        resources.ApplyResources(Me.lblHusk, "lblHusk")
        Me.lblHusk.Name = "lblHusk"
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'lblDagMaaned
        '
        resources.ApplyResources(Me.lblDagMaaned, "lblDagMaaned")
        Me.lblDagMaaned.Name = "lblDagMaaned"
        '
        'txtDatofra
        '
        resources.ApplyResources(Me.txtDatofra, "txtDatofra")
        Me.txtDatofra.Name = "txtDatofra"
        '
        'txtDatoTil
        '
        resources.ApplyResources(Me.txtDatoTil, "txtDatoTil")
        Me.txtDatoTil.Name = "txtDatoTil"
        '
        'txtTid
        '
        resources.ApplyResources(Me.txtTid, "txtTid")
        Me.txtTid.Name = "txtTid"
        '
        'txtDagMaaned
        '
        resources.ApplyResources(Me.txtDagMaaned, "txtDagMaaned")
        Me.txtDagMaaned.Name = "txtDagMaaned"
        '
        'frmKalenderDato
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.txtDagMaaned)
        Me.Controls.Add(Me.txtTid)
        Me.Controls.Add(Me.txtDatoTil)
        Me.Controls.Add(Me.txtDatofra)
        Me.Controls.Add(Me.lblDagMaaned)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblHusk)
        Me.Controls.Add(Me.lblTidspunkt)
        Me.Controls.Add(Me.cboProgrammer)
        Me.Controls.Add(Me.lblProgrammer)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.livProgrammer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKalenderDato"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblTidspunkt As System.Windows.Forms.Label
    Public WithEvents cboProgrammer As System.Windows.Forms.ComboBox
    Friend WithEvents lblProgrammer As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents livProgrammer As System.Windows.Forms.ListView
    Friend WithEvents lblHusk As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents lblDagMaaned As System.Windows.Forms.Label
    Friend WithEvents txtDatofra As System.Windows.Forms.TextBox
    Friend WithEvents txtDatoTil As System.Windows.Forms.TextBox
    Friend WithEvents txtTid As System.Windows.Forms.TextBox
    Friend WithEvents txtDagMaaned As TextBox
End Class
