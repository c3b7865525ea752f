<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKoncertKeyboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKoncertKeyboard))
        Me.btnSpil = New System.Windows.Forms.Button()
        Me.btnLuk = New System.Windows.Forms.Button()
        Me.lbLydenheder = New System.Windows.Forms.ListBox()
        Me.gbVisning = New System.Windows.Forms.GroupBox()
        Me.rbSpilKlokkermedVisning = New System.Windows.Forms.RadioButton()
        Me.rbSpilKlokkerUdenVisning = New System.Windows.Forms.RadioButton()
        Me.rbKunKeyboard = New System.Windows.Forms.RadioButton()
        Me.lblLydenhed = New System.Windows.Forms.Label()
        Me.lblKeyboard = New System.Windows.Forms.Label()
        Me.lblKoncertStartet = New System.Windows.Forms.Label()
        Me.lblDemoLyd = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbVisning.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSpil
        '
        resources.ApplyResources(Me.btnSpil, "btnSpil")
        Me.btnSpil.Name = "btnSpil"
        '
        'btnLuk
        '
        resources.ApplyResources(Me.btnLuk, "btnLuk")
        Me.btnLuk.Name = "btnLuk"
        '
        'lbLydenheder
        '
        Me.lbLydenheder.FormattingEnabled = True
        resources.ApplyResources(Me.lbLydenheder, "lbLydenheder")
        Me.lbLydenheder.Name = "lbLydenheder"
        '
        'gbVisning
        '
        Me.gbVisning.Controls.Add(Me.rbSpilKlokkermedVisning)
        Me.gbVisning.Controls.Add(Me.rbSpilKlokkerUdenVisning)
        Me.gbVisning.Controls.Add(Me.rbKunKeyboard)
        resources.ApplyResources(Me.gbVisning, "gbVisning")
        Me.gbVisning.Name = "gbVisning"
        Me.gbVisning.TabStop = False
        '
        'rbSpilKlokkermedVisning
        '
        resources.ApplyResources(Me.rbSpilKlokkermedVisning, "rbSpilKlokkermedVisning")
        Me.rbSpilKlokkermedVisning.Name = "rbSpilKlokkermedVisning"
        Me.rbSpilKlokkermedVisning.TabStop = True
        Me.rbSpilKlokkermedVisning.UseVisualStyleBackColor = True
        '
        'rbSpilKlokkerUdenVisning
        '
        resources.ApplyResources(Me.rbSpilKlokkerUdenVisning, "rbSpilKlokkerUdenVisning")
        Me.rbSpilKlokkerUdenVisning.Name = "rbSpilKlokkerUdenVisning"
        Me.rbSpilKlokkerUdenVisning.TabStop = True
        Me.rbSpilKlokkerUdenVisning.UseVisualStyleBackColor = True
        '
        'rbKunKeyboard
        '
        resources.ApplyResources(Me.rbKunKeyboard, "rbKunKeyboard")
        Me.rbKunKeyboard.Name = "rbKunKeyboard"
        Me.rbKunKeyboard.TabStop = True
        Me.rbKunKeyboard.UseVisualStyleBackColor = True
        '
        'lblLydenhed
        '
        resources.ApplyResources(Me.lblLydenhed, "lblLydenhed")
        Me.lblLydenhed.Name = "lblLydenhed"
        '
        'lblKeyboard
        '
        Me.lblKeyboard.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblKeyboard, "lblKeyboard")
        Me.lblKeyboard.Name = "lblKeyboard"
        '
        'lblKoncertStartet
        '
        resources.ApplyResources(Me.lblKoncertStartet, "lblKoncertStartet")
        Me.lblKoncertStartet.Name = "lblKoncertStartet"
        '
        'lblDemoLyd
        '
        resources.ApplyResources(Me.lblDemoLyd, "lblDemoLyd")
        Me.lblDemoLyd.Name = "lblDemoLyd"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'frmKoncertKeyboard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDemoLyd)
        Me.Controls.Add(Me.lblKoncertStartet)
        Me.Controls.Add(Me.lblKeyboard)
        Me.Controls.Add(Me.lblLydenhed)
        Me.Controls.Add(Me.gbVisning)
        Me.Controls.Add(Me.lbLydenheder)
        Me.Controls.Add(Me.btnSpil)
        Me.Controls.Add(Me.btnLuk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKoncertKeyboard"
        Me.ShowInTaskbar = False
        Me.gbVisning.ResumeLayout(False)
        Me.gbVisning.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSpil As Button
    Friend WithEvents btnLuk As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lbLydenheder As ListBox
    Friend WithEvents gbVisning As GroupBox
    Friend WithEvents lblLydenhed As Label
    Friend WithEvents rbSpilKlokkermedVisning As RadioButton
    Friend WithEvents rbSpilKlokkerUdenVisning As RadioButton
    Friend WithEvents rbKunKeyboard As RadioButton
    Friend WithEvents lblKeyboard As Label
    Friend WithEvents lblKoncertStartet As Label
    Friend WithEvents lblDemoLyd As Label
End Class
