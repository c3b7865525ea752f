<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUdgangstestIndspil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUdgangstestIndspil))
        Me.lblLydenhed = New System.Windows.Forms.Label()
        Me.lbLydenheder = New System.Windows.Forms.ListBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnLuk = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblKeyboard = New System.Windows.Forms.Label()
        Me.rtxData = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUdgang1 = New System.Windows.Forms.Label()
        Me.lblUdgang7a = New System.Windows.Forms.Label()
        Me.lblUdgang7 = New System.Windows.Forms.Label()
        Me.lblUdgang1a = New System.Windows.Forms.Label()
        Me.txtUdgang1 = New System.Windows.Forms.TextBox()
        Me.txtUdgang7 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblLydenhed
        '
        resources.ApplyResources(Me.lblLydenhed, "lblLydenhed")
        Me.lblLydenhed.Name = "lblLydenhed"
        '
        'lbLydenheder
        '
        Me.lbLydenheder.FormattingEnabled = True
        resources.ApplyResources(Me.lbLydenheder, "lbLydenheder")
        Me.lbLydenheder.Name = "lbLydenheder"
        '
        'btnStart
        '
        resources.ApplyResources(Me.btnStart, "btnStart")
        Me.btnStart.Name = "btnStart"
        '
        'btnLuk
        '
        resources.ApplyResources(Me.btnLuk, "btnLuk")
        Me.btnLuk.Name = "btnLuk"
        '
        'lblKeyboard
        '
        resources.ApplyResources(Me.lblKeyboard, "lblKeyboard")
        Me.lblKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.lblKeyboard.Name = "lblKeyboard"
        '
        'rtxData
        '
        resources.ApplyResources(Me.rtxData, "rtxData")
        Me.rtxData.Name = "rtxData"
        Me.rtxData.ReadOnly = True
        Me.rtxData.TabStop = False
        Me.rtxData.Text = My.Resources.Resources.inst1Linie4
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblUdgang1
        '
        resources.ApplyResources(Me.lblUdgang1, "lblUdgang1")
        Me.lblUdgang1.Name = "lblUdgang1"
        '
        'lblUdgang7a
        '
        resources.ApplyResources(Me.lblUdgang7a, "lblUdgang7a")
        Me.lblUdgang7a.Name = "lblUdgang7a"
        '
        'lblUdgang7
        '
        resources.ApplyResources(Me.lblUdgang7, "lblUdgang7")
        Me.lblUdgang7.Name = "lblUdgang7"
        '
        'lblUdgang1a
        '
        resources.ApplyResources(Me.lblUdgang1a, "lblUdgang1a")
        Me.lblUdgang1a.Name = "lblUdgang1a"
        '
        'txtUdgang1
        '
        resources.ApplyResources(Me.txtUdgang1, "txtUdgang1")
        Me.txtUdgang1.Name = "txtUdgang1"
        '
        'txtUdgang7
        '
        resources.ApplyResources(Me.txtUdgang7, "txtUdgang7")
        Me.txtUdgang7.Name = "txtUdgang7"
        '
        'frmUdgangstestIndspil
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUdgang7)
        Me.Controls.Add(Me.txtUdgang1)
        Me.Controls.Add(Me.lblUdgang1a)
        Me.Controls.Add(Me.lblUdgang7)
        Me.Controls.Add(Me.lblUdgang7a)
        Me.Controls.Add(Me.lblUdgang1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rtxData)
        Me.Controls.Add(Me.lblKeyboard)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnLuk)
        Me.Controls.Add(Me.lblLydenhed)
        Me.Controls.Add(Me.lbLydenheder)
        Me.KeyPreview = True
        Me.Name = "frmUdgangstestIndspil"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblLydenhed As Label
    Friend WithEvents lbLydenheder As ListBox
    Friend WithEvents btnStart As Button
    Friend WithEvents btnLuk As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblKeyboard As Label
    Friend WithEvents rtxData As RichTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblUdgang1 As Label
    Friend WithEvents lblUdgang7a As Label
    Friend WithEvents lblUdgang7 As Label
    Friend WithEvents lblUdgang1a As Label
    Friend WithEvents txtUdgang1 As TextBox
    Friend WithEvents txtUdgang7 As TextBox
End Class
