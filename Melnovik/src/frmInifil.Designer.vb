<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInifil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInifil))
        Me.lblDatadir = New System.Windows.Forms.Label()
        Me.txtDatadir = New System.Windows.Forms.TextBox()
        Me.btnSoeg = New System.Windows.Forms.Button()
        Me.cbSubDir = New System.Windows.Forms.CheckBox()
        Me.lblCulture = New System.Windows.Forms.Label()
        Me.cboCulture = New System.Windows.Forms.ComboBox()
        Me.lblUICulture = New System.Windows.Forms.Label()
        Me.cboUICulture = New System.Windows.Forms.ComboBox()
        Me.lblPorte = New System.Windows.Forms.Label()
        Me.cboPorte = New System.Windows.Forms.ComboBox()
        Me.lblOpenHandling = New System.Windows.Forms.Label()
        Me.cboOpenHandling = New System.Windows.Forms.ComboBox()
        Me.lblVidPid = New System.Windows.Forms.Label()
        Me.txtVidPid = New System.Windows.Forms.TextBox()
        Me.lblClientID = New System.Windows.Forms.Label()
        Me.txtClientID = New System.Windows.Forms.TextBox()
        Me.lblClientKey = New System.Windows.Forms.Label()
        Me.txtClientKey = New System.Windows.Forms.TextBox()
        Me.lblEndPoint = New System.Windows.Forms.Label()
        Me.txtEndPoint = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDatadir
        '
        resources.ApplyResources(Me.lblDatadir, "lblDatadir")
        Me.lblDatadir.Name = "lblDatadir"
        '
        'txtDatadir
        '
        resources.ApplyResources(Me.txtDatadir, "txtDatadir")
        Me.txtDatadir.Name = "txtDatadir"
        '
        'btnSoeg
        '
        resources.ApplyResources(Me.btnSoeg, "btnSoeg")
        Me.btnSoeg.UseVisualStyleBackColor = True
        Me.btnSoeg.Name = "btnSoeg"
        '
        'cbSubDir
        '
        resources.ApplyResources(Me.cbSubDir, "cbSubDir")
        Me.cbSubDir.UseVisualStyleBackColor = True
        Me.cbSubDir.Name = "cbSubDir"
        '
        'lblCulture
        '
        resources.ApplyResources(Me.lblCulture, "lblCulture")
        Me.lblCulture.Name = "lblCulture"
        '
        'cboCulture
        '
        resources.ApplyResources(Me.cboCulture, "cboCulture")
        Me.cboCulture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCulture.FormattingEnabled = True
        Me.cboCulture.Name = "cboCulture"
        '
        'lblUICulture
        '
        resources.ApplyResources(Me.lblUICulture, "lblUICulture")
        Me.lblUICulture.Name = "lblUICulture"
        '
        'cboUICulture
        '
        resources.ApplyResources(Me.cboUICulture, "cboUICulture")
        Me.cboUICulture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUICulture.FormattingEnabled = True
        Me.cboUICulture.Name = "cboUICulture"
        '
        'lblPorte
        '
        resources.ApplyResources(Me.lblPorte, "lblPorte")
        Me.lblPorte.Name = "lblPorte"
        '
        'cboPorte
        '
        resources.ApplyResources(Me.cboPorte, "cboPorte")
        Me.cboPorte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPorte.FormattingEnabled = True
        Me.cboPorte.Name = "cboPorte"
        '
        'lblOpenHandling
        '
        resources.ApplyResources(Me.lblOpenHandling, "lblOpenHandling")
        Me.lblOpenHandling.Name = "lblOpenHandling"
        '
        'cboOpenHandling
        '
        resources.ApplyResources(Me.cboOpenHandling, "cboOpenHandling")
        Me.cboOpenHandling.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenHandling.FormattingEnabled = True
        Me.cboOpenHandling.Name = "cboOpenHandling"
        '
        'lblVidPid
        '
        resources.ApplyResources(Me.lblVidPid, "lblVidPid")
        Me.lblVidPid.Name = "lblVidPid"
        '
        'txtVidPid
        '
        resources.ApplyResources(Me.txtVidPid, "txtVidPid")
        Me.txtVidPid.Multiline = True
        Me.txtVidPid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVidPid.Name = "txtVidPid"
        '
        'lblClientID
        '
        resources.ApplyResources(Me.lblClientID, "lblClientID")
        Me.lblClientID.Name = "lblClientID"
        '
        'txtClientID
        '
        resources.ApplyResources(Me.txtClientID, "txtClientID")
        Me.txtClientID.Name = "txtClientID"
        '
        'lblClientKey
        '
        resources.ApplyResources(Me.lblClientKey, "lblClientKey")
        Me.lblClientKey.Name = "lblClientKey"
        '
        'txtClientKey
        '
        resources.ApplyResources(Me.txtClientKey, "txtClientKey")
        Me.txtClientKey.Name = "txtClientKey"
        '
        'lblEndPoint
        '
        resources.ApplyResources(Me.lblEndPoint, "lblEndPoint")
        Me.lblEndPoint.Name = "lblEndPoint"
        '
        'txtEndPoint
        '
        resources.ApplyResources(Me.txtEndPoint, "txtEndPoint")
        Me.txtEndPoint.Name = "txtEndPoint"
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
        'frmInifil
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblDatadir)
        Me.Controls.Add(Me.txtDatadir)
        Me.Controls.Add(Me.btnSoeg)
        Me.Controls.Add(Me.cbSubDir)
        Me.Controls.Add(Me.lblCulture)
        Me.Controls.Add(Me.cboCulture)
        Me.Controls.Add(Me.lblUICulture)
        Me.Controls.Add(Me.cboUICulture)
        Me.Controls.Add(Me.lblPorte)
        Me.Controls.Add(Me.cboPorte)
        Me.Controls.Add(Me.lblOpenHandling)
        Me.Controls.Add(Me.cboOpenHandling)
        Me.Controls.Add(Me.lblVidPid)
        Me.Controls.Add(Me.txtVidPid)
        Me.Controls.Add(Me.lblClientID)
        Me.Controls.Add(Me.txtClientID)
        Me.Controls.Add(Me.lblClientKey)
        Me.Controls.Add(Me.txtClientKey)
        Me.Controls.Add(Me.lblEndPoint)
        Me.Controls.Add(Me.txtEndPoint)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInifil"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDatadir As Label
    Friend WithEvents txtDatadir As TextBox
    Friend WithEvents btnSoeg As Button
    Friend WithEvents cbSubDir As CheckBox
    Friend WithEvents lblCulture As Label
    Friend WithEvents cboCulture As ComboBox
    Friend WithEvents lblUICulture As Label
    Friend WithEvents cboUICulture As ComboBox
    Friend WithEvents lblPorte As Label
    Friend WithEvents cboPorte As ComboBox
    Friend WithEvents lblOpenHandling As Label
    Friend WithEvents cboOpenHandling As ComboBox
    Friend WithEvents lblVidPid As Label
    Friend WithEvents txtVidPid As TextBox
    Friend WithEvents lblClientID As Label
    Friend WithEvents txtClientID As TextBox
    Friend WithEvents lblClientKey As Label
    Friend WithEvents txtClientKey As TextBox
    Friend WithEvents lblEndPoint As Label
    Friend WithEvents txtEndPoint As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
