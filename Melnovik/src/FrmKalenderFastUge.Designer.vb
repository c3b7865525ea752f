<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmKalenderFastUge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKalenderFastUge))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.lblTidspunkt = New System.Windows.Forms.Label()
        Me.cboUgedag = New System.Windows.Forms.ComboBox()
        Me.lblUgedag = New System.Windows.Forms.Label()
        Me.cboProgrammer = New System.Windows.Forms.ComboBox()
        Me.txtTid = New System.Windows.Forms.TextBox()
        Me.lblProgrammer = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.lblTil1 = New System.Windows.Forms.Label()
        Me.lblFra1 = New System.Windows.Forms.Label()
        Me.lblTil = New System.Windows.Forms.Label()
        Me.lblFra = New System.Windows.Forms.Label()
        Me.lblHusk = New System.Windows.Forms.Label()
        Me.btnKopierUgedag = New System.Windows.Forms.Button()
        Me.txtFra = New System.Windows.Forms.TextBox()
        Me.txtTil = New System.Windows.Forms.TextBox()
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
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'lblTidspunkt
        '
        resources.ApplyResources(Me.lblTidspunkt, "lblTidspunkt")
        Me.lblTidspunkt.Name = "lblTidspunkt"
        '
        'cboUgedag
        '
        Me.cboUgedag.BackColor = System.Drawing.SystemColors.Window
        Me.cboUgedag.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUgedag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboUgedag, "cboUgedag")
        Me.cboUgedag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUgedag.Name = "cboUgedag"
        '
        'lblUgedag
        '
        resources.ApplyResources(Me.lblUgedag, "lblUgedag")
        Me.lblUgedag.Name = "lblUgedag"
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
        'txtTid
        '
        resources.ApplyResources(Me.txtTid, "txtTid")
        Me.txtTid.Name = "txtTid"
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
        'lblTil1
        '
        resources.ApplyResources(Me.lblTil1, "lblTil1")
        Me.lblTil1.Name = "lblTil1"
        '
        'lblFra1
        '
        resources.ApplyResources(Me.lblFra1, "lblFra1")
        Me.lblFra1.Name = "lblFra1"
        '
        'lblTil
        '
        resources.ApplyResources(Me.lblTil, "lblTil")
        Me.lblTil.Name = "lblTil"
        '
        'lblFra
        '
        resources.ApplyResources(Me.lblFra, "lblFra")
        Me.lblFra.Name = "lblFra"
        '
        'lblHusk
        '
        resources.ApplyResources(Me.lblHusk, "lblHusk")
        Me.lblHusk.Name = "lblHusk"
        '
        'btnKopierUgedag
        '
        resources.ApplyResources(Me.btnKopierUgedag, "btnKopierUgedag")
        Me.btnKopierUgedag.Name = "btnKopierUgedag"
        Me.btnKopierUgedag.UseVisualStyleBackColor = True
        '
        'txtFra
        '
        resources.ApplyResources(Me.txtFra, "txtFra")
        Me.txtFra.Name = "txtFra"
        '
        'txtTil
        '
        resources.ApplyResources(Me.txtTil, "txtTil")
        Me.txtTil.Name = "txtTil"
        '
        'FrmKalenderFastUge
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.txtTil)
        Me.Controls.Add(Me.txtFra)
        Me.Controls.Add(Me.btnKopierUgedag)
        Me.Controls.Add(Me.lblHusk)
        Me.Controls.Add(Me.lblTil)
        Me.Controls.Add(Me.lblFra)
        Me.Controls.Add(Me.lblTil1)
        Me.Controls.Add(Me.lblFra1)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblTidspunkt)
        Me.Controls.Add(Me.cboUgedag)
        Me.Controls.Add(Me.lblUgedag)
        Me.Controls.Add(Me.cboProgrammer)
        Me.Controls.Add(Me.txtTid)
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
        Me.Name = "FrmKalenderFastUge"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents btnModify As Button
    Friend WithEvents lblTidspunkt As Label
    Public WithEvents cboUgedag As ComboBox
    Friend WithEvents lblUgedag As Label
    Public WithEvents cboProgrammer As ComboBox
    Friend WithEvents txtTid As TextBox
    Friend WithEvents lblProgrammer As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents lblProgram As Label
    Friend WithEvents livProgrammer As ListView
    Friend WithEvents lblTil1 As Label
    Friend WithEvents lblFra1 As Label
    Friend WithEvents lblTil As Label
    Friend WithEvents lblFra As Label
    Friend WithEvents lblHusk As Label
    Friend WithEvents btnKopierUgedag As Button
    Friend WithEvents txtFra As TextBox
    Friend WithEvents txtTil As TextBox
End Class
