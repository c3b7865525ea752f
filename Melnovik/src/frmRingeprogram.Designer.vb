<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRingeprogram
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRingeprogram))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.txtProgram = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtNavn = New System.Windows.Forms.TextBox()
        Me.lblSortering = New System.Windows.Forms.Label()
        Me.txtSortering = New System.Windows.Forms.TextBox()
        Me.livFunktioner = New System.Windows.Forms.ListView()
        Me.lblStarttid = New System.Windows.Forms.Label()
        Me.txtStarttid = New System.Windows.Forms.TextBox()
        Me.lblFunkVarighed = New System.Windows.Forms.Label()
        Me.txtFunkVarighed = New System.Windows.Forms.TextBox()
        Me.lblFunktion = New System.Windows.Forms.Label()
        Me.cboFunktion = New System.Windows.Forms.ComboBox()
        Me.btnFunkNy = New System.Windows.Forms.Button()
        Me.btnFunkRet = New System.Windows.Forms.Button()
        Me.btnFunkSlet = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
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
        'livProgrammer
        '
        resources.ApplyResources(Me.livProgrammer, "livProgrammer")
        Me.livProgrammer.HideSelection = False
        Me.livProgrammer.MultiSelect = False
        Me.livProgrammer.Name = "livProgrammer"
        Me.livProgrammer.UseCompatibleStateImageBehavior = False
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'lblProgram
        '
        resources.ApplyResources(Me.lblProgram, "lblProgram")
        Me.lblProgram.Name = "lblProgram"
        '
        'txtProgram
        '
        resources.ApplyResources(Me.txtProgram, "txtProgram")
        Me.txtProgram.Name = "txtProgram"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'txtNavn
        '
        resources.ApplyResources(Me.txtNavn, "txtNavn")
        Me.txtNavn.Name = "txtNavn"
        '
        'lblSortering
        '
        resources.ApplyResources(Me.lblSortering, "lblSortering")
        Me.lblSortering.Name = "lblSortering"
        '
        'txtSortering
        '
        resources.ApplyResources(Me.txtSortering, "txtSortering")
        Me.txtSortering.Name = "txtSortering"
        '
        'livFunktioner
        '
        resources.ApplyResources(Me.livFunktioner, "livFunktioner")
        Me.livFunktioner.HideSelection = False
        Me.livFunktioner.MultiSelect = False
        Me.livFunktioner.Name = "livFunktioner"
        Me.livFunktioner.UseCompatibleStateImageBehavior = False
        '
        'lblStarttid
        '
        resources.ApplyResources(Me.lblStarttid, "lblStarttid")
        Me.lblStarttid.Name = "lblStarttid"
        '
        'txtStarttid
        '
        resources.ApplyResources(Me.txtStarttid, "txtStarttid")
        Me.txtStarttid.Name = "txtStarttid"
        '
        'lblFunkVarighed
        '
        resources.ApplyResources(Me.lblFunkVarighed, "lblFunkVarighed")
        Me.lblFunkVarighed.Name = "lblFunkVarighed"
        '
        'txtFunkVarighed
        '
        resources.ApplyResources(Me.txtFunkVarighed, "txtFunkVarighed")
        Me.txtFunkVarighed.Name = "txtFunkVarighed"
        '
        'lblFunktion
        '
        resources.ApplyResources(Me.lblFunktion, "lblFunktion")
        Me.lblFunktion.Name = "lblFunktion"
        '
        'cboFunktion
        '
        Me.cboFunktion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunktion.FormattingEnabled = True
        resources.ApplyResources(Me.cboFunktion, "cboFunktion")
        Me.cboFunktion.Name = "cboFunktion"
        '
        'btnFunkNy
        '
        resources.ApplyResources(Me.btnFunkNy, "btnFunkNy")
        Me.btnFunkNy.Name = "btnFunkNy"
        '
        'btnFunkRet
        '
        resources.ApplyResources(Me.btnFunkRet, "btnFunkRet")
        Me.btnFunkRet.Name = "btnFunkRet"
        '
        'btnFunkSlet
        '
        resources.ApplyResources(Me.btnFunkSlet, "btnFunkSlet")
        Me.btnFunkSlet.Name = "btnFunkSlet"
        '
        'frmRingeprogram
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.btnFunkSlet)
        Me.Controls.Add(Me.btnFunkRet)
        Me.Controls.Add(Me.btnFunkNy)
        Me.Controls.Add(Me.cboFunktion)
        Me.Controls.Add(Me.lblFunktion)
        Me.Controls.Add(Me.txtFunkVarighed)
        Me.Controls.Add(Me.lblFunkVarighed)
        Me.Controls.Add(Me.txtStarttid)
        Me.Controls.Add(Me.lblStarttid)
        Me.Controls.Add(Me.livFunktioner)
        Me.Controls.Add(Me.txtSortering)
        Me.Controls.Add(Me.lblSortering)
        Me.Controls.Add(Me.txtNavn)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.txtProgram)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.livProgrammer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRingeprogram"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents livProgrammer As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents txtProgram As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents txtNavn As System.Windows.Forms.TextBox
    Friend WithEvents lblSortering As System.Windows.Forms.Label
    Friend WithEvents txtSortering As System.Windows.Forms.TextBox
    Friend WithEvents livFunktioner As System.Windows.Forms.ListView
    Friend WithEvents lblStarttid As System.Windows.Forms.Label
    Friend WithEvents txtStarttid As System.Windows.Forms.TextBox
    Friend WithEvents lblFunkVarighed As System.Windows.Forms.Label
    Friend WithEvents txtFunkVarighed As System.Windows.Forms.TextBox
    Friend WithEvents lblFunktion As System.Windows.Forms.Label
    Friend WithEvents cboFunktion As System.Windows.Forms.ComboBox
    Friend WithEvents btnFunkNy As System.Windows.Forms.Button
    Friend WithEvents btnFunkRet As System.Windows.Forms.Button
    Friend WithEvents btnFunkSlet As System.Windows.Forms.Button
End Class
