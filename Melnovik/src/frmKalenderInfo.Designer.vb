<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKalenderInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKalenderInfo))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblAdvarsel1 = New System.Windows.Forms.Label()
        Me.txtMdrAdvarsel = New System.Windows.Forms.TextBox()
        Me.lblAntalMdrAdvarsel = New System.Windows.Forms.Label()
        Me.txtMdrTilDP2000 = New System.Windows.Forms.TextBox()
        Me.lblAntalMdrTilDp2000 = New System.Windows.Forms.Label()
        Me.lblAdvarselOverlapTimeslagProgram = New System.Windows.Forms.Label()
        Me.cboAdvarselOverlapTimeslagProgram = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        'lblAdvarsel1
        '
        resources.ApplyResources(Me.lblAdvarsel1, "lblAdvarsel1")
        Me.lblAdvarsel1.Name = "lblAdvarsel1"
        '
        'txtMdrAdvarsel
        '
        resources.ApplyResources(Me.txtMdrAdvarsel, "txtMdrAdvarsel")
        Me.txtMdrAdvarsel.Name = "txtMdrAdvarsel"
        '
        'lblAntalMdrAdvarsel
        '
        resources.ApplyResources(Me.lblAntalMdrAdvarsel, "lblAntalMdrAdvarsel")
        Me.lblAntalMdrAdvarsel.Name = "lblAntalMdrAdvarsel"
        '
        'txtMdrTilDP2000
        '
        resources.ApplyResources(Me.txtMdrTilDP2000, "txtMdrTilDP2000")
        Me.txtMdrTilDP2000.Name = "txtMdrTilDP2000"
        '
        'lblAntalMdrTilDp2000
        '
        resources.ApplyResources(Me.lblAntalMdrTilDp2000, "lblAntalMdrTilDp2000")
        Me.lblAntalMdrTilDp2000.Name = "lblAntalMdrTilDp2000"
        '
        'lblAdvarselOverlapTimeslagProgram
        '
        resources.ApplyResources(Me.lblAdvarselOverlapTimeslagProgram, "lblAdvarselOverlapTimeslagProgram")
        Me.lblAdvarselOverlapTimeslagProgram.Name = "lblAdvarselOverlapTimeslagProgram"
        '
        'cboAdvarselOverlapTimeslagProgram
        '
        resources.ApplyResources(Me.cboAdvarselOverlapTimeslagProgram, "cboAdvarselOverlapTimeslagProgram")
        Me.cboAdvarselOverlapTimeslagProgram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdvarselOverlapTimeslagProgram.FormattingEnabled = True
        Me.cboAdvarselOverlapTimeslagProgram.Name = "cboAdvarselOverlapTimeslagProgram"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmKalenderInfo
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAdvarselOverlapTimeslagProgram)
        Me.Controls.Add(Me.cboAdvarselOverlapTimeslagProgram)
        Me.Controls.Add(Me.lblAdvarsel1)
        Me.Controls.Add(Me.txtMdrAdvarsel)
        Me.Controls.Add(Me.lblAntalMdrAdvarsel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.txtMdrTilDP2000)
        Me.Controls.Add(Me.lblAntalMdrTilDp2000)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKalenderInfo"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtMdrAdvarsel As System.Windows.Forms.TextBox
    Friend WithEvents lblAntalMdrAdvarsel As System.Windows.Forms.Label
    Friend WithEvents txtMdrTilDP2000 As System.Windows.Forms.TextBox
    Friend WithEvents lblAntalMdrTilDp2000 As System.Windows.Forms.Label
    Friend WithEvents lblAdvarsel1 As System.Windows.Forms.Label
    Friend WithEvents lblAdvarselOverlapTimeslagProgram As System.Windows.Forms.Label
    Friend WithEvents cboAdvarselOverlapTimeslagProgram As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
