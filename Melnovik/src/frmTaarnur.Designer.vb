<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTaarnur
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaarnur))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblTaarnurFindes = New System.Windows.Forms.Label()
        Me.cboTaarnurFindes = New System.Windows.Forms.ComboBox()
        Me.lblStepPuls = New System.Windows.Forms.Label()
        Me.txtStepPuls = New System.Windows.Forms.TextBox()
        Me.lblMinPause = New System.Windows.Forms.Label()
        Me.txtMinPause = New System.Windows.Forms.TextBox()
        Me.lblFrekvens = New System.Windows.Forms.Label()
        Me.cboFrekvens = New System.Windows.Forms.ComboBox()
        Me.lblMaxVent = New System.Windows.Forms.Label()
        Me.txtMaxVent = New System.Windows.Forms.TextBox()
        Me.lblDatoVisning = New System.Windows.Forms.Label()
        Me.cboDatoVisning = New System.Windows.Forms.ComboBox()
        Me.lblSekundVisning = New System.Windows.Forms.Label()
        Me.cboSekundVisning = New System.Windows.Forms.ComboBox()
        Me.lblUgedagVisning = New System.Windows.Forms.Label()
        Me.cboUgedagVisning = New System.Windows.Forms.ComboBox()
        Me.lblPulsA = New System.Windows.Forms.Label()
        Me.lblPulsB = New System.Windows.Forms.Label()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtPulsA = New System.Windows.Forms.TextBox()
        Me.txtPulsB = New System.Windows.Forms.TextBox()
        Me.lblUdgang = New System.Windows.Forms.Label()
        Me.cboPulsAUdgang = New System.Windows.Forms.ComboBox()
        Me.cboPulsBUdgang = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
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
        'lblTaarnurFindes
        '
        resources.ApplyResources(Me.lblTaarnurFindes, "lblTaarnurFindes")
        Me.lblTaarnurFindes.Name = "lblTaarnurFindes"
        '
        'cboTaarnurFindes
        '
        Me.cboTaarnurFindes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaarnurFindes.FormattingEnabled = True
        resources.ApplyResources(Me.cboTaarnurFindes, "cboTaarnurFindes")
        Me.cboTaarnurFindes.Name = "cboTaarnurFindes"
        '
        'lblStepPuls
        '
        resources.ApplyResources(Me.lblStepPuls, "lblStepPuls")
        Me.lblStepPuls.Name = "lblStepPuls"
        '
        'txtStepPuls
        '
        resources.ApplyResources(Me.txtStepPuls, "txtStepPuls")
        Me.txtStepPuls.Name = "txtStepPuls"
        '
        'lblMinPause
        '
        resources.ApplyResources(Me.lblMinPause, "lblMinPause")
        Me.lblMinPause.Name = "lblMinPause"
        '
        'txtMinPause
        '
        resources.ApplyResources(Me.txtMinPause, "txtMinPause")
        Me.txtMinPause.Name = "txtMinPause"
        '
        'lblFrekvens
        '
        resources.ApplyResources(Me.lblFrekvens, "lblFrekvens")
        Me.lblFrekvens.Name = "lblFrekvens"
        '
        'cboFrekvens
        '
        Me.cboFrekvens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFrekvens.FormattingEnabled = True
        resources.ApplyResources(Me.cboFrekvens, "cboFrekvens")
        Me.cboFrekvens.Name = "cboFrekvens"
        '
        'lblMaxVent
        '
        resources.ApplyResources(Me.lblMaxVent, "lblMaxVent")
        Me.lblMaxVent.Name = "lblMaxVent"
        '
        'txtMaxVent
        '
        resources.ApplyResources(Me.txtMaxVent, "txtMaxVent")
        Me.txtMaxVent.Name = "txtMaxVent"
        '
        'lblDatoVisning
        '
        resources.ApplyResources(Me.lblDatoVisning, "lblDatoVisning")
        Me.lblDatoVisning.Name = "lblDatoVisning"
        '
        'cboDatoVisning
        '
        Me.cboDatoVisning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatoVisning.FormattingEnabled = True
        resources.ApplyResources(Me.cboDatoVisning, "cboDatoVisning")
        Me.cboDatoVisning.Name = "cboDatoVisning"
        '
        'lblSekundVisning
        '
        resources.ApplyResources(Me.lblSekundVisning, "lblSekundVisning")
        Me.lblSekundVisning.Name = "lblSekundVisning"
        '
        'cboSekundVisning
        '
        Me.cboSekundVisning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSekundVisning.FormattingEnabled = True
        resources.ApplyResources(Me.cboSekundVisning, "cboSekundVisning")
        Me.cboSekundVisning.Name = "cboSekundVisning"
        '
        'lblUgedagVisning
        '
        resources.ApplyResources(Me.lblUgedagVisning, "lblUgedagVisning")
        Me.lblUgedagVisning.Name = "lblUgedagVisning"
        '
        'cboUgedagVisning
        '
        Me.cboUgedagVisning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUgedagVisning.FormattingEnabled = True
        resources.ApplyResources(Me.cboUgedagVisning, "cboUgedagVisning")
        Me.cboUgedagVisning.Name = "cboUgedagVisning"
        '
        'lblPulsA
        '
        resources.ApplyResources(Me.lblPulsA, "lblPulsA")
        Me.lblPulsA.Name = "lblPulsA"
        '
        'lblPulsB
        '
        resources.ApplyResources(Me.lblPulsB, "lblPulsB")
        Me.lblPulsB.Name = "lblPulsB"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'txtPulsA
        '
        resources.ApplyResources(Me.txtPulsA, "txtPulsA")
        Me.txtPulsA.Name = "txtPulsA"
        '
        'txtPulsB
        '
        resources.ApplyResources(Me.txtPulsB, "txtPulsB")
        Me.txtPulsB.Name = "txtPulsB"
        '
        'lblUdgang
        '
        resources.ApplyResources(Me.lblUdgang, "lblUdgang")
        Me.lblUdgang.Name = "lblUdgang"
        '
        'cboPulsAUdgang
        '
        Me.cboPulsAUdgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPulsAUdgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboPulsAUdgang, "cboPulsAUdgang")
        Me.cboPulsAUdgang.Name = "cboPulsAUdgang"
        '
        'cboPulsBUdgang
        '
        Me.cboPulsBUdgang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPulsBUdgang.FormattingEnabled = True
        resources.ApplyResources(Me.cboPulsBUdgang, "cboPulsBUdgang")
        Me.cboPulsBUdgang.Name = "cboPulsBUdgang"
        '
        'frmTaarnur
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cboPulsBUdgang)
        Me.Controls.Add(Me.cboPulsAUdgang)
        Me.Controls.Add(Me.lblUdgang)
        Me.Controls.Add(Me.txtPulsB)
        Me.Controls.Add(Me.txtPulsA)
        Me.Controls.Add(Me.lblNavn)
        Me.Controls.Add(Me.lblPulsB)
        Me.Controls.Add(Me.lblPulsA)
        Me.Controls.Add(Me.cboUgedagVisning)
        Me.Controls.Add(Me.lblUgedagVisning)
        Me.Controls.Add(Me.cboSekundVisning)
        Me.Controls.Add(Me.lblSekundVisning)
        Me.Controls.Add(Me.cboDatoVisning)
        Me.Controls.Add(Me.lblDatoVisning)
        Me.Controls.Add(Me.txtMaxVent)
        Me.Controls.Add(Me.lblMaxVent)
        Me.Controls.Add(Me.cboFrekvens)
        Me.Controls.Add(Me.lblFrekvens)
        Me.Controls.Add(Me.txtMinPause)
        Me.Controls.Add(Me.lblMinPause)
        Me.Controls.Add(Me.txtStepPuls)
        Me.Controls.Add(Me.lblStepPuls)
        Me.Controls.Add(Me.cboTaarnurFindes)
        Me.Controls.Add(Me.lblTaarnurFindes)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaarnur"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblTaarnurFindes As System.Windows.Forms.Label
    Friend WithEvents cboTaarnurFindes As System.Windows.Forms.ComboBox
    Friend WithEvents lblStepPuls As System.Windows.Forms.Label
    Friend WithEvents txtStepPuls As System.Windows.Forms.TextBox
    Friend WithEvents lblMinPause As System.Windows.Forms.Label
    Friend WithEvents txtMinPause As System.Windows.Forms.TextBox
    Friend WithEvents lblFrekvens As System.Windows.Forms.Label
    Friend WithEvents cboFrekvens As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxVent As System.Windows.Forms.Label
    Friend WithEvents txtMaxVent As System.Windows.Forms.TextBox
    Friend WithEvents lblDatoVisning As System.Windows.Forms.Label
    Friend WithEvents cboDatoVisning As System.Windows.Forms.ComboBox
    Friend WithEvents lblSekundVisning As System.Windows.Forms.Label
    Friend WithEvents cboSekundVisning As System.Windows.Forms.ComboBox
    Friend WithEvents lblUgedagVisning As System.Windows.Forms.Label
    Friend WithEvents cboUgedagVisning As System.Windows.Forms.ComboBox
    Friend WithEvents lblPulsA As System.Windows.Forms.Label
    Friend WithEvents lblPulsB As System.Windows.Forms.Label
    Friend WithEvents lblNavn As System.Windows.Forms.Label
    Friend WithEvents txtPulsA As System.Windows.Forms.TextBox
    Friend WithEvents txtPulsB As System.Windows.Forms.TextBox
    Friend WithEvents lblUdgang As System.Windows.Forms.Label
    Friend WithEvents cboPulsAUdgang As System.Windows.Forms.ComboBox
    Friend WithEvents cboPulsBUdgang As System.Windows.Forms.ComboBox
End Class
