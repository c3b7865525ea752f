<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVisMIDI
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVisMIDI))
        Me.rtxMIDI = New System.Windows.Forms.RichTextBox()
        Me.btnVisUdskrift = New System.Windows.Forms.Button()
        Me.btnUdskriv = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtxMIDI
        '
        resources.ApplyResources(Me.rtxMIDI, "rtxMIDI")
        Me.rtxMIDI.Name = "rtxMIDI"
        Me.rtxMIDI.ReadOnly = True
        Me.rtxMIDI.WordWrap = False
        '
        'btnVisUdskrift
        '
        resources.ApplyResources(Me.btnVisUdskrift, "btnVisUdskrift")
        Me.btnVisUdskrift.Name = "btnVisUdskrift"
        Me.btnVisUdskrift.UseVisualStyleBackColor = True
        '
        'btnUdskriv
        '
        resources.ApplyResources(Me.btnUdskriv, "btnUdskriv")
        Me.btnUdskriv.Name = "btnUdskriv"
        Me.btnUdskriv.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'frmVisMIDI
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnVisUdskrift)
        Me.Controls.Add(Me.btnUdskriv)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.rtxMIDI)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmVisMIDI"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtxMIDI As RichTextBox
    Friend WithEvents btnVisUdskrift As Button
    Friend WithEvents btnUdskriv As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
End Class
