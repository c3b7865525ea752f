<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessagebox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessagebox))
        Me.btnKnap1 = New System.Windows.Forms.Button()
        Me.btnKnap2 = New System.Windows.Forms.Button()
        Me.lblTekst = New System.Windows.Forms.Label()
        Me.PicIkon = New System.Windows.Forms.PictureBox()
        Me.btnKnap4 = New System.Windows.Forms.Button()
        Me.btnKnap3 = New System.Windows.Forms.Button()
        Me.lblTopicId = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicIkon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnKnap1
        '
        resources.ApplyResources(Me.btnKnap1, "btnKnap1")
        Me.btnKnap1.Name = "btnKnap1"
        '
        'btnKnap2
        '
        resources.ApplyResources(Me.btnKnap2, "btnKnap2")
        Me.btnKnap2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnKnap2.Name = "btnKnap2"
        '
        'lblTekst
        '
        resources.ApplyResources(Me.lblTekst, "lblTekst")
        Me.lblTekst.Name = "lblTekst"
        '
        'PicIkon
        '
        resources.ApplyResources(Me.PicIkon, "PicIkon")
        Me.PicIkon.Name = "PicIkon"
        Me.PicIkon.TabStop = False
        '
        'btnKnap4
        '
        resources.ApplyResources(Me.btnKnap4, "btnKnap4")
        Me.btnKnap4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnKnap4.Name = "btnKnap4"
        '
        'btnKnap3
        '
        resources.ApplyResources(Me.btnKnap3, "btnKnap3")
        Me.btnKnap3.Name = "btnKnap3"
        '
        'lblTopicId
        '
        resources.ApplyResources(Me.lblTopicId, "lblTopicId")
        Me.lblTopicId.Name = "lblTopicId"
        '
        'frmMessagebox
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTopicId)
        Me.Controls.Add(Me.btnKnap4)
        Me.Controls.Add(Me.btnKnap3)
        Me.Controls.Add(Me.btnKnap2)
        Me.Controls.Add(Me.btnKnap1)
        Me.Controls.Add(Me.PicIkon)
        Me.Controls.Add(Me.lblTekst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessagebox"
        CType(Me.PicIkon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnKnap1 As Button
    Friend WithEvents btnKnap2 As Button
    Friend WithEvents lblTekst As Label
    Friend WithEvents PicIkon As PictureBox
    Friend WithEvents btnKnap4 As Button
    Friend WithEvents btnKnap3 As Button
    Friend WithEvents lblTopicId As Label
    Friend WithEvents Timer1 As Timer
End Class
