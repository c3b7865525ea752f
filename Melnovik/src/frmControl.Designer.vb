Partial Class frmControl
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControl))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FilerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendTilDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HentFraDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HentLogFraDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TidligereVersionerAfKonfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HentIndstillingerFraMappeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilerSeparator1ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.SendIndstillingerEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierIndstillingerTilMappeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SletGamleDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilerSeparator4ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilerSeparator3ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.SystemindstillingerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlereDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilerSeparator2ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.AfslutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusvindueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisKommendeProgrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RingeprogrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlokkespilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgFasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgKlokkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgLugerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgTårnurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgHammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisDP2000LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisMelnovikdatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisDP2000datToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisDP2000RdatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisMelnovikiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisBellCommlogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisEmuleringslogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunktionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SynkroniserTårnurDp2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartSøgningAfDCFGPSTidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndstilDP2000TidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndstillingerSeparatorToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.IndsætTypeOgSerienrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartTårnurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopTårnurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SætDP2000UrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NodetestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP2000TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgangstestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgtestIndspilningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdgtestVisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForbindelseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MidlertidigComportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MålingAfSignalstyrkeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdapterKonfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisOpstartAfDP2000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmuleringslogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForbindelsestraceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AfbrydToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndstillingerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KonfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlokkekoncertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertStartUdenÅbenLugerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertStartmedÅbenLugerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertSpilFraMIDIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoncertSpilFrakeyboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HjaelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelnovikHjælpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndholdsfortegnelseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndeksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripHjaelpSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KontrollerForOpdatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KontrollerForForhandlerhjælpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripHjaelpSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblAntenne10 = New System.Windows.Forms.Label()
        Me.lblAntenne09 = New System.Windows.Forms.Label()
        Me.lblAntenne08 = New System.Windows.Forms.Label()
        Me.lblAntenne07 = New System.Windows.Forms.Label()
        Me.lblAntenne06 = New System.Windows.Forms.Label()
        Me.lblAntenne05 = New System.Windows.Forms.Label()
        Me.lblAntenne04 = New System.Windows.Forms.Label()
        Me.lblAntenne03 = New System.Windows.Forms.Label()
        Me.lblAntenne02 = New System.Windows.Forms.Label()
        Me.lblAntenne01 = New System.Windows.Forms.Label()
        Me.PicAntenne = New System.Windows.Forms.PictureBox()
        Me.lblOnline10 = New System.Windows.Forms.Label()
        Me.lblOnline09 = New System.Windows.Forms.Label()
        Me.lblOnline08 = New System.Windows.Forms.Label()
        Me.lblOnline07 = New System.Windows.Forms.Label()
        Me.lblOnline06 = New System.Windows.Forms.Label()
        Me.lblOnline05 = New System.Windows.Forms.Label()
        Me.lblOnline04 = New System.Windows.Forms.Label()
        Me.lblOnline03 = New System.Windows.Forms.Label()
        Me.lblOnline02 = New System.Windows.Forms.Label()
        Me.lblOnline01 = New System.Windows.Forms.Label()
        Me.PicPC = New System.Windows.Forms.PictureBox()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.lblNaesteStart = New System.Windows.Forms.Label()
        Me.lblNaesteProgram = New System.Windows.Forms.Label()
        Me.lblIgangStart = New System.Windows.Forms.Label()
        Me.lblIgangSlut = New System.Windows.Forms.Label()
        Me.lblIgangProgram = New System.Windows.Forms.Label()
        Me.lblNaeste = New System.Windows.Forms.Label()
        Me.lblIgang = New System.Windows.Forms.Label()
        Me.rtxStatus = New System.Windows.Forms.RichTextBox()
        Me.btnAfslut = New System.Windows.Forms.Button()
        Me.gbProgramStatus = New System.Windows.Forms.GroupBox()
        Me.btnProgramStart = New System.Windows.Forms.Button()
        Me.livProgrammer = New System.Windows.Forms.ListView()
        Me.btnProgramStop = New System.Windows.Forms.Button()
        Me.gbBloker = New System.Windows.Forms.GroupBox()
        Me.picUdgangBlokeret = New System.Windows.Forms.PictureBox()
        Me.btnUdgange = New System.Windows.Forms.Button()
        Me.PicAutomatikBlokeret = New System.Windows.Forms.PictureBox()
        Me.picTimeslagBlokeret = New System.Windows.Forms.PictureBox()
        Me.btnBlokerAutomatik = New System.Windows.Forms.Button()
        Me.btnBlokerTimeslag = New System.Windows.Forms.Button()
        Me.gbUdgangStatus = New System.Windows.Forms.GroupBox()
        Me.livUdgangStatus = New System.Windows.Forms.ListView()
        Me.lblCurrentDateTime = New System.Windows.Forms.Label()
        Me.btnStopAlt = New System.Windows.Forms.Button()
        Me.lblDemo = New System.Windows.Forms.Label()
        Me.picAltBlokeret = New System.Windows.Forms.PictureBox()
        Me.lblProgressRest = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TimerKommando = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOnline = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTid = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.lblProgressPct = New System.Windows.Forms.Label()
        Me.ToolTipControl = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PicAntenne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStatus.SuspendLayout()
        Me.gbProgramStatus.SuspendLayout()
        Me.gbBloker.SuspendLayout()
        CType(Me.picUdgangBlokeret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAutomatikBlokeret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeslagBlokeret, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUdgangStatus.SuspendLayout()
        CType(Me.picAltBlokeret, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilerToolStripMenuItem, Me.VisToolStripMenuItem, Me.FunktionerToolStripMenuItem, Me.ForbindelseToolStripMenuItem, Me.IndstillingerToolStripMenuItem, Me.KonfigurationToolStripMenuItem, Me.KlokkekoncertToolStripMenuItem, Me.HjaelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FilerToolStripMenuItem
        '
        Me.FilerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendTilDP2000ToolStripMenuItem, Me.HentFraDP2000ToolStripMenuItem, Me.HentLogFraDP2000ToolStripMenuItem, Me.TidligereVersionerAfKonfigurationToolStripMenuItem, Me.HentIndstillingerFraMappeToolStripMenuItem, Me.FilerSeparator1ToolStripMenuItem, Me.SendIndstillingerEmailToolStripMenuItem, Me.RemoteSupportToolStripMenuItem, Me.KopierIndstillingerTilMappeToolStripMenuItem, Me.SletGamleDataToolStripMenuItem, Me.FilerSeparator4ToolStripMenuItem, Me.ResetDP2000ToolStripMenuItem, Me.FilerSeparator3ToolStripMenuItem, Me.SystemindstillingerToolStripMenuItem, Me.FlereDP2000ToolStripMenuItem, Me.FilerSeparator2ToolStripMenuItem, Me.AfslutToolStripMenuItem})
        Me.FilerToolStripMenuItem.Name = "FilerToolStripMenuItem"
        resources.ApplyResources(Me.FilerToolStripMenuItem, "FilerToolStripMenuItem")
        '
        'SendTilDP2000ToolStripMenuItem
        '
        resources.ApplyResources(Me.SendTilDP2000ToolStripMenuItem, "SendTilDP2000ToolStripMenuItem")
        Me.SendTilDP2000ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SendTilDP2000ToolStripMenuItem.Name = "SendTilDP2000ToolStripMenuItem"
        '
        'HentFraDP2000ToolStripMenuItem
        '
        Me.HentFraDP2000ToolStripMenuItem.Name = "HentFraDP2000ToolStripMenuItem"
        resources.ApplyResources(Me.HentFraDP2000ToolStripMenuItem, "HentFraDP2000ToolStripMenuItem")
        '
        'HentLogFraDP2000ToolStripMenuItem
        '
        Me.HentLogFraDP2000ToolStripMenuItem.Name = "HentLogFraDP2000ToolStripMenuItem"
        resources.ApplyResources(Me.HentLogFraDP2000ToolStripMenuItem, "HentLogFraDP2000ToolStripMenuItem")
        '
        'TidligereVersionerAfKonfigurationToolStripMenuItem
        '
        Me.TidligereVersionerAfKonfigurationToolStripMenuItem.Name = "TidligereVersionerAfKonfigurationToolStripMenuItem"
        resources.ApplyResources(Me.TidligereVersionerAfKonfigurationToolStripMenuItem, "TidligereVersionerAfKonfigurationToolStripMenuItem")
        '
        'HentIndstillingerFraMappeToolStripMenuItem
        '
        Me.HentIndstillingerFraMappeToolStripMenuItem.Name = "HentIndstillingerFraMappeToolStripMenuItem"
        resources.ApplyResources(Me.HentIndstillingerFraMappeToolStripMenuItem, "HentIndstillingerFraMappeToolStripMenuItem")
        '
        'FilerSeparator1ToolStripMenuItem
        '
        Me.FilerSeparator1ToolStripMenuItem.Name = "FilerSeparator1ToolStripMenuItem"
        resources.ApplyResources(Me.FilerSeparator1ToolStripMenuItem, "FilerSeparator1ToolStripMenuItem")
        '
        'SendIndstillingerEmailToolStripMenuItem
        '
        Me.SendIndstillingerEmailToolStripMenuItem.Name = "SendIndstillingerEmailToolStripMenuItem"
        resources.ApplyResources(Me.SendIndstillingerEmailToolStripMenuItem, "SendIndstillingerEmailToolStripMenuItem")
        '
        'RemoteSupportToolStripMenuItem
        '
        Me.RemoteSupportToolStripMenuItem.Name = "RemoteSupportToolStripMenuItem"
        resources.ApplyResources(Me.RemoteSupportToolStripMenuItem, "RemoteSupportToolStripMenuItem")
        '
        'KopierIndstillingerTilMappeToolStripMenuItem
        '
        Me.KopierIndstillingerTilMappeToolStripMenuItem.Name = "KopierIndstillingerTilMappeToolStripMenuItem"
        resources.ApplyResources(Me.KopierIndstillingerTilMappeToolStripMenuItem, "KopierIndstillingerTilMappeToolStripMenuItem")
        '
        'SletGamleDataToolStripMenuItem
        '
        Me.SletGamleDataToolStripMenuItem.Name = "SletGamleDataToolStripMenuItem"
        resources.ApplyResources(Me.SletGamleDataToolStripMenuItem, "SletGamleDataToolStripMenuItem")
        '
        'FilerSeparator4ToolStripMenuItem
        '
        Me.FilerSeparator4ToolStripMenuItem.Name = "FilerSeparator4ToolStripMenuItem"
        resources.ApplyResources(Me.FilerSeparator4ToolStripMenuItem, "FilerSeparator4ToolStripMenuItem")
        '
        'ResetDP2000ToolStripMenuItem
        '
        Me.ResetDP2000ToolStripMenuItem.Name = "ResetDP2000ToolStripMenuItem"
        resources.ApplyResources(Me.ResetDP2000ToolStripMenuItem, "ResetDP2000ToolStripMenuItem")
        '
        'FilerSeparator3ToolStripMenuItem
        '
        Me.FilerSeparator3ToolStripMenuItem.Name = "FilerSeparator3ToolStripMenuItem"
        resources.ApplyResources(Me.FilerSeparator3ToolStripMenuItem, "FilerSeparator3ToolStripMenuItem")
        '
        'SystemindstillingerToolStripMenuItem
        '
        Me.SystemindstillingerToolStripMenuItem.Name = "SystemindstillingerToolStripMenuItem"
        resources.ApplyResources(Me.SystemindstillingerToolStripMenuItem, "SystemindstillingerToolStripMenuItem")
        '
        'FlereDP2000ToolStripMenuItem
        '
        Me.FlereDP2000ToolStripMenuItem.Name = "FlereDP2000ToolStripMenuItem"
        resources.ApplyResources(Me.FlereDP2000ToolStripMenuItem, "FlereDP2000ToolStripMenuItem")
        '
        'FilerSeparator2ToolStripMenuItem
        '
        Me.FilerSeparator2ToolStripMenuItem.Name = "FilerSeparator2ToolStripMenuItem"
        resources.ApplyResources(Me.FilerSeparator2ToolStripMenuItem, "FilerSeparator2ToolStripMenuItem")
        '
        'AfslutToolStripMenuItem
        '
        Me.AfslutToolStripMenuItem.Name = "AfslutToolStripMenuItem"
        resources.ApplyResources(Me.AfslutToolStripMenuItem, "AfslutToolStripMenuItem")
        '
        'VisToolStripMenuItem
        '
        Me.VisToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusvindueToolStripMenuItem, Me.VisKommendeProgrammerToolStripMenuItem, Me.ToolStripSeparator1, Me.ProgrammerToolStripMenuItem, Me.UdgangeToolStripMenuItem, Me.ToolStripSeparator3, Me.VisLogToolStripMenuItem, Me.VisDP2000LogToolStripMenuItem, Me.VisMelnovikdatToolStripMenuItem, Me.VisDP2000datToolStripMenuItem, Me.VisDP2000RdatToolStripMenuItem, Me.VisMelnovikiniToolStripMenuItem, Me.VisBellCommlogToolStripMenuItem, Me.VisEmuleringslogToolStripMenuItem})
        Me.VisToolStripMenuItem.Name = "VisToolStripMenuItem"
        resources.ApplyResources(Me.VisToolStripMenuItem, "VisToolStripMenuItem")
        '
        'StatusvindueToolStripMenuItem
        '
        Me.StatusvindueToolStripMenuItem.Name = "StatusvindueToolStripMenuItem"
        resources.ApplyResources(Me.StatusvindueToolStripMenuItem, "StatusvindueToolStripMenuItem")
        '
        'VisKommendeProgrammerToolStripMenuItem
        '
        Me.VisKommendeProgrammerToolStripMenuItem.Name = "VisKommendeProgrammerToolStripMenuItem"
        resources.ApplyResources(Me.VisKommendeProgrammerToolStripMenuItem, "VisKommendeProgrammerToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ProgrammerToolStripMenuItem
        '
        Me.ProgrammerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RingeprogrammerToolStripMenuItem, Me.KlokkespilToolStripMenuItem})
        Me.ProgrammerToolStripMenuItem.Name = "ProgrammerToolStripMenuItem"
        resources.ApplyResources(Me.ProgrammerToolStripMenuItem, "ProgrammerToolStripMenuItem")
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
        'UdgangeToolStripMenuItem
        '
        Me.UdgangeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UdgFasteToolStripMenuItem, Me.UdgKlokkerToolStripMenuItem, Me.UdgLugerToolStripMenuItem, Me.UdgTårnurToolStripMenuItem, Me.UdgHammerToolStripMenuItem})
        Me.UdgangeToolStripMenuItem.Name = "UdgangeToolStripMenuItem"
        resources.ApplyResources(Me.UdgangeToolStripMenuItem, "UdgangeToolStripMenuItem")
        '
        'UdgFasteToolStripMenuItem
        '
        Me.UdgFasteToolStripMenuItem.Name = "UdgFasteToolStripMenuItem"
        resources.ApplyResources(Me.UdgFasteToolStripMenuItem, "UdgFasteToolStripMenuItem")
        '
        'UdgKlokkerToolStripMenuItem
        '
        Me.UdgKlokkerToolStripMenuItem.Name = "UdgKlokkerToolStripMenuItem"
        resources.ApplyResources(Me.UdgKlokkerToolStripMenuItem, "UdgKlokkerToolStripMenuItem")
        '
        'UdgLugerToolStripMenuItem
        '
        Me.UdgLugerToolStripMenuItem.Name = "UdgLugerToolStripMenuItem"
        resources.ApplyResources(Me.UdgLugerToolStripMenuItem, "UdgLugerToolStripMenuItem")
        '
        'UdgTårnurToolStripMenuItem
        '
        Me.UdgTårnurToolStripMenuItem.Name = "UdgTårnurToolStripMenuItem"
        resources.ApplyResources(Me.UdgTårnurToolStripMenuItem, "UdgTårnurToolStripMenuItem")
        '
        'UdgHammerToolStripMenuItem
        '
        Me.UdgHammerToolStripMenuItem.Name = "UdgHammerToolStripMenuItem"
        resources.ApplyResources(Me.UdgHammerToolStripMenuItem, "UdgHammerToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'VisLogToolStripMenuItem
        '
        Me.VisLogToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisLogToolStripMenuItem.Name = "VisLogToolStripMenuItem"
        resources.ApplyResources(Me.VisLogToolStripMenuItem, "VisLogToolStripMenuItem")
        '
        'VisDP2000LogToolStripMenuItem
        '
        Me.VisDP2000LogToolStripMenuItem.Name = "VisDP2000LogToolStripMenuItem"
        resources.ApplyResources(Me.VisDP2000LogToolStripMenuItem, "VisDP2000LogToolStripMenuItem")
        '
        'VisMelnovikdatToolStripMenuItem
        '
        Me.VisMelnovikdatToolStripMenuItem.Name = "VisMelnovikdatToolStripMenuItem"
        resources.ApplyResources(Me.VisMelnovikdatToolStripMenuItem, "VisMelnovikdatToolStripMenuItem")
        '
        'VisDP2000datToolStripMenuItem
        '
        Me.VisDP2000datToolStripMenuItem.Name = "VisDP2000datToolStripMenuItem"
        resources.ApplyResources(Me.VisDP2000datToolStripMenuItem, "VisDP2000datToolStripMenuItem")
        '
        'VisDP2000RdatToolStripMenuItem
        '
        Me.VisDP2000RdatToolStripMenuItem.Name = "VisDP2000RdatToolStripMenuItem"
        resources.ApplyResources(Me.VisDP2000RdatToolStripMenuItem, "VisDP2000RdatToolStripMenuItem")
        '
        'VisMelnovikiniToolStripMenuItem
        '
        Me.VisMelnovikiniToolStripMenuItem.Name = "VisMelnovikiniToolStripMenuItem"
        resources.ApplyResources(Me.VisMelnovikiniToolStripMenuItem, "VisMelnovikiniToolStripMenuItem")
        '
        'VisBellCommlogToolStripMenuItem
        '
        Me.VisBellCommlogToolStripMenuItem.Name = "VisBellCommlogToolStripMenuItem"
        resources.ApplyResources(Me.VisBellCommlogToolStripMenuItem, "VisBellCommlogToolStripMenuItem")
        '
        'VisEmuleringslogToolStripMenuItem
        '
        Me.VisEmuleringslogToolStripMenuItem.Name = "VisEmuleringslogToolStripMenuItem"
        resources.ApplyResources(Me.VisEmuleringslogToolStripMenuItem, "VisEmuleringslogToolStripMenuItem")
        '
        'FunktionerToolStripMenuItem
        '
        Me.FunktionerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SynkroniserTårnurDp2000ToolStripMenuItem, Me.StartSøgningAfDCFGPSTidToolStripMenuItem, Me.IndstilDP2000TidToolStripMenuItem, Me.IndstillingerSeparatorToolStripMenuItem, Me.IndsætTypeOgSerienrToolStripMenuItem, Me.TestToolStripMenuItem})
        Me.FunktionerToolStripMenuItem.Name = "FunktionerToolStripMenuItem"
        resources.ApplyResources(Me.FunktionerToolStripMenuItem, "FunktionerToolStripMenuItem")
        '
        'SynkroniserTårnurDp2000ToolStripMenuItem
        '
        Me.SynkroniserTårnurDp2000ToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SynkroniserTårnurDp2000ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SynkroniserTårnurDp2000ToolStripMenuItem.Name = "SynkroniserTårnurDp2000ToolStripMenuItem"
        resources.ApplyResources(Me.SynkroniserTårnurDp2000ToolStripMenuItem, "SynkroniserTårnurDp2000ToolStripMenuItem")
        '
        'StartSøgningAfDCFGPSTidToolStripMenuItem
        '
        Me.StartSøgningAfDCFGPSTidToolStripMenuItem.Name = "StartSøgningAfDCFGPSTidToolStripMenuItem"
        resources.ApplyResources(Me.StartSøgningAfDCFGPSTidToolStripMenuItem, "StartSøgningAfDCFGPSTidToolStripMenuItem")
        '
        'IndstilDP2000TidToolStripMenuItem
        '
        Me.IndstilDP2000TidToolStripMenuItem.Name = "IndstilDP2000TidToolStripMenuItem"
        resources.ApplyResources(Me.IndstilDP2000TidToolStripMenuItem, "IndstilDP2000TidToolStripMenuItem")
        '
        'IndstillingerSeparatorToolStripMenuItem
        '
        Me.IndstillingerSeparatorToolStripMenuItem.Name = "IndstillingerSeparatorToolStripMenuItem"
        resources.ApplyResources(Me.IndstillingerSeparatorToolStripMenuItem, "IndstillingerSeparatorToolStripMenuItem")
        '
        'IndsætTypeOgSerienrToolStripMenuItem
        '
        Me.IndsætTypeOgSerienrToolStripMenuItem.Name = "IndsætTypeOgSerienrToolStripMenuItem"
        resources.ApplyResources(Me.IndsætTypeOgSerienrToolStripMenuItem, "IndsætTypeOgSerienrToolStripMenuItem")
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartTårnurToolStripMenuItem, Me.StopTårnurToolStripMenuItem, Me.SætDP2000UrToolStripMenuItem, Me.NodetestToolStripMenuItem, Me.DP2000TestToolStripMenuItem, Me.UdgangstestToolStripMenuItem})
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        resources.ApplyResources(Me.TestToolStripMenuItem, "TestToolStripMenuItem")
        '
        'StartTårnurToolStripMenuItem
        '
        Me.StartTårnurToolStripMenuItem.Name = "StartTårnurToolStripMenuItem"
        resources.ApplyResources(Me.StartTårnurToolStripMenuItem, "StartTårnurToolStripMenuItem")
        '
        'StopTårnurToolStripMenuItem
        '
        Me.StopTårnurToolStripMenuItem.Name = "StopTårnurToolStripMenuItem"
        resources.ApplyResources(Me.StopTårnurToolStripMenuItem, "StopTårnurToolStripMenuItem")
        '
        'SætDP2000UrToolStripMenuItem
        '
        Me.SætDP2000UrToolStripMenuItem.Name = "SætDP2000UrToolStripMenuItem"
        resources.ApplyResources(Me.SætDP2000UrToolStripMenuItem, "SætDP2000UrToolStripMenuItem")
        '
        'NodetestToolStripMenuItem
        '
        Me.NodetestToolStripMenuItem.Name = "NodetestToolStripMenuItem"
        resources.ApplyResources(Me.NodetestToolStripMenuItem, "NodetestToolStripMenuItem")
        '
        'DP2000TestToolStripMenuItem
        '
        Me.DP2000TestToolStripMenuItem.Name = "DP2000TestToolStripMenuItem"
        resources.ApplyResources(Me.DP2000TestToolStripMenuItem, "DP2000TestToolStripMenuItem")
        '
        'UdgangstestToolStripMenuItem
        '
        Me.UdgangstestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UdgtestIndspilningToolStripMenuItem, Me.UdgtestVisToolStripMenuItem})
        Me.UdgangstestToolStripMenuItem.Name = "UdgangstestToolStripMenuItem"
        resources.ApplyResources(Me.UdgangstestToolStripMenuItem, "UdgangstestToolStripMenuItem")
        '
        'UdgtestIndspilningToolStripMenuItem
        '
        Me.UdgtestIndspilningToolStripMenuItem.Name = "UdgtestIndspilningToolStripMenuItem"
        resources.ApplyResources(Me.UdgtestIndspilningToolStripMenuItem, "UdgtestIndspilningToolStripMenuItem")
        '
        'UdgtestVisToolStripMenuItem
        '
        Me.UdgtestVisToolStripMenuItem.Name = "UdgtestVisToolStripMenuItem"
        resources.ApplyResources(Me.UdgtestVisToolStripMenuItem, "UdgtestVisToolStripMenuItem")
        '
        'ForbindelseToolStripMenuItem
        '
        Me.ForbindelseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.StopToolStripMenuItem, Me.ToolStripSeparator2, Me.MidlertidigComportToolStripMenuItem, Me.MålingAfSignalstyrkeToolStripMenuItem, Me.AdapterKonfigurationToolStripMenuItem, Me.VisOpstartAfDP2000ToolStripMenuItem, Me.CommLogToolStripMenuItem, Me.EmuleringslogToolStripMenuItem, Me.ForbindelsestraceToolStripMenuItem, Me.AfbrydToolStripMenuItem})
        Me.ForbindelseToolStripMenuItem.Name = "ForbindelseToolStripMenuItem"
        resources.ApplyResources(Me.ForbindelseToolStripMenuItem, "ForbindelseToolStripMenuItem")
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        resources.ApplyResources(Me.StartToolStripMenuItem, "StartToolStripMenuItem")
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        resources.ApplyResources(Me.StopToolStripMenuItem, "StopToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'MidlertidigComportToolStripMenuItem
        '
        Me.MidlertidigComportToolStripMenuItem.Name = "MidlertidigComportToolStripMenuItem"
        resources.ApplyResources(Me.MidlertidigComportToolStripMenuItem, "MidlertidigComportToolStripMenuItem")
        '
        'MålingAfSignalstyrkeToolStripMenuItem
        '
        resources.ApplyResources(Me.MålingAfSignalstyrkeToolStripMenuItem, "MålingAfSignalstyrkeToolStripMenuItem")
        Me.MålingAfSignalstyrkeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MålingAfSignalstyrkeToolStripMenuItem.Name = "MålingAfSignalstyrkeToolStripMenuItem"
        '
        'AdapterKonfigurationToolStripMenuItem
        '
        resources.ApplyResources(Me.AdapterKonfigurationToolStripMenuItem, "AdapterKonfigurationToolStripMenuItem")
        Me.AdapterKonfigurationToolStripMenuItem.ForeColor = System.Drawing.SystemColors.Control
        Me.AdapterKonfigurationToolStripMenuItem.Name = "AdapterKonfigurationToolStripMenuItem"
        '
        'VisOpstartAfDP2000ToolStripMenuItem
        '
        Me.VisOpstartAfDP2000ToolStripMenuItem.Name = "VisOpstartAfDP2000ToolStripMenuItem"
        resources.ApplyResources(Me.VisOpstartAfDP2000ToolStripMenuItem, "VisOpstartAfDP2000ToolStripMenuItem")
        '
        'CommLogToolStripMenuItem
        '
        Me.CommLogToolStripMenuItem.Name = "CommLogToolStripMenuItem"
        resources.ApplyResources(Me.CommLogToolStripMenuItem, "CommLogToolStripMenuItem")
        '
        'EmuleringslogToolStripMenuItem
        '
        Me.EmuleringslogToolStripMenuItem.Name = "EmuleringslogToolStripMenuItem"
        resources.ApplyResources(Me.EmuleringslogToolStripMenuItem, "EmuleringslogToolStripMenuItem")
        '
        'ForbindelsestraceToolStripMenuItem
        '
        Me.ForbindelsestraceToolStripMenuItem.Name = "ForbindelsestraceToolStripMenuItem"
        resources.ApplyResources(Me.ForbindelsestraceToolStripMenuItem, "ForbindelsestraceToolStripMenuItem")
        '
        'AfbrydToolStripMenuItem
        '
        Me.AfbrydToolStripMenuItem.Name = "AfbrydToolStripMenuItem"
        resources.ApplyResources(Me.AfbrydToolStripMenuItem, "AfbrydToolStripMenuItem")
        '
        'IndstillingerToolStripMenuItem
        '
        Me.IndstillingerToolStripMenuItem.Name = "IndstillingerToolStripMenuItem"
        resources.ApplyResources(Me.IndstillingerToolStripMenuItem, "IndstillingerToolStripMenuItem")
        '
        'KonfigurationToolStripMenuItem
        '
        Me.KonfigurationToolStripMenuItem.Name = "KonfigurationToolStripMenuItem"
        resources.ApplyResources(Me.KonfigurationToolStripMenuItem, "KonfigurationToolStripMenuItem")
        '
        'KlokkekoncertToolStripMenuItem
        '
        Me.KlokkekoncertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KoncertStartToolStripMenuItem, Me.KoncertStartUdenÅbenLugerToolStripMenuItem, Me.KoncertStartmedÅbenLugerToolStripMenuItem, Me.KoncertStopToolStripMenuItem, Me.KoncertSpilFraMIDIToolStripMenuItem, Me.KoncertSpilFrakeyboardToolStripMenuItem})
        Me.KlokkekoncertToolStripMenuItem.Name = "KlokkekoncertToolStripMenuItem"
        resources.ApplyResources(Me.KlokkekoncertToolStripMenuItem, "KlokkekoncertToolStripMenuItem")
        '
        'KoncertStartToolStripMenuItem
        '
        Me.KoncertStartToolStripMenuItem.Name = "KoncertStartToolStripMenuItem"
        resources.ApplyResources(Me.KoncertStartToolStripMenuItem, "KoncertStartToolStripMenuItem")
        '
        'KoncertStartUdenÅbenLugerToolStripMenuItem
        '
        Me.KoncertStartUdenÅbenLugerToolStripMenuItem.Name = "KoncertStartUdenÅbenLugerToolStripMenuItem"
        resources.ApplyResources(Me.KoncertStartUdenÅbenLugerToolStripMenuItem, "KoncertStartUdenÅbenLugerToolStripMenuItem")
        '
        'KoncertStartmedÅbenLugerToolStripMenuItem
        '
        Me.KoncertStartmedÅbenLugerToolStripMenuItem.Name = "KoncertStartmedÅbenLugerToolStripMenuItem"
        resources.ApplyResources(Me.KoncertStartmedÅbenLugerToolStripMenuItem, "KoncertStartmedÅbenLugerToolStripMenuItem")
        '
        'KoncertStopToolStripMenuItem
        '
        Me.KoncertStopToolStripMenuItem.Name = "KoncertStopToolStripMenuItem"
        resources.ApplyResources(Me.KoncertStopToolStripMenuItem, "KoncertStopToolStripMenuItem")
        '
        'KoncertSpilFraMIDIToolStripMenuItem
        '
        Me.KoncertSpilFraMIDIToolStripMenuItem.Name = "KoncertSpilFraMIDIToolStripMenuItem"
        resources.ApplyResources(Me.KoncertSpilFraMIDIToolStripMenuItem, "KoncertSpilFraMIDIToolStripMenuItem")
        '
        'KoncertSpilFrakeyboardToolStripMenuItem
        '
        Me.KoncertSpilFrakeyboardToolStripMenuItem.Name = "KoncertSpilFrakeyboardToolStripMenuItem"
        resources.ApplyResources(Me.KoncertSpilFrakeyboardToolStripMenuItem, "KoncertSpilFrakeyboardToolStripMenuItem")
        '
        'HjaelpToolStripMenuItem
        '
        Me.HjaelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MelnovikHjælpToolStripMenuItem, Me.IndholdsfortegnelseToolStripMenuItem, Me.IndeksToolStripMenuItem, Me.ToolStripHjaelpSeparator1, Me.KontrollerForOpdatToolStripMenuItem, Me.KontrollerForForhandlerhjælpToolStripMenuItem, Me.ToolStripHjaelpSeparator2, Me.AboutToolStripMenuItem})
        Me.HjaelpToolStripMenuItem.Name = "HjaelpToolStripMenuItem"
        resources.ApplyResources(Me.HjaelpToolStripMenuItem, "HjaelpToolStripMenuItem")
        '
        'MelnovikHjælpToolStripMenuItem
        '
        Me.MelnovikHjælpToolStripMenuItem.Name = "MelnovikHjælpToolStripMenuItem"
        resources.ApplyResources(Me.MelnovikHjælpToolStripMenuItem, "MelnovikHjælpToolStripMenuItem")
        '
        'IndholdsfortegnelseToolStripMenuItem
        '
        Me.IndholdsfortegnelseToolStripMenuItem.Name = "IndholdsfortegnelseToolStripMenuItem"
        resources.ApplyResources(Me.IndholdsfortegnelseToolStripMenuItem, "IndholdsfortegnelseToolStripMenuItem")
        '
        'IndeksToolStripMenuItem
        '
        Me.IndeksToolStripMenuItem.Name = "IndeksToolStripMenuItem"
        resources.ApplyResources(Me.IndeksToolStripMenuItem, "IndeksToolStripMenuItem")
        '
        'ToolStripHjaelpSeparator1
        '
        Me.ToolStripHjaelpSeparator1.Name = "ToolStripHjaelpSeparator1"
        resources.ApplyResources(Me.ToolStripHjaelpSeparator1, "ToolStripHjaelpSeparator1")
        '
        'KontrollerForOpdatToolStripMenuItem
        '
        resources.ApplyResources(Me.KontrollerForOpdatToolStripMenuItem, "KontrollerForOpdatToolStripMenuItem")
        Me.KontrollerForOpdatToolStripMenuItem.Name = "KontrollerForOpdatToolStripMenuItem"
        '
        'KontrollerForForhandlerhjælpToolStripMenuItem
        '
        resources.ApplyResources(Me.KontrollerForForhandlerhjælpToolStripMenuItem, "KontrollerForForhandlerhjælpToolStripMenuItem")
        Me.KontrollerForForhandlerhjælpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.Control
        Me.KontrollerForForhandlerhjælpToolStripMenuItem.Name = "KontrollerForForhandlerhjælpToolStripMenuItem"
        '
        'ToolStripHjaelpSeparator2
        '
        Me.ToolStripHjaelpSeparator2.Name = "ToolStripHjaelpSeparator2"
        resources.ApplyResources(Me.ToolStripHjaelpSeparator2, "ToolStripHjaelpSeparator2")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'lblAntenne10
        '
        Me.lblAntenne10.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne10, "lblAntenne10")
        Me.lblAntenne10.Name = "lblAntenne10"
        '
        'lblAntenne09
        '
        Me.lblAntenne09.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne09, "lblAntenne09")
        Me.lblAntenne09.Name = "lblAntenne09"
        '
        'lblAntenne08
        '
        Me.lblAntenne08.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne08, "lblAntenne08")
        Me.lblAntenne08.Name = "lblAntenne08"
        '
        'lblAntenne07
        '
        Me.lblAntenne07.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne07, "lblAntenne07")
        Me.lblAntenne07.Name = "lblAntenne07"
        '
        'lblAntenne06
        '
        Me.lblAntenne06.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne06, "lblAntenne06")
        Me.lblAntenne06.Name = "lblAntenne06"
        '
        'lblAntenne05
        '
        Me.lblAntenne05.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne05, "lblAntenne05")
        Me.lblAntenne05.Name = "lblAntenne05"
        '
        'lblAntenne04
        '
        Me.lblAntenne04.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne04, "lblAntenne04")
        Me.lblAntenne04.Name = "lblAntenne04"
        '
        'lblAntenne03
        '
        Me.lblAntenne03.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne03, "lblAntenne03")
        Me.lblAntenne03.Name = "lblAntenne03"
        '
        'lblAntenne02
        '
        Me.lblAntenne02.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne02, "lblAntenne02")
        Me.lblAntenne02.Name = "lblAntenne02"
        '
        'lblAntenne01
        '
        Me.lblAntenne01.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblAntenne01, "lblAntenne01")
        Me.lblAntenne01.Name = "lblAntenne01"
        '
        'PicAntenne
        '
        resources.ApplyResources(Me.PicAntenne, "PicAntenne")
        Me.PicAntenne.Name = "PicAntenne"
        Me.PicAntenne.TabStop = False
        '
        'lblOnline10
        '
        Me.lblOnline10.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline10, "lblOnline10")
        Me.lblOnline10.Name = "lblOnline10"
        '
        'lblOnline09
        '
        Me.lblOnline09.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline09, "lblOnline09")
        Me.lblOnline09.Name = "lblOnline09"
        '
        'lblOnline08
        '
        Me.lblOnline08.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline08, "lblOnline08")
        Me.lblOnline08.Name = "lblOnline08"
        '
        'lblOnline07
        '
        Me.lblOnline07.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline07, "lblOnline07")
        Me.lblOnline07.Name = "lblOnline07"
        '
        'lblOnline06
        '
        Me.lblOnline06.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline06, "lblOnline06")
        Me.lblOnline06.Name = "lblOnline06"
        '
        'lblOnline05
        '
        Me.lblOnline05.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline05, "lblOnline05")
        Me.lblOnline05.Name = "lblOnline05"
        '
        'lblOnline04
        '
        Me.lblOnline04.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline04, "lblOnline04")
        Me.lblOnline04.Name = "lblOnline04"
        '
        'lblOnline03
        '
        Me.lblOnline03.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline03, "lblOnline03")
        Me.lblOnline03.Name = "lblOnline03"
        '
        'lblOnline02
        '
        Me.lblOnline02.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline02, "lblOnline02")
        Me.lblOnline02.Name = "lblOnline02"
        '
        'lblOnline01
        '
        Me.lblOnline01.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblOnline01, "lblOnline01")
        Me.lblOnline01.Name = "lblOnline01"
        '
        'PicPC
        '
        resources.ApplyResources(Me.PicPC, "PicPC")
        Me.PicPC.Name = "PicPC"
        Me.PicPC.TabStop = False
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.lblNaesteStart)
        Me.gbStatus.Controls.Add(Me.lblNaesteProgram)
        Me.gbStatus.Controls.Add(Me.lblIgangStart)
        Me.gbStatus.Controls.Add(Me.lblIgangSlut)
        Me.gbStatus.Controls.Add(Me.lblIgangProgram)
        Me.gbStatus.Controls.Add(Me.lblNaeste)
        Me.gbStatus.Controls.Add(Me.lblIgang)
        Me.gbStatus.Controls.Add(Me.rtxStatus)
        resources.ApplyResources(Me.gbStatus, "gbStatus")
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.TabStop = False
        '
        'lblNaesteStart
        '
        resources.ApplyResources(Me.lblNaesteStart, "lblNaesteStart")
        Me.lblNaesteStart.Name = "lblNaesteStart"
        '
        'lblNaesteProgram
        '
        resources.ApplyResources(Me.lblNaesteProgram, "lblNaesteProgram")
        Me.lblNaesteProgram.Name = "lblNaesteProgram"
        '
        'lblIgangStart
        '
        resources.ApplyResources(Me.lblIgangStart, "lblIgangStart")
        Me.lblIgangStart.Name = "lblIgangStart"
        '
        'lblIgangSlut
        '
        resources.ApplyResources(Me.lblIgangSlut, "lblIgangSlut")
        Me.lblIgangSlut.Name = "lblIgangSlut"
        '
        'lblIgangProgram
        '
        resources.ApplyResources(Me.lblIgangProgram, "lblIgangProgram")
        Me.lblIgangProgram.Name = "lblIgangProgram"
        '
        'lblNaeste
        '
        resources.ApplyResources(Me.lblNaeste, "lblNaeste")
        Me.lblNaeste.Name = "lblNaeste"
        '
        'lblIgang
        '
        resources.ApplyResources(Me.lblIgang, "lblIgang")
        Me.lblIgang.Name = "lblIgang"
        '
        'rtxStatus
        '
        resources.ApplyResources(Me.rtxStatus, "rtxStatus")
        Me.rtxStatus.Name = "rtxStatus"
        Me.rtxStatus.ReadOnly = True
        Me.rtxStatus.TabStop = False
        '
        'btnAfslut
        '
        resources.ApplyResources(Me.btnAfslut, "btnAfslut")
        Me.btnAfslut.Name = "btnAfslut"
        Me.btnAfslut.UseVisualStyleBackColor = True
        '
        'gbProgramStatus
        '
        Me.gbProgramStatus.Controls.Add(Me.btnProgramStart)
        Me.gbProgramStatus.Controls.Add(Me.livProgrammer)
        Me.gbProgramStatus.Controls.Add(Me.btnProgramStop)
        resources.ApplyResources(Me.gbProgramStatus, "gbProgramStatus")
        Me.gbProgramStatus.Name = "gbProgramStatus"
        Me.gbProgramStatus.TabStop = False
        '
        'btnProgramStart
        '
        resources.ApplyResources(Me.btnProgramStart, "btnProgramStart")
        Me.btnProgramStart.Name = "btnProgramStart"
        Me.btnProgramStart.UseVisualStyleBackColor = True
        '
        'livProgrammer
        '
        resources.ApplyResources(Me.livProgrammer, "livProgrammer")
        Me.livProgrammer.HideSelection = False
        Me.livProgrammer.Name = "livProgrammer"
        Me.livProgrammer.UseCompatibleStateImageBehavior = False
        '
        'btnProgramStop
        '
        resources.ApplyResources(Me.btnProgramStop, "btnProgramStop")
        Me.btnProgramStop.Name = "btnProgramStop"
        Me.btnProgramStop.UseVisualStyleBackColor = True
        '
        'gbBloker
        '
        Me.gbBloker.Controls.Add(Me.picUdgangBlokeret)
        Me.gbBloker.Controls.Add(Me.btnUdgange)
        Me.gbBloker.Controls.Add(Me.PicAutomatikBlokeret)
        Me.gbBloker.Controls.Add(Me.picTimeslagBlokeret)
        Me.gbBloker.Controls.Add(Me.btnBlokerAutomatik)
        Me.gbBloker.Controls.Add(Me.btnBlokerTimeslag)
        resources.ApplyResources(Me.gbBloker, "gbBloker")
        Me.gbBloker.Name = "gbBloker"
        Me.gbBloker.TabStop = False
        '
        'picUdgangBlokeret
        '
        Me.picUdgangBlokeret.Image = My.Resources.Resources.ImgBlokeret
        resources.ApplyResources(Me.picUdgangBlokeret, "picUdgangBlokeret")
        Me.picUdgangBlokeret.Name = "picUdgangBlokeret"
        Me.picUdgangBlokeret.TabStop = False
        '
        'btnUdgange
        '
        resources.ApplyResources(Me.btnUdgange, "btnUdgange")
        Me.btnUdgange.Name = "btnUdgange"
        Me.btnUdgange.UseVisualStyleBackColor = True
        '
        'PicAutomatikBlokeret
        '
        Me.PicAutomatikBlokeret.Image = My.Resources.Resources.ImgBlokeret
        resources.ApplyResources(Me.PicAutomatikBlokeret, "PicAutomatikBlokeret")
        Me.PicAutomatikBlokeret.Name = "PicAutomatikBlokeret"
        Me.PicAutomatikBlokeret.TabStop = False
        '
        'picTimeslagBlokeret
        '
        Me.picTimeslagBlokeret.Image = My.Resources.Resources.ImgBlokeret
        resources.ApplyResources(Me.picTimeslagBlokeret, "picTimeslagBlokeret")
        Me.picTimeslagBlokeret.Name = "picTimeslagBlokeret"
        Me.picTimeslagBlokeret.TabStop = False
        '
        'btnBlokerAutomatik
        '
        resources.ApplyResources(Me.btnBlokerAutomatik, "btnBlokerAutomatik")
        Me.btnBlokerAutomatik.Name = "btnBlokerAutomatik"
        Me.btnBlokerAutomatik.UseVisualStyleBackColor = True
        '
        'btnBlokerTimeslag
        '
        resources.ApplyResources(Me.btnBlokerTimeslag, "btnBlokerTimeslag")
        Me.btnBlokerTimeslag.Name = "btnBlokerTimeslag"
        Me.btnBlokerTimeslag.UseVisualStyleBackColor = True
        '
        'gbUdgangStatus
        '
        Me.gbUdgangStatus.Controls.Add(Me.livUdgangStatus)
        resources.ApplyResources(Me.gbUdgangStatus, "gbUdgangStatus")
        Me.gbUdgangStatus.Name = "gbUdgangStatus"
        Me.gbUdgangStatus.TabStop = False
        '
        'livUdgangStatus
        '
        resources.ApplyResources(Me.livUdgangStatus, "livUdgangStatus")
        Me.livUdgangStatus.HideSelection = False
        Me.livUdgangStatus.MultiSelect = False
        Me.livUdgangStatus.Name = "livUdgangStatus"
        Me.livUdgangStatus.UseCompatibleStateImageBehavior = False
        Me.livUdgangStatus.View = System.Windows.Forms.View.SmallIcon
        '
        'lblCurrentDateTime
        '
        resources.ApplyResources(Me.lblCurrentDateTime, "lblCurrentDateTime")
        Me.lblCurrentDateTime.Name = "lblCurrentDateTime"
        '
        'btnStopAlt
        '
        Me.btnStopAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.btnStopAlt, "btnStopAlt")
        Me.btnStopAlt.Name = "btnStopAlt"
        Me.btnStopAlt.UseVisualStyleBackColor = False
        '
        'lblDemo
        '
        resources.ApplyResources(Me.lblDemo, "lblDemo")
        Me.lblDemo.Name = "lblDemo"
        '
        'picAltBlokeret
        '
        Me.picAltBlokeret.Image = My.Resources.Resources.ImgBlokeret
        resources.ApplyResources(Me.picAltBlokeret, "picAltBlokeret")
        Me.picAltBlokeret.Name = "picAltBlokeret"
        Me.picAltBlokeret.TabStop = False
        '
        'lblProgressRest
        '
        resources.ApplyResources(Me.lblProgressRest, "lblProgressRest")
        Me.lblProgressRest.Name = "lblProgressRest"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'TimerOnline
        '
        Me.TimerOnline.Interval = 50
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.ShowHelp = True
        '
        'lblProgressPct
        '
        resources.ApplyResources(Me.lblProgressPct, "lblProgressPct")
        Me.lblProgressPct.Name = "lblProgressPct"
        '
        'frmControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.lblProgressRest)
        Me.Controls.Add(Me.lblProgressPct)
        Me.Controls.Add(Me.picAltBlokeret)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.btnStopAlt)
        Me.Controls.Add(Me.gbUdgangStatus)
        Me.Controls.Add(Me.lblCurrentDateTime)
        Me.Controls.Add(Me.gbBloker)
        Me.Controls.Add(Me.gbProgramStatus)
        Me.Controls.Add(Me.btnAfslut)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.lblOnline10)
        Me.Controls.Add(Me.lblOnline09)
        Me.Controls.Add(Me.lblOnline08)
        Me.Controls.Add(Me.lblOnline07)
        Me.Controls.Add(Me.lblOnline06)
        Me.Controls.Add(Me.lblOnline05)
        Me.Controls.Add(Me.lblOnline04)
        Me.Controls.Add(Me.lblOnline03)
        Me.Controls.Add(Me.lblOnline02)
        Me.Controls.Add(Me.lblOnline01)
        Me.Controls.Add(Me.PicPC)
        Me.Controls.Add(Me.lblAntenne10)
        Me.Controls.Add(Me.lblAntenne09)
        Me.Controls.Add(Me.lblAntenne08)
        Me.Controls.Add(Me.lblAntenne07)
        Me.Controls.Add(Me.lblAntenne06)
        Me.Controls.Add(Me.lblAntenne05)
        Me.Controls.Add(Me.lblAntenne04)
        Me.Controls.Add(Me.lblAntenne03)
        Me.Controls.Add(Me.lblAntenne02)
        Me.Controls.Add(Me.lblAntenne01)
        Me.Controls.Add(Me.PicAntenne)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmControl"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PicAntenne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.gbProgramStatus.ResumeLayout(False)
        Me.gbBloker.ResumeLayout(False)
        CType(Me.picUdgangBlokeret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAutomatikBlokeret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeslagBlokeret, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUdgangStatus.ResumeLayout(False)
        CType(Me.picAltBlokeret, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
