<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKalenderKonkret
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKalenderKonkret))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lblTidspunkt = New System.Windows.Forms.Label()
        Me.cboProgrammer = New System.Windows.Forms.ComboBox()
        Me.lblProgrammer = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.lblDatofra = New System.Windows.Forms.Label()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnHentDagensProg = New System.Windows.Forms.Button()
        Me.BtnUpload = New System.Windows.Forms.Button()
        Me.BtniCal = New System.Windows.Forms.Button()
        Me.txtTid = New System.Windows.Forms.TextBox()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.ToolTipKonkret = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnGem = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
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
        'lblDatofra
        '
        resources.ApplyResources(Me.lblDatofra, "lblDatofra")
        Me.lblDatofra.Name = "lblDatofra"
        '
        'livProgrammer
        '
        resources.ApplyResources(Me.livProgrammer, "livProgrammer")
        Me.livProgrammer.HideSelection = False
        Me.livProgrammer.MultiSelect = False
        Me.livProgrammer.Name = "livProgrammer"
        Me.livProgrammer.UseCompatibleStateImageBehavior = False
        Me.livProgrammer.View = System.Windows.Forms.View.Details
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnHentDagensProg
        '
        resources.ApplyResources(Me.btnHentDagensProg, "btnHentDagensProg")
        Me.btnHentDagensProg.Name = "btnHentDagensProg"
        Me.btnHentDagensProg.UseVisualStyleBackColor = True
        '
        'BtnUpload
        '
        resources.ApplyResources(Me.BtnUpload, "BtnUpload")
        Me.BtnUpload.Name = "BtnUpload"
        Me.BtnUpload.UseVisualStyleBackColor = True
        '
        'BtniCal
        '
        resources.ApplyResources(Me.BtniCal, "BtniCal")
        Me.BtniCal.Name = "BtniCal"
        Me.BtniCal.UseVisualStyleBackColor = True
        '
        'txtTid
        '
        resources.ApplyResources(Me.txtTid, "txtTid")
        Me.txtTid.Name = "txtTid"
        '
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
        '
        'ToolTipKonkret
        '
        Me.ToolTipKonkret.AutomaticDelay = 200
        Me.ToolTipKonkret.AutoPopDelay = 5000
        Me.ToolTipKonkret.InitialDelay = 200
        Me.ToolTipKonkret.IsBalloon = True
        Me.ToolTipKonkret.ReshowDelay = 40
        Me.ToolTipKonkret.ShowAlways = True
        Me.ToolTipKonkret.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipKonkret.ToolTipTitle = "TIP"
        '
        'BtnGem
        '
        resources.ApplyResources(Me.BtnGem, "BtnGem")
        Me.BtnGem.Name = "BtnGem"
        Me.BtnGem.UseVisualStyleBackColor = True
        '
        'FrmKalenderKonkret
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.BtnGem)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.txtTid)
        Me.Controls.Add(Me.BtniCal)
        Me.Controls.Add(Me.BtnUpload)
        Me.Controls.Add(Me.btnHentDagensProg)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblTidspunkt)
        Me.Controls.Add(Me.cboProgrammer)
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
        Me.Name = "FrmKalenderKonkret"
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
    Friend WithEvents lblDatofra As System.Windows.Forms.Label
    Friend WithEvents livProgrammer As System.Windows.Forms.ListView
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnHentDagensProg As Button
    Friend WithEvents BtnUpload As Button
    Friend WithEvents BtniCal As Button
    Friend WithEvents txtTid As TextBox
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents ToolTipKonkret As ToolTip
    Friend WithEvents BtnGem As Button
End Class
