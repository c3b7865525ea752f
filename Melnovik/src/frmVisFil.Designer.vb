<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVisFil
	Inherits System.Windows.Forms.Form

	'Form esbuk7r Dispose til at rydde de komponenter den bruger i pkaldt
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

	'Krves af Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'BEMRK: Proceduren nedenfor krves af Windows Form Designer
	'Den kan modificeres i Windows Form Designer.  Lav ikke modifikationer ved hjlp 
	'af kodeeditoren.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVisFil))
		Me.rtxFil = New System.Windows.Forms.RichTextBox()
		Me.btnVisUdskrift = New System.Windows.Forms.Button()
		Me.btnUdskriv = New System.Windows.Forms.Button()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'rtxFil
		'
		resources.ApplyResources(Me.rtxFil, "rtxFil")
		Me.rtxFil.Name = "rtxFil"
		Me.rtxFil.ReadOnly = True
		'
		'btnVisUdskrift
		'
		resources.ApplyResources(Me.btnVisUdskrift, "btnVisUdskrift")
		Me.btnVisUdskrift.Name = "btnVisUdskrift"
		Me.btnVisUdskrift.UseVisualStyleBackColor = True
		'
		'btnUdskriv
		'
		resources.ApplyResources(Me.btnUdskriv, "btnUdskriv")
		Me.btnUdskriv.Name = "btnUdskriv"
		Me.btnUdskriv.UseVisualStyleBackColor = True
		'
		'TableLayoutPanel1
		'
		resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
		Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		'
		'OK_Button
		'
		resources.ApplyResources(Me.OK_Button, "OK_Button")
		Me.OK_Button.Name = "OK_Button"
		'
		'frmVisFil
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.btnVisUdskrift)
		Me.Controls.Add(Me.btnUdskriv)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.rtxFil)
		Me.KeyPreview = True
		Me.MinimizeBox = False
		Me.Name = "frmVisFil"
		Me.ShowInTaskbar = False
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents rtxFil As RichTextBox
	Friend WithEvents btnVisUdskrift As Button
	Friend WithEvents btnUdskriv As Button
	Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
	Friend WithEvents OK_Button As Button
End Class
