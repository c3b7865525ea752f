<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKlokkespilRaekkefoelge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKlokkespilRaekkefoelge))
        Me.btnFlytNed = New System.Windows.Forms.Button()
        Me.btnFlytOp = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'btnFlytNed
        '
        Me.btnFlytNed.BackgroundImage = My.Resources.Resources.fastdown
        resources.ApplyResources(Me.btnFlytNed, "btnFlytNed")
        Me.btnFlytNed.Name = "btnFlytNed"
        Me.btnFlytNed.UseVisualStyleBackColor = True
        '
        'btnFlytOp
        '
        Me.btnFlytOp.BackgroundImage = My.Resources.Resources.Fastup
        resources.ApplyResources(Me.btnFlytOp, "btnFlytOp")
        Me.btnFlytOp.Name = "btnFlytOp"
        Me.btnFlytOp.UseVisualStyleBackColor = True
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
        'livProgrammer
        '
        resources.ApplyResources(Me.livProgrammer, "livProgrammer")
        Me.livProgrammer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.livProgrammer.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.livProgrammer.HideSelection = False
        Me.livProgrammer.MultiSelect = False
        Me.livProgrammer.Name = "livProgrammer"
        Me.livProgrammer.UseCompatibleStateImageBehavior = False
        Me.livProgrammer.View = System.Windows.Forms.View.Details
        '
        'frmKlokkespilRaekkefoelge
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.btnFlytNed)
        Me.Controls.Add(Me.btnFlytOp)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.livProgrammer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKlokkespilRaekkefoelge"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFlytNed As System.Windows.Forms.Button
    Friend WithEvents btnFlytOp As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents livProgrammer As ListView
End Class
