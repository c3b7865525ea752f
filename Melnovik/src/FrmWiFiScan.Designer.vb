<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWiFiScan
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
        Me.IPaddresses = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'IPaddresses
        '
        Me.IPaddresses.Location = New System.Drawing.Point(68, 112)
        Me.IPaddresses.Multiline = True
        Me.IPaddresses.Name = "IPaddresses"
        Me.IPaddresses.Size = New System.Drawing.Size(360, 248)
        Me.IPaddresses.TabIndex = 0
        '
        'FrmWiFiScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 450)
        Me.Controls.Add(Me.IPaddresses)
        Me.Name = "FrmWiFiScan"
        Me.Text = "FrmWiFiScan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IPaddresses As TextBox
End Class
