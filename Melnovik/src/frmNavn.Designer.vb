<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNavn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNavn))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControlNavn = New System.Windows.Forms.TabControl()
        Me.TabPageNavn = New System.Windows.Forms.TabPage()
        Me.lblKortnavn = New System.Windows.Forms.Label()
        Me.txtKortnavn = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr6 = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr5 = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr4 = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr3 = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr2 = New System.Windows.Forms.TextBox()
        Me.txtNavnAdr1 = New System.Windows.Forms.TextBox()
        Me.lblNavnadr = New System.Windows.Forms.Label()
        Me.TabPageTlf = New System.Windows.Forms.TabPage()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtHomepage = New System.Windows.Forms.TextBox()
        Me.lblHomepage = New System.Windows.Forms.Label()
        Me.txtTlf = New System.Windows.Forms.TextBox()
        Me.lblTlf = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControlNavn.SuspendLayout()
        Me.TabPageNavn.SuspendLayout()
        Me.TabPageTlf.SuspendLayout()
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
        'TabControlNavn
        '
        Me.TabControlNavn.Controls.Add(Me.TabPageNavn)
        Me.TabControlNavn.Controls.Add(Me.TabPageTlf)
        resources.ApplyResources(Me.TabControlNavn, "TabControlNavn")
        Me.TabControlNavn.Name = "TabControlNavn"
        Me.TabControlNavn.SelectedIndex = 0
        '
        'TabPageNavn
        '
        Me.TabPageNavn.Controls.Add(Me.lblKortnavn)
        Me.TabPageNavn.Controls.Add(Me.txtKortnavn)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr6)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr5)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr4)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr3)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr2)
        Me.TabPageNavn.Controls.Add(Me.txtNavnAdr1)
        Me.TabPageNavn.Controls.Add(Me.lblNavnadr)
        resources.ApplyResources(Me.TabPageNavn, "TabPageNavn")
        Me.TabPageNavn.Name = "TabPageNavn"
        Me.TabPageNavn.UseVisualStyleBackColor = True
        '
        'lblKortnavn
        '
        resources.ApplyResources(Me.lblKortnavn, "lblKortnavn")
        Me.lblKortnavn.Name = "lblKortnavn"
        '
        'txtKortnavn
        '
        resources.ApplyResources(Me.txtKortnavn, "txtKortnavn")
        Me.txtKortnavn.Name = "txtKortnavn"
        '
        'txtNavnAdr6
        '
        resources.ApplyResources(Me.txtNavnAdr6, "txtNavnAdr6")
        Me.txtNavnAdr6.Name = "txtNavnAdr6"
        '
        'txtNavnAdr5
        '
        resources.ApplyResources(Me.txtNavnAdr5, "txtNavnAdr5")
        Me.txtNavnAdr5.Name = "txtNavnAdr5"
        '
        'txtNavnAdr4
        '
        resources.ApplyResources(Me.txtNavnAdr4, "txtNavnAdr4")
        Me.txtNavnAdr4.Name = "txtNavnAdr4"
        '
        'txtNavnAdr3
        '
        resources.ApplyResources(Me.txtNavnAdr3, "txtNavnAdr3")
        Me.txtNavnAdr3.Name = "txtNavnAdr3"
        '
        'txtNavnAdr2
        '
        resources.ApplyResources(Me.txtNavnAdr2, "txtNavnAdr2")
        Me.txtNavnAdr2.Name = "txtNavnAdr2"
        '
        'txtNavnAdr1
        '
        resources.ApplyResources(Me.txtNavnAdr1, "txtNavnAdr1")
        Me.txtNavnAdr1.Name = "txtNavnAdr1"
        '
        'lblNavnadr
        '
        resources.ApplyResources(Me.lblNavnadr, "lblNavnadr")
        Me.lblNavnadr.Name = "lblNavnadr"
        '
        'TabPageTlf
        '
        Me.TabPageTlf.Controls.Add(Me.txtFax)
        Me.TabPageTlf.Controls.Add(Me.lblFax)
        Me.TabPageTlf.Controls.Add(Me.txtEmail)
        Me.TabPageTlf.Controls.Add(Me.lblEmail)
        Me.TabPageTlf.Controls.Add(Me.txtHomepage)
        Me.TabPageTlf.Controls.Add(Me.lblHomepage)
        Me.TabPageTlf.Controls.Add(Me.txtTlf)
        Me.TabPageTlf.Controls.Add(Me.lblTlf)
        resources.ApplyResources(Me.TabPageTlf, "TabPageTlf")
        Me.TabPageTlf.Name = "TabPageTlf"
        Me.TabPageTlf.UseVisualStyleBackColor = True
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        '
        'lblFax
        '
        resources.ApplyResources(Me.lblFax, "lblFax")
        Me.lblFax.Name = "lblFax"
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.lblEmail.Name = "lblEmail"
        '
        'txtHomepage
        '
        resources.ApplyResources(Me.txtHomepage, "txtHomepage")
        Me.txtHomepage.Name = "txtHomepage"
        '
        'lblHomepage
        '
        resources.ApplyResources(Me.lblHomepage, "lblHomepage")
        Me.lblHomepage.Name = "lblHomepage"
        '
        'txtTlf
        '
        resources.ApplyResources(Me.txtTlf, "txtTlf")
        Me.txtTlf.Name = "txtTlf"
        '
        'lblTlf
        '
        resources.ApplyResources(Me.lblTlf, "lblTlf")
        Me.lblTlf.Name = "lblTlf"
        '
        'frmNavn
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.TabControlNavn)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNavn"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControlNavn.ResumeLayout(False)
        Me.TabPageNavn.ResumeLayout(False)
        Me.TabPageNavn.PerformLayout()
        Me.TabPageTlf.ResumeLayout(False)
        Me.TabPageTlf.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabControlNavn As System.Windows.Forms.TabControl
    Friend WithEvents TabPageNavn As System.Windows.Forms.TabPage
    Friend WithEvents TabPageTlf As System.Windows.Forms.TabPage
    Friend WithEvents txtNavnAdr6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNavnAdr5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNavnAdr4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNavnAdr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNavnAdr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNavnAdr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblNavnadr As System.Windows.Forms.Label
    Friend WithEvents lblKortnavn As System.Windows.Forms.Label
    Friend WithEvents txtKortnavn As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtHomepage As System.Windows.Forms.TextBox
    Friend WithEvents lblHomepage As System.Windows.Forms.Label
    Friend WithEvents txtTlf As System.Windows.Forms.TextBox
    Friend WithEvents lblTlf As System.Windows.Forms.Label

End Class
