<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemoteDP433Tx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemoteDP433Tx))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtRemoteNavn = New System.Windows.Forms.TextBox()
        Me.lblRemotenavn = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblChan1 = New System.Windows.Forms.Label()
        Me.cboChan1 = New System.Windows.Forms.ComboBox()
        Me.lblChan2 = New System.Windows.Forms.Label()
        Me.cboChan2 = New System.Windows.Forms.ComboBox()
        Me.lblChan5 = New System.Windows.Forms.Label()
        Me.cboChan5 = New System.Windows.Forms.ComboBox()
        Me.lblChan3 = New System.Windows.Forms.Label()
        Me.cboChan3 = New System.Windows.Forms.ComboBox()
        Me.lblChan4 = New System.Windows.Forms.Label()
        Me.cboChan4 = New System.Windows.Forms.ComboBox()
        Me.lblChan6 = New System.Windows.Forms.Label()
        Me.cboChan6 = New System.Windows.Forms.ComboBox()
        Me.lblIngenRetHer = New System.Windows.Forms.Label()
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
        'txtRemoteNavn
        '
        resources.ApplyResources(Me.txtRemoteNavn, "txtRemoteNavn")
        Me.txtRemoteNavn.Name = "txtRemoteNavn"
        '
        'lblRemotenavn
        '
        resources.ApplyResources(Me.lblRemotenavn, "lblRemotenavn")
        Me.lblRemotenavn.Name = "lblRemotenavn"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblChan1
        '
        resources.ApplyResources(Me.lblChan1, "lblChan1")
        Me.lblChan1.Name = "lblChan1"
        '
        'cboChan1
        '
        resources.ApplyResources(Me.cboChan1, "cboChan1")
        Me.cboChan1.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan1.Name = "cboChan1"
        Me.cboChan1.Sorted = True
        '
        'lblChan2
        '
        resources.ApplyResources(Me.lblChan2, "lblChan2")
        Me.lblChan2.Name = "lblChan2"
        '
        'cboChan2
        '
        resources.ApplyResources(Me.cboChan2, "cboChan2")
        Me.cboChan2.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan2.Name = "cboChan2"
        Me.cboChan2.Sorted = True
        '
        'lblChan5
        '
        resources.ApplyResources(Me.lblChan5, "lblChan5")
        Me.lblChan5.Name = "lblChan5"
        '
        'cboChan5
        '
        resources.ApplyResources(Me.cboChan5, "cboChan5")
        Me.cboChan5.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan5.Name = "cboChan5"
        Me.cboChan5.Sorted = True
        '
        'lblChan3
        '
        resources.ApplyResources(Me.lblChan3, "lblChan3")
        Me.lblChan3.Name = "lblChan3"
        '
        'cboChan3
        '
        resources.ApplyResources(Me.cboChan3, "cboChan3")
        Me.cboChan3.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan3.Name = "cboChan3"
        Me.cboChan3.Sorted = True
        '
        'lblChan4
        '
        resources.ApplyResources(Me.lblChan4, "lblChan4")
        Me.lblChan4.Name = "lblChan4"
        '
        'cboChan4
        '
        resources.ApplyResources(Me.cboChan4, "cboChan4")
        Me.cboChan4.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan4.Name = "cboChan4"
        Me.cboChan4.Sorted = True
        '
        'lblChan6
        '
        resources.ApplyResources(Me.lblChan6, "lblChan6")
        Me.lblChan6.Name = "lblChan6"
        '
        'cboChan6
        '
        resources.ApplyResources(Me.cboChan6, "cboChan6")
        Me.cboChan6.BackColor = System.Drawing.SystemColors.Window
        Me.cboChan6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChan6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChan6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChan6.Name = "cboChan6"
        Me.cboChan6.Sorted = True
        '
        'lblIngenRetHer
        '
        resources.ApplyResources(Me.lblIngenRetHer, "lblIngenRetHer")
        Me.lblIngenRetHer.Name = "lblIngenRetHer"
        '
        'frmRemoteDP433Tx
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblIngenRetHer)
        Me.Controls.Add(Me.lblChan1)
        Me.Controls.Add(Me.cboChan1)
        Me.Controls.Add(Me.lblChan2)
        Me.Controls.Add(Me.cboChan2)
        Me.Controls.Add(Me.lblChan5)
        Me.Controls.Add(Me.cboChan5)
        Me.Controls.Add(Me.lblChan3)
        Me.Controls.Add(Me.cboChan3)
        Me.Controls.Add(Me.lblChan4)
        Me.Controls.Add(Me.cboChan4)
        Me.Controls.Add(Me.lblChan6)
        Me.Controls.Add(Me.cboChan6)
        Me.Controls.Add(Me.txtRemoteNavn)
        Me.Controls.Add(Me.lblRemotenavn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemoteDP433Tx"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtRemoteNavn As TextBox
    Friend WithEvents lblRemotenavn As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblChan1 As Label
    Public WithEvents cboChan1 As ComboBox
    Friend WithEvents lblChan2 As Label
    Public WithEvents cboChan2 As ComboBox
    Friend WithEvents lblChan5 As Label
    Public WithEvents cboChan5 As ComboBox
    Friend WithEvents lblChan3 As Label
    Public WithEvents cboChan3 As ComboBox
    Friend WithEvents lblChan4 As Label
    Public WithEvents cboChan4 As ComboBox
    Friend WithEvents lblChan6 As Label
    Public WithEvents cboChan6 As ComboBox
    Friend WithEvents lblIngenRetHer As Label
End Class
