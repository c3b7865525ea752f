<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSendMail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendMail))
        Me.lblForhandler = New System.Windows.Forms.Label()
        Me.txtTil = New System.Windows.Forms.TextBox()
        Me.lblForhandlerNavn = New System.Windows.Forms.Label()
        Me.cbVedhaeft1 = New System.Windows.Forms.CheckBox()
        Me.cbVedhaeft2 = New System.Windows.Forms.CheckBox()
        Me.cbVedhaeft3 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblForhandler
        '
        resources.ApplyResources(Me.lblForhandler, "lblForhandler")
        Me.lblForhandler.Name = "lblForhandler"
        '
        'txtTil
        '
        resources.ApplyResources(Me.txtTil, "txtTil")
        Me.txtTil.ReadOnly = True
        Me.txtTil.Name = "txtTil"
        '
        'lblForhandlerNavn
        '
        resources.ApplyResources(Me.lblForhandlerNavn, "lblForhandlerNavn")
        Me.lblForhandlerNavn.Name = "lblForhandlerNavn"
        '
        'cbVedhaeft1
        '
        resources.ApplyResources(Me.cbVedhaeft1, "cbVedhaeft1")
        Me.cbVedhaeft1.UseVisualStyleBackColor = True
        Me.cbVedhaeft1.Name = "cbVedhaeft1"
        '
        'cbVedhaeft2
        '
        resources.ApplyResources(Me.cbVedhaeft2, "cbVedhaeft2")
        Me.cbVedhaeft2.UseVisualStyleBackColor = True
        Me.cbVedhaeft2.Name = "cbVedhaeft2"
        '
        'cbVedhaeft3
        '
        resources.ApplyResources(Me.cbVedhaeft3, "cbVedhaeft3")
        Me.cbVedhaeft3.UseVisualStyleBackColor = True
        Me.cbVedhaeft3.Name = "cbVedhaeft3"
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
        'frmSendMail
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblForhandler)
        Me.Controls.Add(Me.txtTil)
        Me.Controls.Add(Me.lblForhandlerNavn)
        Me.Controls.Add(Me.cbVedhaeft1)
        Me.Controls.Add(Me.cbVedhaeft2)
        Me.Controls.Add(Me.cbVedhaeft3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendMail"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblForhandler As Label
    Friend WithEvents txtTil As TextBox
    Friend WithEvents lblForhandlerNavn As Label
    Friend WithEvents cbVedhaeft1 As CheckBox
    Friend WithEvents cbVedhaeft2 As CheckBox
    Friend WithEvents cbVedhaeft3 As CheckBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
