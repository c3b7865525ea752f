<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNodeFunktioner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNodeFunktioner))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.livNoder = New System.Windows.Forms.ListView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblNode = New System.Windows.Forms.Label()
        Me.cboNode = New System.Windows.Forms.ComboBox()
        Me.lblForsinkelse = New System.Windows.Forms.Label()
        Me.txtForsinkelse = New System.Windows.Forms.TextBox()
        Me.lblPuls = New System.Windows.Forms.Label()
        Me.txtPuls = New System.Windows.Forms.TextBox()
        Me.lblPause = New System.Windows.Forms.Label()
        Me.txtPause = New System.Windows.Forms.TextBox()
        Me.lblUdgang = New System.Windows.Forms.Label()
        Me.cboUdgang = New System.Windows.Forms.ComboBox()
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
        'livNoder
        '
        resources.ApplyResources(Me.livNoder, "livNoder")
        Me.livNoder.HideSelection = False
        Me.livNoder.MultiSelect = False
        Me.livNoder.Name = "livNoder"
        Me.livNoder.UseCompatibleStateImageBehavior = False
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
        'lblNode
        '
        resources.ApplyResources(Me.lblNode, "lblNode")
        Me.lblNode.Name = "lblNode"
        '
        'cboNode
        '
        Me.cboNode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNode.FormattingEnabled = True
        resources.ApplyResources(Me.cboNode, "cboNode")
        Me.cboNode.Name = "cboNode"
        '
        'lblForsinkelse
        '
        resources.ApplyResources(Me.lblForsinkelse, "lblForsinkelse")
        Me.lblForsinkelse.Name = "lblForsinkelse"
        '
        'txtForsinkelse
        '
        resources.ApplyResources(Me.txtForsinkelse, "txtForsinkelse")
        Me.txtForsinkelse.Name = "txtForsinkelse"
        '
        'lblPuls
        '
        resources.ApplyResources(Me.lblPuls, "lblPuls")
        Me.lblPuls.Name = "lblPuls"
        '
        'txtPuls
        '
        resources.ApplyResources(Me.txtPuls, "txtPuls")
        Me.txtPuls.Name = "txtPuls"
        '
        'lblPause
        '
        resources.ApplyResources(Me.lblPause, "lblPause")
        Me.lblPause.Name = "lblPause"
        '
        'txtPause
        '
        resources.ApplyResources(Me.txtPause, "txtPause")
        Me.txtPause.Name = "txtPause"
        '
        'lblUdgang
        '
        resources.ApplyResources(Me.lblUdgang, "lblUdgang")
        Me.lblUdgang.Name = "lblUdgang"
        '
        'cboUdgang
        '
        Me.cboUdgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboUdgang, "cboUdgang")
        Me.cboUdgang.Name = "cboUdgang"
        '
        'frmNodeFunktioner
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cboUdgang)
        Me.Controls.Add(Me.lblUdgang)
        Me.Controls.Add(Me.txtPause)
        Me.Controls.Add(Me.lblPause)
        Me.Controls.Add(Me.txtPuls)
        Me.Controls.Add(Me.lblPuls)
        Me.Controls.Add(Me.txtForsinkelse)
        Me.Controls.Add(Me.lblForsinkelse)
        Me.Controls.Add(Me.cboNode)
        Me.Controls.Add(Me.lblNode)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.livNoder)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNodeFunktioner"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents livNoder As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblNode As System.Windows.Forms.Label
    Friend WithEvents cboNode As System.Windows.Forms.ComboBox
    Friend WithEvents lblForsinkelse As System.Windows.Forms.Label
    Friend WithEvents txtForsinkelse As System.Windows.Forms.TextBox
    Friend WithEvents lblPuls As System.Windows.Forms.Label
    Friend WithEvents txtPuls As System.Windows.Forms.TextBox
    Friend WithEvents lblPause As System.Windows.Forms.Label
    Friend WithEvents txtPause As System.Windows.Forms.TextBox
    Friend WithEvents lblUdgang As System.Windows.Forms.Label
    Friend WithEvents cboUdgang As System.Windows.Forms.ComboBox
End Class
