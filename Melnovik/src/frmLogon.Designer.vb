<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogon))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassw = New System.Windows.Forms.TextBox()
        Me.rbUser = New System.Windows.Forms.RadioButton()
        Me.rbDealer = New System.Windows.Forms.RadioButton()
        Me.PWbox = New System.Windows.Forms.CheckBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.ToolTipLogon = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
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
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.ForeColor = System.Drawing.Color.White
        Me.lblPassword.Name = "lblPassword"
        '
        'txtPassw
        '
        Me.txtPassw.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPassw.ForeColor = System.Drawing.SystemColors.Desktop
        resources.ApplyResources(Me.txtPassw, "txtPassw")
        Me.txtPassw.Name = "txtPassw"
        '
        'rbUser
        '
        resources.ApplyResources(Me.rbUser, "rbUser")
        Me.rbUser.BackColor = System.Drawing.Color.Transparent
        Me.rbUser.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.rbUser.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        Me.rbUser.ForeColor = System.Drawing.Color.White
        Me.rbUser.Name = "rbUser"
        Me.rbUser.TabStop = True
        Me.rbUser.UseVisualStyleBackColor = False
        '
        'rbDealer
        '
        resources.ApplyResources(Me.rbDealer, "rbDealer")
        Me.rbDealer.BackColor = System.Drawing.Color.Transparent
        Me.rbDealer.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.rbDealer.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        Me.rbDealer.ForeColor = System.Drawing.Color.White
        Me.rbDealer.Name = "rbDealer"
        Me.rbDealer.TabStop = True
        Me.rbDealer.UseVisualStyleBackColor = False
        '
        'PWbox
        '
        resources.ApplyResources(Me.PWbox, "PWbox")
        Me.PWbox.BackColor = System.Drawing.Color.Transparent
        Me.PWbox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PWbox.Name = "PWbox"
        Me.PWbox.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'frmLogon
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.PWbox)
        Me.Controls.Add(Me.rbDealer)
        Me.Controls.Add(Me.rbUser)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassw)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogon"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassw As System.Windows.Forms.TextBox
    Friend WithEvents rbUser As System.Windows.Forms.RadioButton
    Friend WithEvents rbDealer As System.Windows.Forms.RadioButton
    Friend WithEvents PWbox As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolTipLogon As ToolTip
End Class
