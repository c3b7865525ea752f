<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmBrugermenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBrugermenu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FilerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LukToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndstillingerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KonkreteDatoerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FasteUgeprogrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FasteDatoerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForskydeligeDatoerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForskydeligeDageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaaskedatoerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KalenderInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlokkespilRaekkefoelgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavnadrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HjaelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelnovikhjaelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OmMelnovikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblKonfig = New System.Windows.Forms.Label()
        Me.lblKonfigMappe = New System.Windows.Forms.Label()
        Me.tabKonfig = New System.Windows.Forms.TabControl()
        Me.tpIndstillinger = New System.Windows.Forms.TabPage()
        Me.rtxIndstillinger = New System.Windows.Forms.RichTextBox()
        Me.tpKalender = New System.Windows.Forms.TabPage()
        Me.rtxKalender = New System.Windows.Forms.RichTextBox()
        Me.lblSeneste = New System.Windows.Forms.Label()
        Me.btnVisUdskrift = New System.Windows.Forms.Button()
        Me.btnUdskriv = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGem = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.tabKonfig.SuspendLayout()
        Me.tpIndstillinger.SuspendLayout()
        Me.tpKalender.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilerToolStripMenuItem, Me.VisToolStripMenuItem, Me.IndstillingerToolStripMenuItem, Me.HjaelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FilerToolStripMenuItem
        '
        Me.FilerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GemToolStripMenuItem, Me.ToolStripSeparator1, Me.LukToolStripMenuItem})
        Me.FilerToolStripMenuItem.Name = "FilerToolStripMenuItem"
        resources.ApplyResources(Me.FilerToolStripMenuItem, "FilerToolStripMenuItem")
        '
        'GemToolStripMenuItem
        '
        Me.GemToolStripMenuItem.Name = "GemToolStripMenuItem"
        resources.ApplyResources(Me.GemToolStripMenuItem, "GemToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'LukToolStripMenuItem
        '
        Me.LukToolStripMenuItem.Name = "LukToolStripMenuItem"
        resources.ApplyResources(Me.LukToolStripMenuItem, "LukToolStripMenuItem")
        '
        'VisToolStripMenuItem
        '
        Me.VisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogToolStripMenuItem})
        Me.VisToolStripMenuItem.Name = "VisToolStripMenuItem"
        resources.ApplyResources(Me.VisToolStripMenuItem, "VisToolStripMenuItem")
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        resources.ApplyResources(Me.LogToolStripMenuItem, "LogToolStripMenuItem")
        '
        'IndstillingerToolStripMenuItem
        '
        Me.IndstillingerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KonkreteDatoerToolStripMenuItem, Me.FasteUgeprogrammerToolStripMenuItem, Me.FasteDatoerToolStripMenuItem, Me.ForskydeligeDatoerToolStripMenuItem, Me.ForskydeligeDageToolStripMenuItem, Me.PaaskedatoerToolStripMenuItem, Me.KalenderInfoToolStripMenuItem, Me.ToolStripSeparator2, Me.VisningToolStripMenuItem, Me.KlokkespilRaekkefoelgeToolStripMenuItem, Me.ToolStripSeparator3, Me.NavnadrToolStripMenuItem})
        Me.IndstillingerToolStripMenuItem.Name = "IndstillingerToolStripMenuItem"
        resources.ApplyResources(Me.IndstillingerToolStripMenuItem, "IndstillingerToolStripMenuItem")
        '
        'KonkreteDatoerToolStripMenuItem
        '
        Me.KonkreteDatoerToolStripMenuItem.Name = "KonkreteDatoerToolStripMenuItem"
        resources.ApplyResources(Me.KonkreteDatoerToolStripMenuItem, "KonkreteDatoerToolStripMenuItem")
        '
        'FasteUgeprogrammerToolStripMenuItem
        '
        Me.FasteUgeprogrammerToolStripMenuItem.Name = "FasteUgeprogrammerToolStripMenuItem"
        resources.ApplyResources(Me.FasteUgeprogrammerToolStripMenuItem, "FasteUgeprogrammerToolStripMenuItem")
        '
        'FasteDatoerToolStripMenuItem
        '
        Me.FasteDatoerToolStripMenuItem.Name = "FasteDatoerToolStripMenuItem"
        resources.ApplyResources(Me.FasteDatoerToolStripMenuItem, "FasteDatoerToolStripMenuItem")
        '
        'ForskydeligeDatoerToolStripMenuItem
        '
        Me.ForskydeligeDatoerToolStripMenuItem.Name = "ForskydeligeDatoerToolStripMenuItem"
        resources.ApplyResources(Me.ForskydeligeDatoerToolStripMenuItem, "ForskydeligeDatoerToolStripMenuItem")
        '
        'ForskydeligeDageToolStripMenuItem
        '
        Me.ForskydeligeDageToolStripMenuItem.Name = "ForskydeligeDageToolStripMenuItem"
        resources.ApplyResources(Me.ForskydeligeDageToolStripMenuItem, "ForskydeligeDageToolStripMenuItem")
        '
        'PaaskedatoerToolStripMenuItem
        '
        Me.PaaskedatoerToolStripMenuItem.Name = "PaaskedatoerToolStripMenuItem"
        resources.ApplyResources(Me.PaaskedatoerToolStripMenuItem, "PaaskedatoerToolStripMenuItem")
        '
        'KalenderInfoToolStripMenuItem
        '
        Me.KalenderInfoToolStripMenuItem.Name = "KalenderInfoToolStripMenuItem"
        resources.ApplyResources(Me.KalenderInfoToolStripMenuItem, "KalenderInfoToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'VisningToolStripMenuItem
        '
        Me.VisningToolStripMenuItem.Name = "VisningToolStripMenuItem"
        resources.ApplyResources(Me.VisningToolStripMenuItem, "VisningToolStripMenuItem")
        '
        'KlokkespilRaekkefoelgeToolStripMenuItem
        '
        Me.KlokkespilRaekkefoelgeToolStripMenuItem.Name = "KlokkespilRaekkefoelgeToolStripMenuItem"
        resources.ApplyResources(Me.KlokkespilRaekkefoelgeToolStripMenuItem, "KlokkespilRaekkefoelgeToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'NavnadrToolStripMenuItem
        '
        Me.NavnadrToolStripMenuItem.Name = "NavnadrToolStripMenuItem"
        resources.ApplyResources(Me.NavnadrToolStripMenuItem, "NavnadrToolStripMenuItem")
        '
        'HjaelpToolStripMenuItem
        '
        Me.HjaelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MelnovikhjaelpToolStripMenuItem, Me.ToolStripSeparator4, Me.OmMelnovikToolStripMenuItem})
        Me.HjaelpToolStripMenuItem.Name = "HjaelpToolStripMenuItem"
        resources.ApplyResources(Me.HjaelpToolStripMenuItem, "HjaelpToolStripMenuItem")
        '
        'MelnovikhjaelpToolStripMenuItem
        '
        Me.MelnovikhjaelpToolStripMenuItem.Name = "MelnovikhjaelpToolStripMenuItem"
        resources.ApplyResources(Me.MelnovikhjaelpToolStripMenuItem, "MelnovikhjaelpToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'OmMelnovikToolStripMenuItem
        '
        Me.OmMelnovikToolStripMenuItem.Name = "OmMelnovikToolStripMenuItem"
        resources.ApplyResources(Me.OmMelnovikToolStripMenuItem, "OmMelnovikToolStripMenuItem")
        '
        'lblKonfig
        '
        resources.ApplyResources(Me.lblKonfig, "lblKonfig")
        Me.lblKonfig.Name = "lblKonfig"
        '
        'lblKonfigMappe
        '
        resources.ApplyResources(Me.lblKonfigMappe, "lblKonfigMappe")
        Me.lblKonfigMappe.Name = "lblKonfigMappe"
        '
        'tabKonfig
        '
        Me.tabKonfig.Controls.Add(Me.tpIndstillinger)
        Me.tabKonfig.Controls.Add(Me.tpKalender)
        resources.ApplyResources(Me.tabKonfig, "tabKonfig")
        Me.tabKonfig.Name = "tabKonfig"
        Me.tabKonfig.SelectedIndex = 0
        '
        'tpIndstillinger
        '
        Me.tpIndstillinger.Controls.Add(Me.rtxIndstillinger)
        resources.ApplyResources(Me.tpIndstillinger, "tpIndstillinger")
        Me.tpIndstillinger.Name = "tpIndstillinger"
        Me.tpIndstillinger.UseVisualStyleBackColor = True
        '
        'rtxIndstillinger
        '
        Me.rtxIndstillinger.Dock = System.Windows.Forms.DockStyle.Fill
        resources.ApplyResources(Me.rtxIndstillinger, "rtxIndstillinger")
        Me.rtxIndstillinger.Name = "rtxIndstillinger"
        Me.rtxIndstillinger.ReadOnly = True
        Me.rtxIndstillinger.TabStop = False
        Me.rtxIndstillinger.WordWrap = False
        '
        'tpKalender
        '
        Me.tpKalender.Controls.Add(Me.rtxKalender)
        resources.ApplyResources(Me.tpKalender, "tpKalender")
        Me.tpKalender.Name = "tpKalender"
        Me.tpKalender.UseVisualStyleBackColor = True
        '
        'rtxKalender
        '
        Me.rtxKalender.Dock = System.Windows.Forms.DockStyle.Fill
        resources.ApplyResources(Me.rtxKalender, "rtxKalender")
        Me.rtxKalender.Name = "rtxKalender"
        Me.rtxKalender.ReadOnly = True
        Me.rtxKalender.TabStop = False
        Me.rtxKalender.WordWrap = False
        '
        'lblSeneste
        '
        resources.ApplyResources(Me.lblSeneste, "lblSeneste")
        Me.lblSeneste.Name = "lblSeneste"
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
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnGem, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'btnGem
        '
        resources.ApplyResources(Me.btnGem, "btnGem")
        Me.btnGem.Name = "btnGem"
        Me.btnGem.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'FrmBrugermenu
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblKonfig)
        Me.Controls.Add(Me.lblKonfigMappe)
        Me.Controls.Add(Me.tabKonfig)
        Me.Controls.Add(Me.lblSeneste)
        Me.Controls.Add(Me.btnVisUdskrift)
        Me.Controls.Add(Me.btnUdskriv)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBrugermenu"
        Me.ShowInTaskbar = False
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tabKonfig.ResumeLayout(False)
        Me.tpIndstillinger.ResumeLayout(False)
        Me.tpKalender.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FilerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents LukToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndstillingerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KonkreteDatoerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FasteUgeprogrammerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FasteDatoerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForskydeligeDatoerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForskydeligeDageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PaaskedatoerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KalenderInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents VisningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KlokkespilRaekkefoelgeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents NavnadrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HjaelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MelnovikhjaelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents OmMelnovikToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblKonfig As Label
    Friend WithEvents lblKonfigMappe As Label
    Friend WithEvents tabKonfig As TabControl
    Friend WithEvents tpIndstillinger As TabPage
    Friend WithEvents rtxIndstillinger As RichTextBox
    Friend WithEvents tpKalender As TabPage
    Friend WithEvents rtxKalender As RichTextBox
    Friend WithEvents lblSeneste As Label
    Friend WithEvents btnVisUdskrift As Button
    Friend WithEvents btnUdskriv As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnGem As Button
    Friend WithEvents OK_Button As Button
End Class
