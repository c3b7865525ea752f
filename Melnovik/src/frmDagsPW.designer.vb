<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDagsPW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDagsPW))
        Me.btnLuk = New System.Windows.Forms.Button()
        Me.btnVis = New System.Windows.Forms.Button()
        Me.livPW = New System.Windows.Forms.ListView()
        Me.txtInstallationskode = New System.Windows.Forms.TextBox()
        Me.lblInstallationskode = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnLuk
        '
        resources.ApplyResources(Me.btnLuk, "btnLuk")
        Me.btnLuk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLuk.Name = "btnLuk"
        '
        'btnVis
        '
        resources.ApplyResources(Me.btnVis, "btnVis")
        Me.btnVis.Name = "btnVis"
        Me.btnVis.UseVisualStyleBackColor = True
        '
        'livPW
        '
        resources.ApplyResources(Me.livPW, "livPW")
        Me.livPW.MultiSelect = False
        Me.livPW.Name = "livPW"
        Me.livPW.TabStop = False
        Me.livPW.UseCompatibleStateImageBehavior = False
        Me.livPW.View = System.Windows.Forms.View.Details
        '
        'txtInstallationskode
        '
        resources.ApplyResources(Me.txtInstallationskode, "txtInstallationskode")
        Me.txtInstallationskode.Name = "txtInstallationskode"
        '
        'lblInstallationskode
        '
        resources.ApplyResources(Me.lblInstallationskode, "lblInstallationskode")
        Me.lblInstallationskode.Name = "lblInstallationskode"
        '
        'frmDagsPW
        '
        Me.AcceptButton = Me.btnVis
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnLuk
        Me.Controls.Add(Me.txtInstallationskode)
        Me.Controls.Add(Me.lblInstallationskode)
        Me.Controls.Add(Me.btnLuk)
        Me.Controls.Add(Me.btnVis)
        Me.Controls.Add(Me.livPW)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDagsPW"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLuk As Button
    Friend WithEvents btnVis As Button
    Friend WithEvents livPW As ListView
    Friend WithEvents txtInstallationskode As TextBox
    Friend WithEvents lblInstallationskode As Label
End Class
