<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKommende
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKommende))
        Me.btnOpdater = New System.Windows.Forms.Button()
        Me.lblDatotil = New System.Windows.Forms.Label()
        Me.txtDatoTil = New System.Windows.Forms.TextBox()
        Me.txtDatoFra = New System.Windows.Forms.TextBox()
        Me.lblDatofra = New System.Windows.Forms.Label()
        Me.lblKommende = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.rtxProgrammer = New System.Windows.Forms.RichTextBox()
        Me.btnVisUdskrift = New System.Windows.Forms.Button()
        Me.btnUdskriv = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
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
        'lblKommende
        '
        resources.ApplyResources(Me.lblKommende, "lblKommende")
        Me.lblKommende.Name = "lblKommende"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Name = "OK_Button"
        '
        'rtxProgrammer
        '
        resources.ApplyResources(Me.rtxProgrammer, "rtxProgrammer")
        Me.rtxProgrammer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rtxProgrammer.Name = "rtxProgrammer"
        Me.rtxProgrammer.ReadOnly = True
        Me.rtxProgrammer.TabStop = False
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
        'frmKommende
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK_Button
        Me.Controls.Add(Me.btnVisUdskrift)
        Me.Controls.Add(Me.btnUdskriv)
        Me.Controls.Add(Me.rtxProgrammer)
        Me.Controls.Add(Me.btnOpdater)
        Me.Controls.Add(Me.lblDatotil)
        Me.Controls.Add(Me.txtDatoTil)
        Me.Controls.Add(Me.txtDatoFra)
        Me.Controls.Add(Me.lblDatofra)
        Me.Controls.Add(Me.lblKommende)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKommende"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOpdater As Button
    Friend WithEvents lblDatotil As Label
    Friend WithEvents txtDatoTil As TextBox
    Friend WithEvents txtDatoFra As TextBox
    Friend WithEvents lblDatofra As Label
    Friend WithEvents lblKommende As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents rtxProgrammer As RichTextBox
    Friend WithEvents btnVisUdskrift As Button
    Friend WithEvents btnUdskriv As Button
End Class
