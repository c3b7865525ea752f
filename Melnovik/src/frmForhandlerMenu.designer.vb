<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmForhandlerMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmForhandlerMenu))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.btnGem = New System.Windows.Forms.Button()
        Me.lblKonfig = New System.Windows.Forms.Label()
        Me.rtxKonfiguration = New System.Windows.Forms.RichTextBox()
        Me.lblSeneste = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FilerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LukToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelnovikdatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP2000datToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP2000RdatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelnovikiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BellCommlogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndstillingerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LugerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaarnurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeslagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RingeprogrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlokkespilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunktionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleFunktionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StyredeFunktionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlokkespilNoderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavnadrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DanDagspasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HardwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMportNrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HovedurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPAdresseToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HjælpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelnovikhjælpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OmMelnovikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUdskriv = New System.Windows.Forms.Button()
        Me.btnVisUdskrift = New System.Windows.Forms.Button()
        Me.lblKonfigMappe = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGem, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'btnGem
        '
        resources.ApplyResources(Me.btnGem, "btnGem")
        Me.btnGem.Name = "btnGem"
        Me.btnGem.UseVisualStyleBackColor = True
        '
        'lblKonfig
        '
        resources.ApplyResources(Me.lblKonfig, "lblKonfig")
        Me.lblKonfig.Name = "lblKonfig"
        '
        'rtxKonfiguration
        '
        resources.ApplyResources(Me.rtxKonfiguration, "rtxKonfiguration")
        Me.rtxKonfiguration.Name = "rtxKonfiguration"
        Me.rtxKonfiguration.ReadOnly = True
        Me.rtxKonfiguration.TabStop = False
        '
        'lblSeneste
        '
        resources.ApplyResources(Me.lblSeneste, "lblSeneste")
        Me.lblSeneste.Name = "lblSeneste"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilerToolStripMenuItem, Me.VisToolStripMenuItem, Me.IndstillingerToolStripMenuItem, Me.HjælpToolStripMenuItem})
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
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'LukToolStripMenuItem
        '
        Me.LukToolStripMenuItem.Name = "LukToolStripMenuItem"
        resources.ApplyResources(Me.LukToolStripMenuItem, "LukToolStripMenuItem")
        '
        'VisToolStripMenuItem
        '
        Me.VisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogToolStripMenuItem, Me.MelnovikdatToolStripMenuItem, Me.DP2000datToolStripMenuItem, Me.DP2000RdatToolStripMenuItem, Me.MelnovikiniToolStripMenuItem, Me.BellCommlogToolStripMenuItem})
        Me.VisToolStripMenuItem.Name = "VisToolStripMenuItem"
        resources.ApplyResources(Me.VisToolStripMenuItem, "VisToolStripMenuItem")
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        resources.ApplyResources(Me.LogToolStripMenuItem, "LogToolStripMenuItem")
        '
        'MelnovikdatToolStripMenuItem
        '
        Me.MelnovikdatToolStripMenuItem.Name = "MelnovikdatToolStripMenuItem"
        resources.ApplyResources(Me.MelnovikdatToolStripMenuItem, "MelnovikdatToolStripMenuItem")
        '
        'DP2000datToolStripMenuItem
        '
        Me.DP2000datToolStripMenuItem.Name = "DP2000datToolStripMenuItem"
        resources.ApplyResources(Me.DP2000datToolStripMenuItem, "DP2000datToolStripMenuItem")
        '
        'DP2000RdatToolStripMenuItem
        '
        Me.DP2000RdatToolStripMenuItem.Name = "DP2000RdatToolStripMenuItem"
        resources.ApplyResources(Me.DP2000RdatToolStripMenuItem, "DP2000RdatToolStripMenuItem")
        '
        'MelnovikiniToolStripMenuItem
        '
        Me.MelnovikiniToolStripMenuItem.Name = "MelnovikiniToolStripMenuItem"
        resources.ApplyResources(Me.MelnovikiniToolStripMenuItem, "MelnovikiniToolStripMenuItem")
        '
        'BellCommlogToolStripMenuItem
        '
        Me.BellCommlogToolStripMenuItem.Name = "BellCommlogToolStripMenuItem"
        resources.ApplyResources(Me.BellCommlogToolStripMenuItem, "BellCommlogToolStripMenuItem")
        '
        'IndstillingerToolStripMenuItem
        '
        Me.IndstillingerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LugerToolStripMenuItem, Me.RemoteToolStripMenuItem, Me.TaarnurToolStripMenuItem, Me.TimeslagToolStripMenuItem, Me.RingeprogrammerToolStripMenuItem, Me.KlokkespilToolStripMenuItem, Me.FunktionerToolStripMenuItem, Me.ToolStripSeparator2, Me.NavnadrToolStripMenuItem, Me.PasswordToolStripMenuItem, Me.DanDagspasswordToolStripMenuItem, Me.ToolStripSeparator3, Me.HardwareToolStripMenuItem})
        Me.IndstillingerToolStripMenuItem.Name = "IndstillingerToolStripMenuItem"
        resources.ApplyResources(Me.IndstillingerToolStripMenuItem, "IndstillingerToolStripMenuItem")
        '
        'LugerToolStripMenuItem
        '
        Me.LugerToolStripMenuItem.Name = "LugerToolStripMenuItem"
        resources.ApplyResources(Me.LugerToolStripMenuItem, "LugerToolStripMenuItem")
        '
        'RemoteToolStripMenuItem
        '
        Me.RemoteToolStripMenuItem.Name = "RemoteToolStripMenuItem"
        resources.ApplyResources(Me.RemoteToolStripMenuItem, "RemoteToolStripMenuItem")
        '
        'TaarnurToolStripMenuItem
        '
        Me.TaarnurToolStripMenuItem.Name = "TaarnurToolStripMenuItem"
        resources.ApplyResources(Me.TaarnurToolStripMenuItem, "TaarnurToolStripMenuItem")
        '
        'TimeslagToolStripMenuItem
        '
        Me.TimeslagToolStripMenuItem.Name = "TimeslagToolStripMenuItem"
        resources.ApplyResources(Me.TimeslagToolStripMenuItem, "TimeslagToolStripMenuItem")
        '
        'RingeprogrammerToolStripMenuItem
        '
        Me.RingeprogrammerToolStripMenuItem.Name = "RingeprogrammerToolStripMenuItem"
        resources.ApplyResources(Me.RingeprogrammerToolStripMenuItem, "RingeprogrammerToolStripMenuItem")
        '
        'KlokkespilToolStripMenuItem
        '
        Me.KlokkespilToolStripMenuItem.Name = "KlokkespilToolStripMenuItem"
        resources.ApplyResources(Me.KlokkespilToolStripMenuItem, "KlokkespilToolStripMenuItem")
        '
        'FunktionerToolStripMenuItem
        '
        Me.FunktionerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleFunktionerToolStripMenuItem, Me.StyredeFunktionerToolStripMenuItem, Me.KlokkespilNoderToolStripMenuItem})
        Me.FunktionerToolStripMenuItem.Name = "FunktionerToolStripMenuItem"
        resources.ApplyResources(Me.FunktionerToolStripMenuItem, "FunktionerToolStripMenuItem")
        '
        'SimpleFunktionerToolStripMenuItem
        '
        Me.SimpleFunktionerToolStripMenuItem.Name = "SimpleFunktionerToolStripMenuItem"
        resources.ApplyResources(Me.SimpleFunktionerToolStripMenuItem, "SimpleFunktionerToolStripMenuItem")
        '
        'StyredeFunktionerToolStripMenuItem
        '
        Me.StyredeFunktionerToolStripMenuItem.Name = "StyredeFunktionerToolStripMenuItem"
        resources.ApplyResources(Me.StyredeFunktionerToolStripMenuItem, "StyredeFunktionerToolStripMenuItem")
        '
        'KlokkespilNoderToolStripMenuItem
        '
        Me.KlokkespilNoderToolStripMenuItem.Name = "KlokkespilNoderToolStripMenuItem"
        resources.ApplyResources(Me.KlokkespilNoderToolStripMenuItem, "KlokkespilNoderToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'NavnadrToolStripMenuItem
        '
        Me.NavnadrToolStripMenuItem.Name = "NavnadrToolStripMenuItem"
        resources.ApplyResources(Me.NavnadrToolStripMenuItem, "NavnadrToolStripMenuItem")
        '
        'PasswordToolStripMenuItem
        '
        Me.PasswordToolStripMenuItem.Name = "PasswordToolStripMenuItem"
        resources.ApplyResources(Me.PasswordToolStripMenuItem, "PasswordToolStripMenuItem")
        '
        'DanDagspasswordToolStripMenuItem
        '
        Me.DanDagspasswordToolStripMenuItem.Name = "DanDagspasswordToolStripMenuItem"
        resources.ApplyResources(Me.DanDagspasswordToolStripMenuItem, "DanDagspasswordToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'HardwareToolStripMenuItem
        '
        Me.HardwareToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DP2000ToolStripMenuItem, Me.UdgangeToolStripMenuItem, Me.DataToolStripMenuItem, Me.COMportToolStripMenuItem, Me.COMportNrToolStripMenuItem, Me.HovedurToolStripMenuItem, Me.IPAdresseToolToolStripMenuItem})
        Me.HardwareToolStripMenuItem.Name = "HardwareToolStripMenuItem"
        resources.ApplyResources(Me.HardwareToolStripMenuItem, "HardwareToolStripMenuItem")
        '
        'DP2000ToolStripMenuItem
        '
        Me.DP2000ToolStripMenuItem.Name = "DP2000ToolStripMenuItem"
        resources.ApplyResources(Me.DP2000ToolStripMenuItem, "DP2000ToolStripMenuItem")
        '
        'UdgangeToolStripMenuItem
        '
        Me.UdgangeToolStripMenuItem.Name = "UdgangeToolStripMenuItem"
        resources.ApplyResources(Me.UdgangeToolStripMenuItem, "UdgangeToolStripMenuItem")
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        resources.ApplyResources(Me.DataToolStripMenuItem, "DataToolStripMenuItem")
        '
        'COMportToolStripMenuItem
        '
        Me.COMportToolStripMenuItem.Name = "COMportToolStripMenuItem"
        resources.ApplyResources(Me.COMportToolStripMenuItem, "COMportToolStripMenuItem")
        '
        'COMportNrToolStripMenuItem
        '
        Me.COMportNrToolStripMenuItem.Name = "COMportNrToolStripMenuItem"
        resources.ApplyResources(Me.COMportNrToolStripMenuItem, "COMportNrToolStripMenuItem")
        '
        'HovedurToolStripMenuItem
        '
        Me.HovedurToolStripMenuItem.Name = "HovedurToolStripMenuItem"
        resources.ApplyResources(Me.HovedurToolStripMenuItem, "HovedurToolStripMenuItem")
        '
        'IPAdresseToolToolStripMenuItem
        '
        Me.IPAdresseToolToolStripMenuItem.Name = "IPAdresseToolToolStripMenuItem"
        resources.ApplyResources(Me.IPAdresseToolToolStripMenuItem, "IPAdresseToolToolStripMenuItem")
        '
        'HjælpToolStripMenuItem
        '
        Me.HjælpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MelnovikhjælpToolStripMenuItem, Me.ToolStripSeparator4, Me.OmMelnovikToolStripMenuItem})
        Me.HjælpToolStripMenuItem.Name = "HjælpToolStripMenuItem"
        resources.ApplyResources(Me.HjælpToolStripMenuItem, "HjælpToolStripMenuItem")
        '
        'MelnovikhjælpToolStripMenuItem
        '
        Me.MelnovikhjælpToolStripMenuItem.Name = "MelnovikhjælpToolStripMenuItem"
        resources.ApplyResources(Me.MelnovikhjælpToolStripMenuItem, "MelnovikhjælpToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'OmMelnovikToolStripMenuItem
        '
        Me.OmMelnovikToolStripMenuItem.Name = "OmMelnovikToolStripMenuItem"
        resources.ApplyResources(Me.OmMelnovikToolStripMenuItem, "OmMelnovikToolStripMenuItem")
        '
        'btnUdskriv
        '
        resources.ApplyResources(Me.btnUdskriv, "btnUdskriv")
        Me.btnUdskriv.Name = "btnUdskriv"
        Me.btnUdskriv.UseVisualStyleBackColor = True
        '
        'btnVisUdskrift
        '
        resources.ApplyResources(Me.btnVisUdskrift, "btnVisUdskrift")
        Me.btnVisUdskrift.Name = "btnVisUdskrift"
        Me.btnVisUdskrift.UseVisualStyleBackColor = True
        '
        'lblKonfigMappe
        '
        resources.ApplyResources(Me.lblKonfigMappe, "lblKonfigMappe")
        Me.lblKonfigMappe.Name = "lblKonfigMappe"
        '
        'frmForhandlerMenu
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblKonfigMappe)
        Me.Controls.Add(Me.btnVisUdskrift)
        Me.Controls.Add(Me.btnUdskriv)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblSeneste)
        Me.Controls.Add(Me.rtxKonfiguration)
        Me.Controls.Add(Me.lblKonfig)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmForhandlerMenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents btnGem As System.Windows.Forms.Button
    Friend WithEvents lblKonfig As System.Windows.Forms.Label
    Friend WithEvents rtxKonfiguration As System.Windows.Forms.RichTextBox
    Friend WithEvents lblSeneste As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents FilerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LukToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovikdatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DP2000datToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovikiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndstillingerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LugerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaarnurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunktionerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavnadrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HardwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HjælpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovikhjælpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OmMelnovikToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DP2000RdatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BellCommlogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DanDagspasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeslagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleFunktionerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyredeFunktionerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUdskriv As Button
    Friend WithEvents btnVisUdskrift As Button
    Friend WithEvents RingeprogrammerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgangeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents COMportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents COMportNrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HovedurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KlokkespilNoderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KlokkespilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblKonfigMappe As Label
    Friend WithEvents IPAdresseToolToolStripMenuItem As ToolStripMenuItem
End Class
