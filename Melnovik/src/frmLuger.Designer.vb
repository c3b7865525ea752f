<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLuger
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLuger))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtLukPuls1 = New System.Windows.Forms.TextBox()
        Me.lblLukPuls1 = New System.Windows.Forms.Label()
        Me.txtVentLukEfterUdfald = New System.Windows.Forms.TextBox()
        Me.lblVentLukEfterUdfald = New System.Windows.Forms.Label()
        Me.txtAabenPuls1 = New System.Windows.Forms.TextBox()
        Me.lblAabenpuls1 = New System.Windows.Forms.Label()
        Me.lblLugetype = New System.Windows.Forms.Label()
        Me.cboLugetype = New System.Windows.Forms.ComboBox()
        Me.lblAabenLukkeType = New System.Windows.Forms.Label()
        Me.cboAabenLukkeType = New System.Windows.Forms.ComboBox()
        Me.txtAabenPuls2 = New System.Windows.Forms.TextBox()
        Me.lblAabenpuls2 = New System.Windows.Forms.Label()
        Me.txtLukPuls2 = New System.Windows.Forms.TextBox()
        Me.lblLukPuls2 = New System.Windows.Forms.Label()
        Me.txtVentAaben = New System.Windows.Forms.TextBox()
        Me.lblVentAaben = New System.Windows.Forms.Label()
        Me.txtVentLuk = New System.Windows.Forms.TextBox()
        Me.lblVentLuk = New System.Windows.Forms.Label()
        Me.cboLukLuge1Udgang = New System.Windows.Forms.ComboBox()
        Me.cboAabenLuge1Udgang = New System.Windows.Forms.ComboBox()
        Me.lblUdgang1 = New System.Windows.Forms.Label()
        Me.txtLuk = New System.Windows.Forms.TextBox()
        Me.txtAaben = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.lblAaben = New System.Windows.Forms.Label()
        Me.lblLuk = New System.Windows.Forms.Label()
        Me.cboLukLuge2Udgang = New System.Windows.Forms.ComboBox()
        Me.cboAabenLuge2Udgang = New System.Windows.Forms.ComboBox()
        Me.lblUdgang2 = New System.Windows.Forms.Label()
        Me.cboLugerFindes = New System.Windows.Forms.ComboBox()
        Me.lblLugerFindes = New System.Windows.Forms.Label()
        Me.txtVentLukEfterprogAfbrydelse = New System.Windows.Forms.TextBox()
        Me.lblVentLukEfterProgAfbrydelse = New System.Windows.Forms.Label()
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
        'txtLukPuls1
        '
        resources.ApplyResources(Me.txtLukPuls1, "txtLukPuls1")
        Me.txtLukPuls1.Name = "txtLukPuls1"
        '
        'lblLukPuls1
        '
        resources.ApplyResources(Me.lblLukPuls1, "lblLukPuls1")
        Me.lblLukPuls1.Name = "lblLukPuls1"
        '
        'txtVentLukEfterUdfald
        '
        resources.ApplyResources(Me.txtVentLukEfterUdfald, "txtVentLukEfterUdfald")
        Me.txtVentLukEfterUdfald.Name = "txtVentLukEfterUdfald"
        '
        'lblVentLukEfterUdfald
        '
        resources.ApplyResources(Me.lblVentLukEfterUdfald, "lblVentLukEfterUdfald")
        Me.lblVentLukEfterUdfald.Name = "lblVentLukEfterUdfald"
        '
        'txtAabenPuls1
        '
        resources.ApplyResources(Me.txtAabenPuls1, "txtAabenPuls1")
        Me.txtAabenPuls1.Name = "txtAabenPuls1"
        '
        'lblAabenpuls1
        '
        resources.ApplyResources(Me.lblAabenpuls1, "lblAabenpuls1")
        Me.lblAabenpuls1.Name = "lblAabenpuls1"
        '
        'lblLugetype
        '
        resources.ApplyResources(Me.lblLugetype, "lblLugetype")
        Me.lblLugetype.Name = "lblLugetype"
        '
        'cboLugetype
        '
        Me.cboLugetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLugetype.FormattingEnabled = True
        Me.cboLugetype.Items.AddRange(New Object() {resources.GetString("cboLugetype.Items"), resources.GetString("cboLugetype.Items1")})
        resources.ApplyResources(Me.cboLugetype, "cboLugetype")
        Me.cboLugetype.Name = "cboLugetype"
        '
        'lblAabenLukkeType
        '
        resources.ApplyResources(Me.lblAabenLukkeType, "lblAabenLukkeType")
        Me.lblAabenLukkeType.Name = "lblAabenLukkeType"
        '
        'cboAabenLukkeType
        '
        Me.cboAabenLukkeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAabenLukkeType.FormattingEnabled = True
        resources.ApplyResources(Me.cboAabenLukkeType, "cboAabenLukkeType")
        Me.cboAabenLukkeType.Name = "cboAabenLukkeType"
        '
        'txtAabenPuls2
        '
        resources.ApplyResources(Me.txtAabenPuls2, "txtAabenPuls2")
        Me.txtAabenPuls2.Name = "txtAabenPuls2"
        '
        'lblAabenpuls2
        '
        resources.ApplyResources(Me.lblAabenpuls2, "lblAabenpuls2")
        Me.lblAabenpuls2.Name = "lblAabenpuls2"
        '
        'txtLukPuls2
        '
        resources.ApplyResources(Me.txtLukPuls2, "txtLukPuls2")
        Me.txtLukPuls2.Name = "txtLukPuls2"
        '
        'lblLukPuls2
        '
        resources.ApplyResources(Me.lblLukPuls2, "lblLukPuls2")
        Me.lblLukPuls2.Name = "lblLukPuls2"
        '
        'txtVentAaben
        '
        resources.ApplyResources(Me.txtVentAaben, "txtVentAaben")
        Me.txtVentAaben.Name = "txtVentAaben"
        '
        'lblVentAaben
        '
        resources.ApplyResources(Me.lblVentAaben, "lblVentAaben")
        Me.lblVentAaben.Name = "lblVentAaben"
        '
        'txtVentLuk
        '
        resources.ApplyResources(Me.txtVentLuk, "txtVentLuk")
        Me.txtVentLuk.Name = "txtVentLuk"
        '
        'lblVentLuk
        '
        resources.ApplyResources(Me.lblVentLuk, "lblVentLuk")
        Me.lblVentLuk.Name = "lblVentLuk"
        '
        'cboLukLuge1Udgang
        '
        Me.cboLukLuge1Udgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLukLuge1Udgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboLukLuge1Udgang, "cboLukLuge1Udgang")
        Me.cboLukLuge1Udgang.Name = "cboLukLuge1Udgang"
        '
        'cboAabenLuge1Udgang
        '
        Me.cboAabenLuge1Udgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAabenLuge1Udgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboAabenLuge1Udgang, "cboAabenLuge1Udgang")
        Me.cboAabenLuge1Udgang.Name = "cboAabenLuge1Udgang"
        '
        'lblUdgang1
        '
        resources.ApplyResources(Me.lblUdgang1, "lblUdgang1")
        Me.lblUdgang1.Name = "lblUdgang1"
        '
        'txtLuk
        '
        resources.ApplyResources(Me.txtLuk, "txtLuk")
        Me.txtLuk.Name = "txtLuk"
        '
        'txtAaben
        '
        resources.ApplyResources(Me.txtAaben, "txtAaben")
        Me.txtAaben.Name = "txtAaben"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'lblAaben
        '
        resources.ApplyResources(Me.lblAaben, "lblAaben")
        Me.lblAaben.Name = "lblAaben"
        '
        'lblLuk
        '
        resources.ApplyResources(Me.lblLuk, "lblLuk")
        Me.lblLuk.Name = "lblLuk"
        '
        'cboLukLuge2Udgang
        '
        Me.cboLukLuge2Udgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLukLuge2Udgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboLukLuge2Udgang, "cboLukLuge2Udgang")
        Me.cboLukLuge2Udgang.Name = "cboLukLuge2Udgang"
        '
        'cboAabenLuge2Udgang
        '
        Me.cboAabenLuge2Udgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAabenLuge2Udgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboAabenLuge2Udgang, "cboAabenLuge2Udgang")
        Me.cboAabenLuge2Udgang.Name = "cboAabenLuge2Udgang"
        '
        'lblUdgang2
        '
        resources.ApplyResources(Me.lblUdgang2, "lblUdgang2")
        Me.lblUdgang2.Name = "lblUdgang2"
        '
        'cboLugerFindes
        '
        Me.cboLugerFindes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLugerFindes.FormattingEnabled = True
        resources.ApplyResources(Me.cboLugerFindes, "cboLugerFindes")
        Me.cboLugerFindes.Name = "cboLugerFindes"
        '
        'lblLugerFindes
        '
        resources.ApplyResources(Me.lblLugerFindes, "lblLugerFindes")
        Me.lblLugerFindes.Name = "lblLugerFindes"
        '
        'txtVentLukEfterprogAfbrydelse
        '
        resources.ApplyResources(Me.txtVentLukEfterprogAfbrydelse, "txtVentLukEfterprogAfbrydelse")
        Me.txtVentLukEfterprogAfbrydelse.Name = "txtVentLukEfterprogAfbrydelse"
        '
        'lblVentLukEfterProgAfbrydelse
        '
        resources.ApplyResources(Me.lblVentLukEfterProgAfbrydelse, "lblVentLukEfterProgAfbrydelse")
        Me.lblVentLukEfterProgAfbrydelse.Name = "lblVentLukEfterProgAfbrydelse"
        '
        'frmLuger
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.txtVentLukEfterprogAfbrydelse)
        Me.Controls.Add(Me.lblVentLukEfterProgAfbrydelse)
        Me.Controls.Add(Me.cboLugerFindes)
        Me.Controls.Add(Me.lblLugerFindes)
        Me.Controls.Add(Me.cboLukLuge2Udgang)
        Me.Controls.Add(Me.cboAabenLuge2Udgang)
        Me.Controls.Add(Me.lblUdgang2)
        Me.Controls.Add(Me.lblLuk)
        Me.Controls.Add(Me.lblAaben)
        Me.Controls.Add(Me.cboLukLuge1Udgang)
        Me.Controls.Add(Me.cboAabenLuge1Udgang)
        Me.Controls.Add(Me.lblUdgang1)
        Me.Controls.Add(Me.txtLuk)
        Me.Controls.Add(Me.txtAaben)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.txtVentLuk)
        Me.Controls.Add(Me.lblVentLuk)
        Me.Controls.Add(Me.txtVentAaben)
        Me.Controls.Add(Me.lblVentAaben)
        Me.Controls.Add(Me.txtLukPuls2)
        Me.Controls.Add(Me.lblLukPuls2)
        Me.Controls.Add(Me.txtAabenPuls2)
        Me.Controls.Add(Me.lblAabenpuls2)
        Me.Controls.Add(Me.lblAabenLukkeType)
        Me.Controls.Add(Me.cboAabenLukkeType)
        Me.Controls.Add(Me.lblLugetype)
        Me.Controls.Add(Me.cboLugetype)
        Me.Controls.Add(Me.txtLukPuls1)
        Me.Controls.Add(Me.lblLukPuls1)
        Me.Controls.Add(Me.txtVentLukEfterUdfald)
        Me.Controls.Add(Me.lblVentLukEfterUdfald)
        Me.Controls.Add(Me.txtAabenPuls1)
        Me.Controls.Add(Me.lblAabenpuls1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLuger"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtLukPuls1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLukPuls1 As System.Windows.Forms.Label
    Friend WithEvents txtVentLukEfterUdfald As System.Windows.Forms.TextBox
    Friend WithEvents lblVentLukEfterUdfald As System.Windows.Forms.Label
    Friend WithEvents txtAabenPuls1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAabenpuls1 As System.Windows.Forms.Label
    Friend WithEvents lblLugetype As System.Windows.Forms.Label
    Friend WithEvents cboLugetype As System.Windows.Forms.ComboBox
    Friend WithEvents lblAabenLukkeType As System.Windows.Forms.Label
    Friend WithEvents cboAabenLukkeType As System.Windows.Forms.ComboBox
    Friend WithEvents txtAabenPuls2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAabenpuls2 As System.Windows.Forms.Label
    Friend WithEvents txtLukPuls2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLukPuls2 As System.Windows.Forms.Label
    Friend WithEvents txtVentAaben As System.Windows.Forms.TextBox
    Friend WithEvents lblVentAaben As System.Windows.Forms.Label
    Friend WithEvents txtVentLuk As System.Windows.Forms.TextBox
    Friend WithEvents lblVentLuk As System.Windows.Forms.Label
    Friend WithEvents cboLukLuge1Udgang As System.Windows.Forms.ComboBox
    Friend WithEvents cboAabenLuge1Udgang As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgang1 As System.Windows.Forms.Label
    Friend WithEvents txtLuk As System.Windows.Forms.TextBox
    Friend WithEvents txtAaben As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents lblAaben As System.Windows.Forms.Label
    Friend WithEvents lblLuk As System.Windows.Forms.Label
    Friend WithEvents cboLukLuge2Udgang As System.Windows.Forms.ComboBox
    Friend WithEvents cboAabenLuge2Udgang As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgang2 As System.Windows.Forms.Label
    Friend WithEvents cboLugerFindes As System.Windows.Forms.ComboBox
    Friend WithEvents lblLugerFindes As System.Windows.Forms.Label
    Friend WithEvents txtVentLukEfterprogAfbrydelse As TextBox
    Friend WithEvents lblVentLukEfterProgAfbrydelse As Label
End Class
