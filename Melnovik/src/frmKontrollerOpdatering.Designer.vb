<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKontrollerOpdatering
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKontrollerOpdatering))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblResttid = New System.Windows.Forms.Label()
        Me.btnJa = New System.Windows.Forms.Button()
        Me.btnNej = New System.Windows.Forms.Button()
        Me.lblFlereBrugere = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'lblStatus
        '
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.Name = "lblStatus"
        '
        'pbProgress
        '
        resources.ApplyResources(Me.pbProgress, "pbProgress")
        Me.pbProgress.Name = "pbProgress"
        '
        'lblProgress
        '
        resources.ApplyResources(Me.lblProgress, "lblProgress")
        Me.lblProgress.Name = "lblProgress"
        '
        'lblResttid
        '
        resources.ApplyResources(Me.lblResttid, "lblResttid")
        Me.lblResttid.Name = "lblResttid"
        '
        'btnJa
        '
        resources.ApplyResources(Me.btnJa, "btnJa")
        Me.btnJa.Name = "btnJa"
        '
        'btnNej
        '
        resources.ApplyResources(Me.btnNej, "btnNej")
        Me.btnNej.Name = "btnNej"
        '
        'lblFlereBrugere
        '
        resources.ApplyResources(Me.lblFlereBrugere, "lblFlereBrugere")
        Me.lblFlereBrugere.Name = "lblFlereBrugere"
        '
        'frmKontrollerOpdatering
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblFlereBrugere)
        Me.Controls.Add(Me.btnNej)
        Me.Controls.Add(Me.btnJa)
        Me.Controls.Add(Me.lblResttid)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKontrollerOpdatering"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblResttid As System.Windows.Forms.Label
    Friend WithEvents btnJa As System.Windows.Forms.Button
    Friend WithEvents btnNej As System.Windows.Forms.Button
    Friend WithEvents lblFlereBrugere As System.Windows.Forms.Label
End Class
