<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAFunktioner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAFunktioner))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cboUdgang1 = New System.Windows.Forms.ComboBox()
        Me.lblUdgang = New System.Windows.Forms.Label()
        Me.lblFunktioner = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtNavn = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtFunktion = New System.Windows.Forms.TextBox()
        Me.lblFunktion = New System.Windows.Forms.Label()
        Me.livFunktioner = New System.Windows.Forms.ListView()
        Me.txtForsink1 = New System.Windows.Forms.TextBox()
        Me.lblSlag1 = New System.Windows.Forms.Label()
        Me.txtPause1 = New System.Windows.Forms.TextBox()
        Me.txtPuls1 = New System.Windows.Forms.TextBox()
        Me.txtPuls2 = New System.Windows.Forms.TextBox()
        Me.txtPause2 = New System.Windows.Forms.TextBox()
        Me.lblSlag2 = New System.Windows.Forms.Label()
        Me.txtForsink2 = New System.Windows.Forms.TextBox()
        Me.txtPuls3 = New System.Windows.Forms.TextBox()
        Me.txtPause3 = New System.Windows.Forms.TextBox()
        Me.lblSlag3 = New System.Windows.Forms.Label()
        Me.txtForsink3 = New System.Windows.Forms.TextBox()
        Me.txtPuls4 = New System.Windows.Forms.TextBox()
        Me.txtPause4 = New System.Windows.Forms.TextBox()
        Me.lblSlag4 = New System.Windows.Forms.Label()
        Me.txtForsink4 = New System.Windows.Forms.TextBox()
        Me.txtPuls5 = New System.Windows.Forms.TextBox()
        Me.txtPause5 = New System.Windows.Forms.TextBox()
        Me.lblSlag5 = New System.Windows.Forms.Label()
        Me.txtForsink5 = New System.Windows.Forms.TextBox()
        Me.txtPuls6 = New System.Windows.Forms.TextBox()
        Me.txtPause6 = New System.Windows.Forms.TextBox()
        Me.lblSlag6 = New System.Windows.Forms.Label()
        Me.txtForsink6 = New System.Windows.Forms.TextBox()
        Me.txtPuls7 = New System.Windows.Forms.TextBox()
        Me.txtPause7 = New System.Windows.Forms.TextBox()
        Me.lblSlag7 = New System.Windows.Forms.Label()
        Me.txtForsink7 = New System.Windows.Forms.TextBox()
        Me.txtPuls8 = New System.Windows.Forms.TextBox()
        Me.txtPause8 = New System.Windows.Forms.TextBox()
        Me.lblSlag8 = New System.Windows.Forms.Label()
        Me.txtForsink8 = New System.Windows.Forms.TextBox()
        Me.txtPuls9 = New System.Windows.Forms.TextBox()
        Me.txtPause9 = New System.Windows.Forms.TextBox()
        Me.lblSlag9 = New System.Windows.Forms.Label()
        Me.txtForsink9 = New System.Windows.Forms.TextBox()
        Me.txtGentagelse = New System.Windows.Forms.TextBox()
        Me.lblGentagelse = New System.Windows.Forms.Label()
        Me.lblForsinkelse = New System.Windows.Forms.Label()
        Me.lblPuls = New System.Windows.Forms.Label()
        Me.lblPause = New System.Windows.Forms.Label()
        Me.lblMsek = New System.Windows.Forms.Label()
        Me.cboUdgang2 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang3 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang4 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang5 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang6 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang7 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang8 = New System.Windows.Forms.ComboBox()
        Me.cboUdgang9 = New System.Windows.Forms.ComboBox()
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
        'cboUdgang1
        '
        resources.ApplyResources(Me.cboUdgang1, "cboUdgang1")
        Me.cboUdgang1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang1.FormattingEnabled = True
        Me.cboUdgang1.Name = "cboUdgang1"
        '
        'lblUdgang
        '
        resources.ApplyResources(Me.lblUdgang, "lblUdgang")
        Me.lblUdgang.Name = "lblUdgang"
        '
        'lblFunktioner
        '
        resources.ApplyResources(Me.lblFunktioner, "lblFunktioner")
        Me.lblFunktioner.Name = "lblFunktioner"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNavn
        '
        resources.ApplyResources(Me.txtNavn, "txtNavn")
        Me.txtNavn.Name = "txtNavn"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'txtFunktion
        '
        resources.ApplyResources(Me.txtFunktion, "txtFunktion")
        Me.txtFunktion.Name = "txtFunktion"
        '
        'lblFunktion
        '
        resources.ApplyResources(Me.lblFunktion, "lblFunktion")
        Me.lblFunktion.Name = "lblFunktion"
        '
        'livFunktioner
        '
        resources.ApplyResources(Me.livFunktioner, "livFunktioner")
        Me.livFunktioner.MultiSelect = False
        Me.livFunktioner.Name = "livFunktioner"
        Me.livFunktioner.UseCompatibleStateImageBehavior = False
        Me.livFunktioner.View = System.Windows.Forms.View.Details
        '
        'txtForsink1
        '
        resources.ApplyResources(Me.txtForsink1, "txtForsink1")
        Me.txtForsink1.Name = "txtForsink1"
        '
        'lblSlag1
        '
        resources.ApplyResources(Me.lblSlag1, "lblSlag1")
        Me.lblSlag1.Name = "lblSlag1"
        '
        'txtPause1
        '
        resources.ApplyResources(Me.txtPause1, "txtPause1")
        Me.txtPause1.Name = "txtPause1"
        '
        'txtPuls1
        '
        resources.ApplyResources(Me.txtPuls1, "txtPuls1")
        Me.txtPuls1.Name = "txtPuls1"
        '
        'txtPuls2
        '
        resources.ApplyResources(Me.txtPuls2, "txtPuls2")
        Me.txtPuls2.Name = "txtPuls2"
        '
        'txtPause2
        '
        resources.ApplyResources(Me.txtPause2, "txtPause2")
        Me.txtPause2.Name = "txtPause2"
        '
        'lblSlag2
        '
        resources.ApplyResources(Me.lblSlag2, "lblSlag2")
        Me.lblSlag2.Name = "lblSlag2"
        '
        'txtForsink2
        '
        resources.ApplyResources(Me.txtForsink2, "txtForsink2")
        Me.txtForsink2.Name = "txtForsink2"
        '
        'txtPuls3
        '
        resources.ApplyResources(Me.txtPuls3, "txtPuls3")
        Me.txtPuls3.Name = "txtPuls3"
        '
        'txtPause3
        '
        resources.ApplyResources(Me.txtPause3, "txtPause3")
        Me.txtPause3.Name = "txtPause3"
        '
        'lblSlag3
        '
        resources.ApplyResources(Me.lblSlag3, "lblSlag3")
        Me.lblSlag3.Name = "lblSlag3"
        '
        'txtForsink3
        '
        resources.ApplyResources(Me.txtForsink3, "txtForsink3")
        Me.txtForsink3.Name = "txtForsink3"
        '
        'txtPuls4
        '
        resources.ApplyResources(Me.txtPuls4, "txtPuls4")
        Me.txtPuls4.Name = "txtPuls4"
        '
        'txtPause4
        '
        resources.ApplyResources(Me.txtPause4, "txtPause4")
        Me.txtPause4.Name = "txtPause4"
        '
        'lblSlag4
        '
        resources.ApplyResources(Me.lblSlag4, "lblSlag4")
        Me.lblSlag4.Name = "lblSlag4"
        '
        'txtForsink4
        '
        resources.ApplyResources(Me.txtForsink4, "txtForsink4")
        Me.txtForsink4.Name = "txtForsink4"
        '
        'txtPuls5
        '
        resources.ApplyResources(Me.txtPuls5, "txtPuls5")
        Me.txtPuls5.Name = "txtPuls5"
        '
        'txtPause5
        '
        resources.ApplyResources(Me.txtPause5, "txtPause5")
        Me.txtPause5.Name = "txtPause5"
        '
        'lblSlag5
        '
        resources.ApplyResources(Me.lblSlag5, "lblSlag5")
        Me.lblSlag5.Name = "lblSlag5"
        '
        'txtForsink5
        '
        resources.ApplyResources(Me.txtForsink5, "txtForsink5")
        Me.txtForsink5.Name = "txtForsink5"
        '
        'txtPuls6
        '
        resources.ApplyResources(Me.txtPuls6, "txtPuls6")
        Me.txtPuls6.Name = "txtPuls6"
        '
        'txtPause6
        '
        resources.ApplyResources(Me.txtPause6, "txtPause6")
        Me.txtPause6.Name = "txtPause6"
        '
        'lblSlag6
        '
        resources.ApplyResources(Me.lblSlag6, "lblSlag6")
        Me.lblSlag6.Name = "lblSlag6"
        '
        'txtForsink6
        '
        resources.ApplyResources(Me.txtForsink6, "txtForsink6")
        Me.txtForsink6.Name = "txtForsink6"
        '
        'txtPuls7
        '
        resources.ApplyResources(Me.txtPuls7, "txtPuls7")
        Me.txtPuls7.Name = "txtPuls7"
        '
        'txtPause7
        '
        resources.ApplyResources(Me.txtPause7, "txtPause7")
        Me.txtPause7.Name = "txtPause7"
        '
        'lblSlag7
        '
        resources.ApplyResources(Me.lblSlag7, "lblSlag7")
        Me.lblSlag7.Name = "lblSlag7"
        '
        'txtForsink7
        '
        resources.ApplyResources(Me.txtForsink7, "txtForsink7")
        Me.txtForsink7.Name = "txtForsink7"
        '
        'txtPuls8
        '
        resources.ApplyResources(Me.txtPuls8, "txtPuls8")
        Me.txtPuls8.Name = "txtPuls8"
        '
        'txtPause8
        '
        resources.ApplyResources(Me.txtPause8, "txtPause8")
        Me.txtPause8.Name = "txtPause8"
        '
        'lblSlag8
        '
        resources.ApplyResources(Me.lblSlag8, "lblSlag8")
        Me.lblSlag8.Name = "lblSlag8"
        '
        'txtForsink8
        '
        resources.ApplyResources(Me.txtForsink8, "txtForsink8")
        Me.txtForsink8.Name = "txtForsink8"
        '
        'txtPuls9
        '
        resources.ApplyResources(Me.txtPuls9, "txtPuls9")
        Me.txtPuls9.Name = "txtPuls9"
        '
        'txtPause9
        '
        resources.ApplyResources(Me.txtPause9, "txtPause9")
        Me.txtPause9.Name = "txtPause9"
        '
        'lblSlag9
        '
        resources.ApplyResources(Me.lblSlag9, "lblSlag9")
        Me.lblSlag9.Name = "lblSlag9"
        '
        'txtForsink9
        '
        resources.ApplyResources(Me.txtForsink9, "txtForsink9")
        Me.txtForsink9.Name = "txtForsink9"
        '
        'txtGentagelse
        '
        resources.ApplyResources(Me.txtGentagelse, "txtGentagelse")
        Me.txtGentagelse.Name = "txtGentagelse"
        '
        'lblGentagelse
        '
        resources.ApplyResources(Me.lblGentagelse, "lblGentagelse")
        Me.lblGentagelse.Name = "lblGentagelse"
        '
        'lblForsinkelse
        '
        resources.ApplyResources(Me.lblForsinkelse, "lblForsinkelse")
        Me.lblForsinkelse.Name = "lblForsinkelse"
        '
        'lblPuls
        '
        resources.ApplyResources(Me.lblPuls, "lblPuls")
        Me.lblPuls.Name = "lblPuls"
        '
        'lblPause
        '
        resources.ApplyResources(Me.lblPause, "lblPause")
        Me.lblPause.Name = "lblPause"
        '
        'lblMsek
        '
        resources.ApplyResources(Me.lblMsek, "lblMsek")
        Me.lblMsek.Name = "lblMsek"
        '
        'cboUdgang2
        '
        resources.ApplyResources(Me.cboUdgang2, "cboUdgang2")
        Me.cboUdgang2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang2.FormattingEnabled = True
        Me.cboUdgang2.Name = "cboUdgang2"
        '
        'cboUdgang3
        '
        resources.ApplyResources(Me.cboUdgang3, "cboUdgang3")
        Me.cboUdgang3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang3.FormattingEnabled = True
        Me.cboUdgang3.Name = "cboUdgang3"
        '
        'cboUdgang4
        '
        resources.ApplyResources(Me.cboUdgang4, "cboUdgang4")
        Me.cboUdgang4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang4.FormattingEnabled = True
        Me.cboUdgang4.Name = "cboUdgang4"
        '
        'cboUdgang5
        '
        resources.ApplyResources(Me.cboUdgang5, "cboUdgang5")
        Me.cboUdgang5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang5.FormattingEnabled = True
        Me.cboUdgang5.Name = "cboUdgang5"
        '
        'cboUdgang6
        '
        resources.ApplyResources(Me.cboUdgang6, "cboUdgang6")
        Me.cboUdgang6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang6.FormattingEnabled = True
        Me.cboUdgang6.Name = "cboUdgang6"
        '
        'cboUdgang7
        '
        resources.ApplyResources(Me.cboUdgang7, "cboUdgang7")
        Me.cboUdgang7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang7.FormattingEnabled = True
        Me.cboUdgang7.Name = "cboUdgang7"
        '
        'cboUdgang8
        '
        resources.ApplyResources(Me.cboUdgang8, "cboUdgang8")
        Me.cboUdgang8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang8.FormattingEnabled = True
        Me.cboUdgang8.Name = "cboUdgang8"
        '
        'cboUdgang9
        '
        resources.ApplyResources(Me.cboUdgang9, "cboUdgang9")
        Me.cboUdgang9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdgang9.FormattingEnabled = True
        Me.cboUdgang9.Name = "cboUdgang9"
        '
        'frmAFunktioner
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cboUdgang9)
        Me.Controls.Add(Me.cboUdgang8)
        Me.Controls.Add(Me.cboUdgang7)
        Me.Controls.Add(Me.cboUdgang6)
        Me.Controls.Add(Me.cboUdgang5)
        Me.Controls.Add(Me.cboUdgang4)
        Me.Controls.Add(Me.cboUdgang3)
        Me.Controls.Add(Me.cboUdgang2)
        Me.Controls.Add(Me.lblMsek)
        Me.Controls.Add(Me.lblPause)
        Me.Controls.Add(Me.lblPuls)
        Me.Controls.Add(Me.lblForsinkelse)
        Me.Controls.Add(Me.lblGentagelse)
        Me.Controls.Add(Me.txtGentagelse)
        Me.Controls.Add(Me.txtPuls9)
        Me.Controls.Add(Me.txtPause9)
        Me.Controls.Add(Me.lblSlag9)
        Me.Controls.Add(Me.txtForsink9)
        Me.Controls.Add(Me.txtPuls8)
        Me.Controls.Add(Me.txtPause8)
        Me.Controls.Add(Me.lblSlag8)
        Me.Controls.Add(Me.txtForsink8)
        Me.Controls.Add(Me.txtPuls7)
        Me.Controls.Add(Me.txtPause7)
        Me.Controls.Add(Me.lblSlag7)
        Me.Controls.Add(Me.txtForsink7)
        Me.Controls.Add(Me.txtPuls6)
        Me.Controls.Add(Me.txtPause6)
        Me.Controls.Add(Me.lblSlag6)
        Me.Controls.Add(Me.txtForsink6)
        Me.Controls.Add(Me.txtPuls5)
        Me.Controls.Add(Me.txtPause5)
        Me.Controls.Add(Me.lblSlag5)
        Me.Controls.Add(Me.txtForsink5)
        Me.Controls.Add(Me.txtPuls4)
        Me.Controls.Add(Me.txtPause4)
        Me.Controls.Add(Me.lblSlag4)
        Me.Controls.Add(Me.txtForsink4)
        Me.Controls.Add(Me.txtPuls3)
        Me.Controls.Add(Me.txtPause3)
        Me.Controls.Add(Me.lblSlag3)
        Me.Controls.Add(Me.txtForsink3)
        Me.Controls.Add(Me.txtPuls2)
        Me.Controls.Add(Me.txtPause2)
        Me.Controls.Add(Me.lblSlag2)
        Me.Controls.Add(Me.txtForsink2)
        Me.Controls.Add(Me.txtPuls1)
        Me.Controls.Add(Me.txtPause1)
        Me.Controls.Add(Me.lblSlag1)
        Me.Controls.Add(Me.txtForsink1)
        Me.Controls.Add(Me.cboUdgang1)
        Me.Controls.Add(Me.lblUdgang)
        Me.Controls.Add(Me.lblFunktioner)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNavn)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.txtFunktion)
        Me.Controls.Add(Me.lblFunktion)
        Me.Controls.Add(Me.livFunktioner)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAFunktioner"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cboUdgang1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdgang As System.Windows.Forms.Label
    Friend WithEvents lblFunktioner As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtNavn As System.Windows.Forms.TextBox
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents txtFunktion As System.Windows.Forms.TextBox
    Friend WithEvents lblFunktion As System.Windows.Forms.Label
    Friend WithEvents livFunktioner As System.Windows.Forms.ListView
    Friend WithEvents txtForsink1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag1 As System.Windows.Forms.Label
    Friend WithEvents txtPause1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag2 As System.Windows.Forms.Label
    Friend WithEvents txtForsink2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag3 As System.Windows.Forms.Label
    Friend WithEvents txtForsink3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag4 As System.Windows.Forms.Label
    Friend WithEvents txtForsink4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause5 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag5 As System.Windows.Forms.Label
    Friend WithEvents txtForsink5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause6 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag6 As System.Windows.Forms.Label
    Friend WithEvents txtForsink6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause7 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag7 As System.Windows.Forms.Label
    Friend WithEvents txtForsink7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause8 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag8 As System.Windows.Forms.Label
    Friend WithEvents txtForsink8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPuls9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPause9 As System.Windows.Forms.TextBox
    Friend WithEvents lblSlag9 As System.Windows.Forms.Label
    Friend WithEvents txtForsink9 As System.Windows.Forms.TextBox
    Friend WithEvents txtGentagelse As System.Windows.Forms.TextBox
    Friend WithEvents lblGentagelse As System.Windows.Forms.Label
    Friend WithEvents lblForsinkelse As System.Windows.Forms.Label
    Friend WithEvents lblPuls As System.Windows.Forms.Label
    Friend WithEvents lblPause As System.Windows.Forms.Label
    Friend WithEvents lblMsek As System.Windows.Forms.Label
    Friend WithEvents cboUdgang2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUdgang9 As System.Windows.Forms.ComboBox

End Class
