<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVedligehold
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVedligehold))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbKonfig = New System.Windows.Forms.CheckBox()
        Me.cbDP2000log = New System.Windows.Forms.CheckBox()
        Me.cbUdgangstest = New System.Windows.Forms.CheckBox()
        Me.lblDatoFra = New System.Windows.Forms.Label()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cbKonfig
        '
        resources.ApplyResources(Me.cbKonfig, "cbKonfig")
        Me.cbKonfig.Name = "cbKonfig"
        Me.cbKonfig.UseVisualStyleBackColor = True
        '
        'cbDP2000log
        '
        resources.ApplyResources(Me.cbDP2000log, "cbDP2000log")
        Me.cbDP2000log.Name = "cbDP2000log"
        Me.cbDP2000log.UseVisualStyleBackColor = True
        '
        'cbUdgangstest
        '
        resources.ApplyResources(Me.cbUdgangstest, "cbUdgangstest")
        Me.cbUdgangstest.Name = "cbUdgangstest"
        Me.cbUdgangstest.UseVisualStyleBackColor = True
        '
        'lblDatoFra
        '
        resources.ApplyResources(Me.lblDatoFra, "lblDatoFra")
        Me.lblDatoFra.Name = "lblDatoFra"
        '
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'frmVedligehold
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbKonfig)
        Me.Controls.Add(Me.cbDP2000log)
        Me.Controls.Add(Me.cbUdgangstest)
        Me.Controls.Add(Me.lblDatoFra)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVedligehold"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents cbKonfig As CheckBox
    Friend WithEvents cbDP2000log As CheckBox
    Friend WithEvents cbUdgangstest As CheckBox
    Friend WithEvents lblDatoFra As Label
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
