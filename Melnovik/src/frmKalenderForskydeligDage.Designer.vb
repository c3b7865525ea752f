<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKalenderForskydeligDage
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKalenderForskydeligDage))
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.Cancel_Button = New System.Windows.Forms.Button()
		Me.lblForskDage = New System.Windows.Forms.Label()
		Me.btnDelete = New System.Windows.Forms.Button()
		Me.btnModify = New System.Windows.Forms.Button()
		Me.btnAdd = New System.Windows.Forms.Button()
		Me.txtForskDagNavn = New System.Windows.Forms.TextBox()
		Me.lblNavn = New System.Windows.Forms.Label()
		Me.txtAntalDage = New System.Windows.Forms.TextBox()
		Me.lblAntalDag = New System.Windows.Forms.Label()
		Me.livForskDage = New System.Windows.Forms.ListView()
		Me.lblAdvent4 = New System.Windows.Forms.Label()
		Me.txtAdvent4 = New System.Windows.Forms.TextBox()
		Me.lblAdvent3 = New System.Windows.Forms.Label()
		Me.txtAdvent3 = New System.Windows.Forms.TextBox()
		Me.lblAdvent2 = New System.Windows.Forms.Label()
		Me.txtAdvent2 = New System.Windows.Forms.TextBox()
		Me.lblAdvent1 = New System.Windows.Forms.Label()
		Me.txtAdvent1 = New System.Windows.Forms.TextBox()
		Me.lblAdventNavne = New System.Windows.Forms.Label()
		Me.TxtAdvent1Sat = New System.Windows.Forms.TextBox()
		Me.txtAdvent2Sat = New System.Windows.Forms.TextBox()
		Me.txtAdvent3Sat = New System.Windows.Forms.TextBox()
		Me.txtAdvent4Sat = New System.Windows.Forms.TextBox()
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
		'lblForskDage
		'
		resources.ApplyResources(Me.lblForskDage, "lblForskDage")
		Me.lblForskDage.Name = "lblForskDage"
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
		'txtForskDagNavn
		'
		resources.ApplyResources(Me.txtForskDagNavn, "txtForskDagNavn")
		Me.txtForskDagNavn.Name = "txtForskDagNavn"
		'
		'lblNavn
		'
		resources.ApplyResources(Me.lblNavn, "lblNavn")
		Me.lblNavn.Name = "lblNavn"
		'
		'txtAntalDage
		'
		resources.ApplyResources(Me.txtAntalDage, "txtAntalDage")
		Me.txtAntalDage.Name = "txtAntalDage"
		'
		'lblAntalDag
		'
		resources.ApplyResources(Me.lblAntalDag, "lblAntalDag")
		Me.lblAntalDag.Name = "lblAntalDag"
		'
		'livForskDage
		'
		Me.livForskDage.HideSelection = False
		resources.ApplyResources(Me.livForskDage, "livForskDage")
		Me.livForskDage.MultiSelect = False
		Me.livForskDage.Name = "livForskDage"
		Me.livForskDage.UseCompatibleStateImageBehavior = False
		Me.livForskDage.View = System.Windows.Forms.View.Details
		'
		'lblAdvent4
		'
		resources.ApplyResources(Me.lblAdvent4, "lblAdvent4")
		Me.lblAdvent4.Name = "lblAdvent4"
		'
		'txtAdvent4
		'
		resources.ApplyResources(Me.txtAdvent4, "txtAdvent4")
		Me.txtAdvent4.Name = "txtAdvent4"
		'
		'lblAdvent3
		'
		resources.ApplyResources(Me.lblAdvent3, "lblAdvent3")
		Me.lblAdvent3.Name = "lblAdvent3"
		'
		'txtAdvent3
		'
		resources.ApplyResources(Me.txtAdvent3, "txtAdvent3")
		Me.txtAdvent3.Name = "txtAdvent3"
		'
		'lblAdvent2
		'
		resources.ApplyResources(Me.lblAdvent2, "lblAdvent2")
		Me.lblAdvent2.Name = "lblAdvent2"
		'
		'txtAdvent2
		'
		resources.ApplyResources(Me.txtAdvent2, "txtAdvent2")
		Me.txtAdvent2.Name = "txtAdvent2"
		'
		'lblAdvent1
		'
		resources.ApplyResources(Me.lblAdvent1, "lblAdvent1")
		Me.lblAdvent1.Name = "lblAdvent1"
		'
		'txtAdvent1
		'
		resources.ApplyResources(Me.txtAdvent1, "txtAdvent1")
		Me.txtAdvent1.Name = "txtAdvent1"
		'
		'lblAdventNavne
		'
		resources.ApplyResources(Me.lblAdventNavne, "lblAdventNavne")
		Me.lblAdventNavne.Name = "lblAdventNavne"
		'
		'TxtAdvent1Sat
		'
		resources.ApplyResources(Me.TxtAdvent1Sat, "TxtAdvent1Sat")
		Me.TxtAdvent1Sat.Name = "TxtAdvent1Sat"
		'
		'txtAdvent2Sat
		'
		resources.ApplyResources(Me.txtAdvent2Sat, "txtAdvent2Sat")
		Me.txtAdvent2Sat.Name = "txtAdvent2Sat"
		'
		'txtAdvent3Sat
		'
		resources.ApplyResources(Me.txtAdvent3Sat, "txtAdvent3Sat")
		Me.txtAdvent3Sat.Name = "txtAdvent3Sat"
		'
		'txtAdvent4Sat
		'
		resources.ApplyResources(Me.txtAdvent4Sat, "txtAdvent4Sat")
		Me.txtAdvent4Sat.Name = "txtAdvent4Sat"
		'
		'frmKalenderForskydeligDage
		'
		Me.AcceptButton = Me.OK_Button
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Cancel_Button
		Me.Controls.Add(Me.txtAdvent4Sat)
		Me.Controls.Add(Me.txtAdvent3Sat)
		Me.Controls.Add(Me.txtAdvent2Sat)
		Me.Controls.Add(Me.TxtAdvent1Sat)
		Me.Controls.Add(Me.lblAdvent4)
		Me.Controls.Add(Me.txtAdvent4)
		Me.Controls.Add(Me.lblAdvent3)
		Me.Controls.Add(Me.txtAdvent3)
		Me.Controls.Add(Me.lblAdvent2)
		Me.Controls.Add(Me.txtAdvent2)
		Me.Controls.Add(Me.lblAdvent1)
		Me.Controls.Add(Me.txtAdvent1)
		Me.Controls.Add(Me.lblAdventNavne)
		Me.Controls.Add(Me.lblForskDage)
		Me.Controls.Add(Me.btnDelete)
		Me.Controls.Add(Me.btnModify)
		Me.Controls.Add(Me.btnAdd)
		Me.Controls.Add(Me.txtForskDagNavn)
		Me.Controls.Add(Me.lblNavn)
		Me.Controls.Add(Me.txtAntalDage)
		Me.Controls.Add(Me.lblAntalDag)
		Me.Controls.Add(Me.livForskDage)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmKalenderForskydeligDage"
		Me.ShowInTaskbar = False
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents OK_Button As System.Windows.Forms.Button
	Friend WithEvents Cancel_Button As System.Windows.Forms.Button
	Friend WithEvents lblForskDage As System.Windows.Forms.Label
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnModify As System.Windows.Forms.Button
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents txtForskDagNavn As System.Windows.Forms.TextBox
	Friend WithEvents lblNavn As System.Windows.Forms.Label
	Friend WithEvents txtAntalDage As System.Windows.Forms.TextBox
	Friend WithEvents lblAntalDag As System.Windows.Forms.Label
	Friend WithEvents livForskDage As System.Windows.Forms.ListView
	Friend WithEvents lblAdvent4Sat As System.Windows.Forms.Label
	Friend WithEvents txtAdvent4Sat As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent4 As System.Windows.Forms.Label
	Friend WithEvents txtAdvent4 As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent3Sat As System.Windows.Forms.Label
	Friend WithEvents txtAdvent3Sat As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent3 As System.Windows.Forms.Label
	Friend WithEvents txtAdvent3 As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent2Sat As System.Windows.Forms.Label
	Friend WithEvents txtAdvent2Sat As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent2 As System.Windows.Forms.Label
	Friend WithEvents txtAdvent2 As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent1Sat As System.Windows.Forms.Label
	Friend WithEvents TxtAdvent1Sat As System.Windows.Forms.TextBox
	Friend WithEvents lblAdvent1 As System.Windows.Forms.Label
	Friend WithEvents txtAdvent1 As System.Windows.Forms.TextBox
	Friend WithEvents lblAdventNavne As System.Windows.Forms.Label
End Class
