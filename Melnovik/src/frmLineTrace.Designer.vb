<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLineTrace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLineTrace))
        Me.rtxTrace = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'rtxTrace
        '
        resources.ApplyResources(Me.rtxTrace, "rtxTrace")
        Me.rtxTrace.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rtxTrace.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.rtxTrace.Name = "rtxTrace"
        Me.rtxTrace.ReadOnly = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmLineTrace
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.rtxTrace)
        Me.KeyPreview = True
        Me.Name = "frmLineTrace"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtxTrace As System.Windows.Forms.RichTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
