<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKlokkespil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKlokkespil))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtSortering = New System.Windows.Forms.TextBox()
        Me.txtImportFilnavn = New System.Windows.Forms.TextBox()
        Me.lblSortering = New System.Windows.Forms.Label()
        Me.btnSoeg = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblImportFilnavn = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtNavn = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtProgram = New System.Windows.Forms.TextBox()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.lblFilnavn = New System.Windows.Forms.Label()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.gbFunktioner = New System.Windows.Forms.GroupBox()
        Me.btnVis = New System.Windows.Forms.Button()
        Me.txtFilnavn = New System.Windows.Forms.TextBox()
        Me.gbProgrammer = New System.Windows.Forms.GroupBox()
        Me.cboLugeAabning = New System.Windows.Forms.ComboBox()
        Me.lblLugeAabning = New System.Windows.Forms.Label()
        Me.txtVarighedExclLugerMsek = New System.Windows.Forms.TextBox()
        Me.txtVarighedExclLuger = New System.Windows.Forms.TextBox()
        Me.txtAntalNoder = New System.Windows.Forms.TextBox()
        Me.lblVarighedExclLuger = New System.Windows.Forms.Label()
        Me.lblAntalNoder = New System.Windows.Forms.Label()
        Me.btnSkiftfil = New System.Windows.Forms.Button()
        Me.lblMIDICopyright = New System.Windows.Forms.Label()
        Me.lblMIDITekst = New System.Windows.Forms.Label()
        Me.txtMIDICopyright = New System.Windows.Forms.TextBox()
        Me.txtMIDITekst = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbFunktioner.SuspendLayout()
        Me.gbProgrammer.SuspendLayout()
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
        'txtSortering
        '
        resources.ApplyResources(Me.txtSortering, "txtSortering")
        Me.txtSortering.Name = "txtSortering"
        '
        'txtImportFilnavn
        '
        resources.ApplyResources(Me.txtImportFilnavn, "txtImportFilnavn")
        Me.txtImportFilnavn.Name = "txtImportFilnavn"
        '
        'lblSortering
        '
        resources.ApplyResources(Me.lblSortering, "lblSortering")
        Me.lblSortering.Name = "lblSortering"
        '
        'btnSoeg
        '
        resources.ApplyResources(Me.btnSoeg, "btnSoeg")
        Me.btnSoeg.Name = "btnSoeg"
        Me.btnSoeg.UseVisualStyleBackColor = True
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
        'lblImportFilnavn
        '
        resources.ApplyResources(Me.lblImportFilnavn, "lblImportFilnavn")
        Me.lblImportFilnavn.Name = "lblImportFilnavn"
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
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
        'txtProgram
        '
        resources.ApplyResources(Me.txtProgram, "txtProgram")
        Me.txtProgram.Name = "txtProgram"
        '
        'lblProgram
        '
        resources.ApplyResources(Me.lblProgram, "lblProgram")
        Me.lblProgram.Name = "lblProgram"
        '
        'lblFilnavn
        '
        resources.ApplyResources(Me.lblFilnavn, "lblFilnavn")
        Me.lblFilnavn.Name = "lblFilnavn"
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
        'gbFunktioner
        '
        resources.ApplyResources(Me.gbFunktioner, "gbFunktioner")
        Me.gbFunktioner.Controls.Add(Me.btnVis)
        Me.gbFunktioner.Controls.Add(Me.btnSoeg)
        Me.gbFunktioner.Controls.Add(Me.txtImportFilnavn)
        Me.gbFunktioner.Controls.Add(Me.lblImportFilnavn)
        Me.gbFunktioner.Name = "gbFunktioner"
        Me.gbFunktioner.TabStop = False
        '
        'btnVis
        '
        resources.ApplyResources(Me.btnVis, "btnVis")
        Me.btnVis.Name = "btnVis"
        '
        'txtFilnavn
        '
        resources.ApplyResources(Me.txtFilnavn, "txtFilnavn")
        Me.txtFilnavn.Name = "txtFilnavn"
        '
        'gbProgrammer
        '
        resources.ApplyResources(Me.gbProgrammer, "gbProgrammer")
        Me.gbProgrammer.Controls.Add(Me.cboLugeAabning)
        Me.gbProgrammer.Controls.Add(Me.lblLugeAabning)
        Me.gbProgrammer.Controls.Add(Me.txtVarighedExclLugerMsek)
        Me.gbProgrammer.Controls.Add(Me.txtVarighedExclLuger)
        Me.gbProgrammer.Controls.Add(Me.txtAntalNoder)
        Me.gbProgrammer.Controls.Add(Me.lblVarighedExclLuger)
        Me.gbProgrammer.Controls.Add(Me.lblAntalNoder)
        Me.gbProgrammer.Controls.Add(Me.btnSkiftfil)
        Me.gbProgrammer.Controls.Add(Me.lblMIDICopyright)
        Me.gbProgrammer.Controls.Add(Me.lblMIDITekst)
        Me.gbProgrammer.Controls.Add(Me.txtMIDICopyright)
        Me.gbProgrammer.Controls.Add(Me.txtMIDITekst)
        Me.gbProgrammer.Controls.Add(Me.txtSortering)
        Me.gbProgrammer.Controls.Add(Me.lblSortering)
        Me.gbProgrammer.Controls.Add(Me.btnDelete)
        Me.gbProgrammer.Controls.Add(Me.txtFilnavn)
        Me.gbProgrammer.Controls.Add(Me.lblFilnavn)
        Me.gbProgrammer.Controls.Add(Me.btnModify)
        Me.gbProgrammer.Controls.Add(Me.btnAdd)
        Me.gbProgrammer.Controls.Add(Me.txtNavn)
        Me.gbProgrammer.Controls.Add(Me.lblNavn)
        Me.gbProgrammer.Controls.Add(Me.txtProgram)
        Me.gbProgrammer.Controls.Add(Me.lblProgram)
        Me.gbProgrammer.Controls.Add(Me.livProgrammer)
        Me.gbProgrammer.Name = "gbProgrammer"
        Me.gbProgrammer.TabStop = False
        '
        'cboLugeAabning
        '
        resources.ApplyResources(Me.cboLugeAabning, "cboLugeAabning")
        Me.cboLugeAabning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLugeAabning.FormattingEnabled = True
        Me.cboLugeAabning.Name = "cboLugeAabning"
        '
        'lblLugeAabning
        '
        resources.ApplyResources(Me.lblLugeAabning, "lblLugeAabning")
        Me.lblLugeAabning.Name = "lblLugeAabning"
        '
        'txtVarighedExclLugerMsek
        '
        resources.ApplyResources(Me.txtVarighedExclLugerMsek, "txtVarighedExclLugerMsek")
        Me.txtVarighedExclLugerMsek.Name = "txtVarighedExclLugerMsek"
        '
        'txtVarighedExclLuger
        '
        resources.ApplyResources(Me.txtVarighedExclLuger, "txtVarighedExclLuger")
        Me.txtVarighedExclLuger.Name = "txtVarighedExclLuger"
        '
        'txtAntalNoder
        '
        resources.ApplyResources(Me.txtAntalNoder, "txtAntalNoder")
        Me.txtAntalNoder.Name = "txtAntalNoder"
        '
        'lblVarighedExclLuger
        '
        resources.ApplyResources(Me.lblVarighedExclLuger, "lblVarighedExclLuger")
        Me.lblVarighedExclLuger.Name = "lblVarighedExclLuger"
        '
        'lblAntalNoder
        '
        resources.ApplyResources(Me.lblAntalNoder, "lblAntalNoder")
        Me.lblAntalNoder.Name = "lblAntalNoder"
        '
        'btnSkiftfil
        '
        resources.ApplyResources(Me.btnSkiftfil, "btnSkiftfil")
        Me.btnSkiftfil.Name = "btnSkiftfil"
        Me.btnSkiftfil.UseVisualStyleBackColor = True
        '
        'lblMIDICopyright
        '
        resources.ApplyResources(Me.lblMIDICopyright, "lblMIDICopyright")
        Me.lblMIDICopyright.Name = "lblMIDICopyright"
        '
        'lblMIDITekst
        '
        resources.ApplyResources(Me.lblMIDITekst, "lblMIDITekst")
        Me.lblMIDITekst.Name = "lblMIDITekst"
        '
        'txtMIDICopyright
        '
        resources.ApplyResources(Me.txtMIDICopyright, "txtMIDICopyright")
        Me.txtMIDICopyright.Name = "txtMIDICopyright"
        '
        'txtMIDITekst
        '
        resources.ApplyResources(Me.txtMIDITekst, "txtMIDITekst")
        Me.txtMIDITekst.Name = "txtMIDITekst"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'frmKlokkespil
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.gbFunktioner)
        Me.Controls.Add(Me.gbProgrammer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKlokkespil"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbFunktioner.ResumeLayout(False)
        Me.gbFunktioner.PerformLayout()
        Me.gbProgrammer.ResumeLayout(False)
        Me.gbProgrammer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtSortering As System.Windows.Forms.TextBox
    Friend WithEvents txtImportFilnavn As System.Windows.Forms.TextBox
    Friend WithEvents lblSortering As System.Windows.Forms.Label
    Friend WithEvents btnSoeg As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblImportFilnavn As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents txtNavn As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents txtProgram As System.Windows.Forms.TextBox
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents lblFilnavn As System.Windows.Forms.Label
    Friend WithEvents livProgrammer As System.Windows.Forms.ListView
    Friend WithEvents gbFunktioner As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilnavn As System.Windows.Forms.TextBox
    Friend WithEvents gbProgrammer As System.Windows.Forms.GroupBox
    Friend WithEvents txtMIDICopyright As System.Windows.Forms.TextBox
    Friend WithEvents txtMIDITekst As System.Windows.Forms.TextBox
    Friend WithEvents btnSkiftfil As System.Windows.Forms.Button
    Friend WithEvents lblMIDICopyright As System.Windows.Forms.Label
    Friend WithEvents lblMIDITekst As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtVarighedExclLuger As TextBox
    Friend WithEvents txtAntalNoder As TextBox
    Friend WithEvents lblVarighedExclLuger As Label
    Friend WithEvents lblAntalNoder As Label
    Friend WithEvents txtVarighedExclLugerMsek As TextBox
    Friend WithEvents cboLugeAabning As ComboBox
    Friend WithEvents lblLugeAabning As Label
    Friend WithEvents btnVis As Button
End Class
