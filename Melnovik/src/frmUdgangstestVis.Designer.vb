<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUdgangstestVis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUdgangstestVis))
        Me.lblDatofra = New System.Windows.Forms.Label()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.lblDatotil = New System.Windows.Forms.Label()
        Me.txtDatoTil = New System.Windows.Forms.TextBox()
        Me.btnOpdater = New System.Windows.Forms.Button()
        Me.livFiler = New System.Windows.Forms.ListView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDatofra
        '
        resources.ApplyResources(Me.lblDatofra, "lblDatofra")
        Me.lblDatofra.Name = "lblDatofra"
        '
        'txtDatoFra
        '
        resources.ApplyResources(Me.txtDatoFra, "txtDatoFra")
        Me.txtDatoFra.Name = "txtDatoFra"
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
        'btnOpdater
        '
        resources.ApplyResources(Me.btnOpdater, "btnOpdater")
        Me.btnOpdater.Name = "btnOpdater"
        Me.btnOpdater.UseVisualStyleBackColor = True
        '
        'livFiler
        '
        resources.ApplyResources(Me.livFiler, "livFiler")
        Me.livFiler.FullRowSelect = True
        Me.livFiler.GridLines = True
        Me.livFiler.HideSelection = False
        Me.livFiler.MultiSelect = False
        Me.livFiler.Name = "livFiler"
        Me.livFiler.UseCompatibleStateImageBehavior = False
        Me.livFiler.View = System.Windows.Forms.View.Details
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
        'frmUdgangstestVis
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.lblDatofra)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.lblDatotil)
        Me.Controls.Add(Me.txtDatoTil)
        Me.Controls.Add(Me.btnOpdater)
        Me.Controls.Add(Me.livFiler)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUdgangstestVis"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDatofra As Label
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents lblDatotil As Label
    Friend WithEvents txtDatoTil As TextBox
    Friend WithEvents btnOpdater As Button
    Friend WithEvents livFiler As ListView
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
