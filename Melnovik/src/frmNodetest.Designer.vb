<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNodetest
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNodetest))
        Me.lblNoder = New System.Windows.Forms.Label()
        Me.lbNoder = New System.Windows.Forms.ListBox()
        Me.btnSpil = New System.Windows.Forms.Button()
        Me.btnSpilAlle = New System.Windows.Forms.Button()
        Me.lblKoncertStartet = New System.Windows.Forms.Label()
        Me.btnLuk = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblNoder
        '
        resources.ApplyResources(Me.lblNoder, "lblNoder")
        Me.lblNoder.Name = "lblNoder"
        '
        'lbNoder
        '
        Me.lbNoder.FormattingEnabled = True
        resources.ApplyResources(Me.lbNoder, "lbNoder")
        Me.lbNoder.Name = "lbNoder"
        '
        'btnSpil
        '
        resources.ApplyResources(Me.btnSpil, "btnSpil")
        Me.btnSpil.Name = "btnSpil"
        '
        'btnSpilAlle
        '
        resources.ApplyResources(Me.btnSpilAlle, "btnSpilAlle")
        Me.btnSpilAlle.Name = "btnSpilAlle"
        '
        'lblKoncertStartet
        '
        resources.ApplyResources(Me.lblKoncertStartet, "lblKoncertStartet")
        Me.lblKoncertStartet.Name = "lblKoncertStartet"
        '
        'btnLuk
        '
        resources.ApplyResources(Me.btnLuk, "btnLuk")
        Me.btnLuk.Name = "btnLuk"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmNodetest
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblNoder)
        Me.Controls.Add(Me.lbNoder)
        Me.Controls.Add(Me.btnSpil)
        Me.Controls.Add(Me.btnSpilAlle)
        Me.Controls.Add(Me.lblKoncertStartet)
        Me.Controls.Add(Me.btnLuk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNodetest"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNoder As System.Windows.Forms.Label
    Friend WithEvents lbNoder As System.Windows.Forms.ListBox
    Friend WithEvents btnSpil As System.Windows.Forms.Button
    Friend WithEvents btnSpilAlle As System.Windows.Forms.Button
    Friend WithEvents lblKoncertStartet As System.Windows.Forms.Label
    Friend WithEvents btnLuk As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
