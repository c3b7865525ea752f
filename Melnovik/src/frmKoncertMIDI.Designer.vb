<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKoncertMIDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKoncertMIDI))
        Me.btnLuk = New System.Windows.Forms.Button()
        Me.btnSoeg = New System.Windows.Forms.Button()
        Me.txtImportFilnavn = New System.Windows.Forms.TextBox()
        Me.lblImportFilnavn = New System.Windows.Forms.Label()
        Me.btnSpil = New System.Windows.Forms.Button()
        Me.btnVis = New System.Windows.Forms.Button()
        Me.ProgressBarSpil = New System.Windows.Forms.ProgressBar()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.lblNu = New System.Windows.Forms.Label()
        Me.lblSlut = New System.Windows.Forms.Label()
        Me.lblDemoLyd = New System.Windows.Forms.Label()
        Me.lblKoncertStartet = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btnLuk
        '
        resources.ApplyResources(Me.btnLuk, "btnLuk")
        Me.btnLuk.Name = "btnLuk"
        '
        'btnSoeg
        '
        resources.ApplyResources(Me.btnSoeg, "btnSoeg")
        Me.btnSoeg.Name = "btnSoeg"
        Me.btnSoeg.UseVisualStyleBackColor = True
        '
        'txtImportFilnavn
        '
        resources.ApplyResources(Me.txtImportFilnavn, "txtImportFilnavn")
        Me.txtImportFilnavn.Name = "txtImportFilnavn"
        '
        'lblImportFilnavn
        '
        resources.ApplyResources(Me.lblImportFilnavn, "lblImportFilnavn")
        Me.lblImportFilnavn.Name = "lblImportFilnavn"
        '
        'btnSpil
        '
        resources.ApplyResources(Me.btnSpil, "btnSpil")
        Me.btnSpil.Name = "btnSpil"
        '
        'btnVis
        '
        resources.ApplyResources(Me.btnVis, "btnVis")
        Me.btnVis.Name = "btnVis"
        '
        'ProgressBarSpil
        '
        resources.ApplyResources(Me.ProgressBarSpil, "ProgressBarSpil")
        Me.ProgressBarSpil.Name = "ProgressBarSpil"
        '
        'lblStart
        '
        resources.ApplyResources(Me.lblStart, "lblStart")
        Me.lblStart.Name = "lblStart"
        '
        'lblNu
        '
        resources.ApplyResources(Me.lblNu, "lblNu")
        Me.lblNu.Name = "lblNu"
        '
        'lblSlut
        '
        resources.ApplyResources(Me.lblSlut, "lblSlut")
        Me.lblSlut.Name = "lblSlut"
        '
        'lblDemoLyd
        '
        resources.ApplyResources(Me.lblDemoLyd, "lblDemoLyd")
        Me.lblDemoLyd.Name = "lblDemoLyd"
        '
        'lblKoncertStartet
        '
        resources.ApplyResources(Me.lblKoncertStartet, "lblKoncertStartet")
        Me.lblKoncertStartet.Name = "lblKoncertStartet"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'frmKoncertMIDI
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDemoLyd)
        Me.Controls.Add(Me.lblKoncertStartet)
        Me.Controls.Add(Me.lblSlut)
        Me.Controls.Add(Me.lblNu)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.ProgressBarSpil)
        Me.Controls.Add(Me.btnVis)
        Me.Controls.Add(Me.btnSpil)
        Me.Controls.Add(Me.btnLuk)
        Me.Controls.Add(Me.btnSoeg)
        Me.Controls.Add(Me.txtImportFilnavn)
        Me.Controls.Add(Me.lblImportFilnavn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKoncertMIDI"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnLuk As Button
    Friend WithEvents btnSoeg As Button
    Friend WithEvents txtImportFilnavn As TextBox
    Friend WithEvents lblImportFilnavn As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents btnSpil As Button
    Friend WithEvents btnVis As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ProgressBarSpil As ProgressBar
    Friend WithEvents lblStart As Label
    Friend WithEvents lblNu As Label
    Friend WithEvents lblSlut As Label
    Friend WithEvents lblDemoLyd As Label
    Friend WithEvents lblKoncertStartet As Label
End Class
