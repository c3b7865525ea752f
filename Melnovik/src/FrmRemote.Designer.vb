<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmRemote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRemote))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblRemotes = New System.Windows.Forms.Label()
        Me.livRemotes = New System.Windows.Forms.ListView()
        Me.btnDP433Tx = New System.Windows.Forms.Button()
        Me.btnSlet = New System.Windows.Forms.Button()
        Me.lblKnapper = New System.Windows.Forms.Label()
        Me.livKnapper = New System.Windows.Forms.ListView()
        Me.lblKnapnavn = New System.Windows.Forms.Label()
        Me.txtKnapnavn = New System.Windows.Forms.TextBox()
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
        'lblRemotes
        '
        resources.ApplyResources(Me.lblRemotes, "lblRemotes")
        Me.lblRemotes.Name = "lblRemotes"
        '
        'livRemotes
        '
        resources.ApplyResources(Me.livRemotes, "livRemotes")
        Me.livRemotes.HideSelection = False
        Me.livRemotes.MultiSelect = False
        Me.livRemotes.Name = "livRemotes"
        Me.livRemotes.UseCompatibleStateImageBehavior = False
        '
        'btnDP433Tx
        '
        resources.ApplyResources(Me.btnDP433Tx, "btnDP433Tx")
        Me.btnDP433Tx.Name = "btnDP433Tx"
        '
        'btnSlet
        '
        resources.ApplyResources(Me.btnSlet, "btnSlet")
        Me.btnSlet.Name = "btnSlet"
        '
        'lblKnapper
        '
        resources.ApplyResources(Me.lblKnapper, "lblKnapper")
        Me.lblKnapper.Name = "lblKnapper"
        '
        'livKnapper
        '
        resources.ApplyResources(Me.livKnapper, "livKnapper")
        Me.livKnapper.HideSelection = False
        Me.livKnapper.MultiSelect = False
        Me.livKnapper.Name = "livKnapper"
        Me.livKnapper.UseCompatibleStateImageBehavior = False
        '
        'lblKnapnavn
        '
        resources.ApplyResources(Me.lblKnapnavn, "lblKnapnavn")
        Me.lblKnapnavn.Name = "lblKnapnavn"
        '
        'txtKnapnavn
        '
        resources.ApplyResources(Me.txtKnapnavn, "txtKnapnavn")
        Me.txtKnapnavn.Name = "txtKnapnavn"
        '
        'FrmRemote
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.txtKnapnavn)
        Me.Controls.Add(Me.lblKnapnavn)
        Me.Controls.Add(Me.livKnapper)
        Me.Controls.Add(Me.lblKnapper)
        Me.Controls.Add(Me.btnSlet)
        Me.Controls.Add(Me.btnDP433Tx)
        Me.Controls.Add(Me.livRemotes)
        Me.Controls.Add(Me.lblRemotes)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRemote"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblRemotes As System.Windows.Forms.Label
    Friend WithEvents livRemotes As System.Windows.Forms.ListView
    Friend WithEvents btnDP433Tx As System.Windows.Forms.Button
    Friend WithEvents btnSlet As System.Windows.Forms.Button
    Friend WithEvents lblKnapper As System.Windows.Forms.Label
    Friend WithEvents livKnapper As System.Windows.Forms.ListView
    Friend WithEvents lblKnapnavn As System.Windows.Forms.Label
    Friend WithEvents txtKnapnavn As System.Windows.Forms.TextBox
End Class
