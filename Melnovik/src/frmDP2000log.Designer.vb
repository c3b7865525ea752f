<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDP2000Log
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDP2000Log))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.livFiler = New System.Windows.Forms.ListView()
        Me.btnOpdater = New System.Windows.Forms.Button()
        Me.lblDatotil = New System.Windows.Forms.Label()
        Me.txtDatoTil = New System.Windows.Forms.TextBox()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.lblDatofra = New System.Windows.Forms.Label()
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
        'livFiler
        '
        resources.ApplyResources(Me.livFiler, "livFiler")
        Me.livFiler.Name = "livFiler"
        Me.livFiler.UseCompatibleStateImageBehavior = False
        Me.livFiler.View = System.Windows.Forms.View.Details
        '
        'btnOpdater
        '
        resources.ApplyResources(Me.btnOpdater, "btnOpdater")
        Me.btnOpdater.Name = "btnOpdater"
        Me.btnOpdater.UseVisualStyleBackColor = True
        '
        'lblDatotil
        '
        resources.ApplyResources(Me.lblDatotil, "lblDatotil")
        Me.lblDatotil.Name = "lblDatotil"
        '
        'txtDatoTil
        '
        resources.ApplyResources(Me.txtDatoTil, "txtDatoTil")
        Me.txtDatoTil.Name = "txtDatoTil"
        '
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
        '
        'lblDatofra
        '
        resources.ApplyResources(Me.lblDatofra, "lblDatofra")
        Me.lblDatofra.Name = "lblDatofra"
        '
        'frmDP2000Log
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.livFiler)
        Me.Controls.Add(Me.btnOpdater)
        Me.Controls.Add(Me.lblDatotil)
        Me.Controls.Add(Me.txtDatoTil)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.lblDatofra)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDP2000Log"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents livFiler As ListView
    Friend WithEvents btnOpdater As Button
    Friend WithEvents lblDatotil As Label
    Friend WithEvents txtDatoTil As TextBox
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents lblDatofra As Label
End Class
