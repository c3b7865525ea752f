<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatus))
        Me.lblDP2000 = New System.Windows.Forms.Label()
        Me.rtxStatus = New System.Windows.Forms.RichTextBox()
        Me.btnKontrol = New System.Windows.Forms.Button()
        Me.btnSingledays = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDP2000
        '
        resources.ApplyResources(Me.lblDP2000, "lblDP2000")
        Me.lblDP2000.Name = "lblDP2000"
        '
        'rtxStatus
        '
        resources.ApplyResources(Me.rtxStatus, "rtxStatus")
        Me.rtxStatus.Name = "rtxStatus"
        Me.rtxStatus.ReadOnly = True
        Me.rtxStatus.TabStop = False
        '
        'btnKontrol
        '
        resources.ApplyResources(Me.btnKontrol, "btnKontrol")
        Me.btnKontrol.Name = "btnKontrol"
        Me.btnKontrol.UseVisualStyleBackColor = True
        '
        'btnSingledays
        '
        resources.ApplyResources(Me.btnSingledays, "btnSingledays")
        Me.btnSingledays.Name = "btnSingledays"
        Me.btnSingledays.UseVisualStyleBackColor = True
        '
        'frmStatus
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDP2000)
        Me.Controls.Add(Me.rtxStatus)
        Me.Controls.Add(Me.btnKontrol)
        Me.Controls.Add(Me.btnSingledays)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmStatus"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDP2000 As Label
    Friend WithEvents rtxStatus As RichTextBox
    Friend WithEvents btnKontrol As Button
    Friend WithEvents btnSingledays As Button
End Class
