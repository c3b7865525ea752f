<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHovedur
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHovedur))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cboIndstilling = New System.Windows.Forms.ComboBox()
        Me.lblIndstilling = New System.Windows.Forms.Label()
        Me.cboSommertid = New System.Windows.Forms.ComboBox()
        Me.lblSommertid = New System.Windows.Forms.Label()
        Me.cboTidszone = New System.Windows.Forms.ComboBox()
        Me.lblTidszone = New System.Windows.Forms.Label()
        Me.ToolTipGPS = New System.Windows.Forms.ToolTip(Me.components)
        Me.boxRTC = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.boxRTC.SuspendLayout()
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
        'cboIndstilling
        '
        Me.cboIndstilling.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIndstilling.FormattingEnabled = True
        resources.ApplyResources(Me.cboIndstilling, "cboIndstilling")
        Me.cboIndstilling.Name = "cboIndstilling"
        '
        'lblIndstilling
        '
        resources.ApplyResources(Me.lblIndstilling, "lblIndstilling")
        Me.lblIndstilling.Name = "lblIndstilling"
        '
        'cboSommertid
        '
        Me.cboSommertid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSommertid.FormattingEnabled = True
        resources.ApplyResources(Me.cboSommertid, "cboSommertid")
        Me.cboSommertid.Name = "cboSommertid"
        '
        'lblSommertid
        '
        resources.ApplyResources(Me.lblSommertid, "lblSommertid")
        Me.lblSommertid.Name = "lblSommertid"
        '
        'cboTidszone
        '
        Me.cboTidszone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTidszone.FormattingEnabled = True
        resources.ApplyResources(Me.cboTidszone, "cboTidszone")
        Me.cboTidszone.Name = "cboTidszone"
        '
        'lblTidszone
        '
        resources.ApplyResources(Me.lblTidszone, "lblTidszone")
        Me.lblTidszone.Name = "lblTidszone"
        '
        'ToolTipGPS
        '
        Me.ToolTipGPS.AutomaticDelay = 1000
        Me.ToolTipGPS.AutoPopDelay = 5000
        Me.ToolTipGPS.InitialDelay = 1000
        Me.ToolTipGPS.IsBalloon = True
        Me.ToolTipGPS.ReshowDelay = 2000
        Me.ToolTipGPS.StripAmpersands = True
        Me.ToolTipGPS.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'boxRTC
        '
        Me.boxRTC.Controls.Add(Me.cboIndstilling)
        resources.ApplyResources(Me.boxRTC, "boxRTC")
        Me.boxRTC.Name = "boxRTC"
        Me.boxRTC.TabStop = False
        Me.ToolTipGPS.SetToolTip(Me.boxRTC, resources.GetString("boxRTC.ToolTip"))
        '
        'frmHovedur
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.boxRTC)
        Me.Controls.Add(Me.cboTidszone)
        Me.Controls.Add(Me.lblTidszone)
        Me.Controls.Add(Me.cboSommertid)
        Me.Controls.Add(Me.lblSommertid)
        Me.Controls.Add(Me.lblIndstilling)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHovedur"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.boxRTC.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cboIndstilling As System.Windows.Forms.ComboBox
    Friend WithEvents lblIndstilling As System.Windows.Forms.Label
    Friend WithEvents cboSommertid As System.Windows.Forms.ComboBox
    Friend WithEvents lblSommertid As System.Windows.Forms.Label
    Friend WithEvents cboTidszone As System.Windows.Forms.ComboBox
    Friend WithEvents lblTidszone As System.Windows.Forms.Label
    Friend WithEvents ToolTipGPS As System.Windows.Forms.ToolTip
    Friend WithEvents boxRTC As System.Windows.Forms.GroupBox

End Class
