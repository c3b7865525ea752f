<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKalenderForskydelig
    Inherits System.Windows.Forms.Form

    'Formularen tilsidesætter Dispose for at rydde op i komponentlisten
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

    'Nødvendig af Windows-formularens designer
    Private components As System.ComponentModel.IContainer

    'BEMÆRK: Den følgende procedure er nødvendig af Windows Form-designeren
    'Den kan ændres i Windows Form-designeren.  
    'Fjern venligst alle redigeringer foretaget ved anvendelse af kodeeditoren 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKalenderForskydelig))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblTidspunkt = New System.Windows.Forms.Label()
        Me.cboForskyd = New System.Windows.Forms.ComboBox()
        Me.lblDatotil = New System.Windows.Forms.Label()
        Me.lblForskyd = New System.Windows.Forms.Label()
        Me.cboProgrammer = New System.Windows.Forms.ComboBox()
        Me.txtTid = New System.Windows.Forms.TextBox()
        Me.lblProgrammer = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.lblDatofra = New System.Windows.Forms.Label()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.lblHusk = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.txtDatoTil = New System.Windows.Forms.TextBox()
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
        'cboForskyd
        '
        Me.cboForskyd.BackColor = System.Drawing.SystemColors.Window
        Me.cboForskyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboForskyd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboForskyd, "cboForskyd")
        Me.cboForskyd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboForskyd.Name = "cboForskyd"
        '
        'lblDatotil
        '
        resources.ApplyResources(Me.lblDatotil, "lblDatotil")
        Me.lblDatotil.Name = "lblDatotil"
        '
        'lblForskyd
        '
        resources.ApplyResources(Me.lblForskyd, "lblForskyd")
        Me.lblForskyd.Name = "lblForskyd"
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
        'lblDatofra
        '
        resources.ApplyResources(Me.lblDatofra, "lblDatofra")
        Me.lblDatofra.Name = "lblDatofra"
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
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
        '
        'txtDatoTil
        '
        resources.ApplyResources(Me.txtDatoTil, "txtDatoTil")
        Me.txtDatoTil.Name = "txtDatoTil"
        '
        'frmKalenderForskydelig
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.txtDatoTil)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblHusk)
        Me.Controls.Add(Me.lblTidspunkt)
        Me.Controls.Add(Me.cboForskyd)
        Me.Controls.Add(Me.lblDatotil)
        Me.Controls.Add(Me.lblForskyd)
        Me.Controls.Add(Me.cboProgrammer)
        Me.Controls.Add(Me.txtTid)
        Me.Controls.Add(Me.lblProgrammer)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.lblDatofra)
        Me.Controls.Add(Me.livProgrammer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKalenderForskydelig"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblTidspunkt As System.Windows.Forms.Label
    Public WithEvents cboForskyd As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatotil As System.Windows.Forms.Label
    Friend WithEvents lblForskyd As System.Windows.Forms.Label
    Public WithEvents cboProgrammer As System.Windows.Forms.ComboBox
    Friend WithEvents txtTid As System.Windows.Forms.TextBox
    Friend WithEvents lblProgrammer As System.Windows.Forms.Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents lblProgram As Label
    Friend WithEvents lblDatofra As Label
    Friend WithEvents livProgrammer As ListView
    Friend WithEvents lblHusk As Label
    Friend WithEvents btnModify As Button
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents txtDatoTil As TextBox
End Class
