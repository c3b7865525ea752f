<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPassword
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassword))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblNytPW = New System.Windows.Forms.Label()
        Me.txtNytPW = New System.Windows.Forms.TextBox()
        Me.lblGentagPW = New System.Windows.Forms.Label()
        Me.txtGentagPW = New System.Windows.Forms.TextBox()
        Me.cbVisPW = New System.Windows.Forms.CheckBox()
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
        'lblNytPW
        '
        resources.ApplyResources(Me.lblNytPW, "lblNytPW")
        Me.lblNytPW.Name = "lblNytPW"
        '
        'txtNytPW
        '
        resources.ApplyResources(Me.txtNytPW, "txtNytPW")
        Me.txtNytPW.Name = "txtNytPW"
        Me.txtNytPW.UseSystemPasswordChar = True
        '
        'lblGentagPW
        '
        resources.ApplyResources(Me.lblGentagPW, "lblGentagPW")
        Me.lblGentagPW.Name = "lblGentagPW"
        '
        'txtGentagPW
        '
        resources.ApplyResources(Me.txtGentagPW, "txtGentagPW")
        Me.txtGentagPW.Name = "txtGentagPW"
        Me.txtGentagPW.UseSystemPasswordChar = True
        '
        'cbVisPW
        '
        resources.ApplyResources(Me.cbVisPW, "cbVisPW")
        Me.cbVisPW.Name = "cbVisPW"
        '
        'frmPassword
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cbVisPW)
        Me.Controls.Add(Me.txtGentagPW)
        Me.Controls.Add(Me.lblGentagPW)
        Me.Controls.Add(Me.txtNytPW)
        Me.Controls.Add(Me.lblNytPW)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblNytPW As System.Windows.Forms.Label
    Friend WithEvents txtNytPW As System.Windows.Forms.TextBox
    Friend WithEvents lblGentagPW As System.Windows.Forms.Label
    Friend WithEvents txtGentagPW As System.Windows.Forms.TextBox
    Friend WithEvents cbVisPW As System.Windows.Forms.CheckBox
End Class
