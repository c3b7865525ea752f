<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKopierTilMappe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKopierTilMappe))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbKonfig = New System.Windows.Forms.CheckBox()
        Me.cbLog = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMappe = New System.Windows.Forms.TextBox()
        Me.btnSoeg = New System.Windows.Forms.Button()
        Me.cbDP2000log = New System.Windows.Forms.CheckBox()
        Me.cbBellemullog = New System.Windows.Forms.CheckBox()
        Me.cbBellcommlog = New System.Windows.Forms.CheckBox()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.lblDatoFra = New System.Windows.Forms.Label()
        Me.cbUdgangstest = New System.Windows.Forms.CheckBox()
        Me.cbSystem = New System.Windows.Forms.CheckBox()
        Me.cbRangetest = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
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
        'cbLog
        '
        resources.ApplyResources(Me.cbLog, "cbLog")
        Me.cbLog.Name = "cbLog"
        Me.cbLog.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtMappe
        '
        resources.ApplyResources(Me.txtMappe, "txtMappe")
        Me.txtMappe.Name = "txtMappe"
        '
        'btnSoeg
        '
        resources.ApplyResources(Me.btnSoeg, "btnSoeg")
        Me.btnSoeg.Name = "btnSoeg"
        Me.btnSoeg.UseVisualStyleBackColor = True
        '
        'cbDP2000log
        '
        resources.ApplyResources(Me.cbDP2000log, "cbDP2000log")
        Me.cbDP2000log.Name = "cbDP2000log"
        Me.cbDP2000log.UseVisualStyleBackColor = True
        '
        'cbBellemullog
        '
        resources.ApplyResources(Me.cbBellemullog, "cbBellemullog")
        Me.cbBellemullog.Name = "cbBellemullog"
        Me.cbBellemullog.UseVisualStyleBackColor = True
        '
        'cbBellcommlog
        '
        resources.ApplyResources(Me.cbBellcommlog, "cbBellcommlog")
        Me.cbBellcommlog.Name = "cbBellcommlog"
        Me.cbBellcommlog.UseVisualStyleBackColor = True
        '
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
        '
        'lblDatoFra
        '
        resources.ApplyResources(Me.lblDatoFra, "lblDatoFra")
        Me.lblDatoFra.Name = "lblDatoFra"
        '
        'cbUdgangstest
        '
        resources.ApplyResources(Me.cbUdgangstest, "cbUdgangstest")
        Me.cbUdgangstest.Name = "cbUdgangstest"
        Me.cbUdgangstest.UseVisualStyleBackColor = True
        '
        'cbSystem
        '
        resources.ApplyResources(Me.cbSystem, "cbSystem")
        Me.cbSystem.Name = "cbSystem"
        Me.cbSystem.UseVisualStyleBackColor = True
        '
        'cbRangetest
        '
        resources.ApplyResources(Me.cbRangetest, "cbRangetest")
        Me.cbRangetest.Name = "cbRangetest"
        Me.cbRangetest.UseVisualStyleBackColor = True
        '
        'frmKopierTilMappe
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cbSystem)
        Me.Controls.Add(Me.cbUdgangstest)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.lblDatoFra)
        Me.Controls.Add(Me.cbBellcommlog)
        Me.Controls.Add(Me.cbRangetest)
        Me.Controls.Add(Me.cbBellemullog)
        Me.Controls.Add(Me.cbDP2000log)
        Me.Controls.Add(Me.btnSoeg)
        Me.Controls.Add(Me.txtMappe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbLog)
        Me.Controls.Add(Me.cbKonfig)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKopierTilMappe"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbKonfig As System.Windows.Forms.CheckBox
    Friend WithEvents cbLog As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMappe As System.Windows.Forms.TextBox
    Friend WithEvents btnSoeg As Button
    Friend WithEvents cbDP2000log As System.Windows.Forms.CheckBox
    Friend WithEvents cbBellemullog As System.Windows.Forms.CheckBox
    Friend WithEvents cbBellcommlog As System.Windows.Forms.CheckBox
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents lblDatoFra As Label
    Friend WithEvents cbUdgangstest As CheckBox
    Friend WithEvents cbSystem As System.Windows.Forms.CheckBox
    Friend WithEvents cbRangetest As System.Windows.Forms.CheckBox

End Class
