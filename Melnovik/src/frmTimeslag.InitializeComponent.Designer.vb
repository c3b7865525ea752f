Partial Class frmTimeslag
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeslag))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cboTimeslagFindes = New System.Windows.Forms.ComboBox()
        Me.lblTimeslagFindes = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageDef = New System.Windows.Forms.TabPage()
        Me.cboKvarterslagType = New System.Windows.Forms.ComboBox()
        Me.lblKvarterslagType = New System.Windows.Forms.Label()
        Me.numKvarterslagAntal30 = New System.Windows.Forms.NumericUpDown()
        Me.numKvarterslagAntal15 = New System.Windows.Forms.NumericUpDown()
        Me.numKvarterslagAntal45 = New System.Windows.Forms.NumericUpDown()
        Me.cboTimeslagType45 = New System.Windows.Forms.ComboBox()
        Me.txtPauseMlKvarterTime45 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPuls45 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPause45 = New System.Windows.Forms.TextBox()
        Me.cboTimeUdgang45 = New System.Windows.Forms.ComboBox()
        Me.cboKvarterUdgang45 = New System.Windows.Forms.ComboBox()
        Me.txtNavn45 = New System.Windows.Forms.TextBox()
        Me.lblKvarter3 = New System.Windows.Forms.Label()
        Me.txtTimeslagPuls45 = New System.Windows.Forms.TextBox()
        Me.txtTimeslagPause45 = New System.Windows.Forms.TextBox()
        Me.numKvarterslagAntal00 = New System.Windows.Forms.NumericUpDown()
        Me.cboTimeslagType15 = New System.Windows.Forms.ComboBox()
        Me.cboTimeslagType30 = New System.Windows.Forms.ComboBox()
        Me.cboTimeslagType00 = New System.Windows.Forms.ComboBox()
        Me.lblTimeslagType = New System.Windows.Forms.Label()
        Me.txtPauseMlKvarterTime15 = New System.Windows.Forms.TextBox()
        Me.txtPauseMlKvarterTime30 = New System.Windows.Forms.TextBox()
        Me.txtPauseMlKvarterTime00 = New System.Windows.Forms.TextBox()
        Me.lblPauseMlKvarterTime = New System.Windows.Forms.Label()
        Me.lblKvarterslagAntal = New System.Windows.Forms.Label()
        Me.txtKvarterslagPuls15 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPause15 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPuls30 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPause30 = New System.Windows.Forms.TextBox()
        Me.txtKvarterslagPuls00 = New System.Windows.Forms.TextBox()
        Me.lblKvarterslagPuls = New System.Windows.Forms.Label()
        Me.txtKvarterslagPause00 = New System.Windows.Forms.TextBox()
        Me.lblKvarterslagPause = New System.Windows.Forms.Label()
        Me.cboTimeUdgang15 = New System.Windows.Forms.ComboBox()
        Me.cboTimeUdgang30 = New System.Windows.Forms.ComboBox()
        Me.cboTimeUdgang00 = New System.Windows.Forms.ComboBox()
        Me.lblUdgangTimeslag = New System.Windows.Forms.Label()
        Me.cboKvarterUdgang15 = New System.Windows.Forms.ComboBox()
        Me.cboKvarterUdgang30 = New System.Windows.Forms.ComboBox()
        Me.cboKvarterUdgang00 = New System.Windows.Forms.ComboBox()
        Me.lblUdgangKvarterslag = New System.Windows.Forms.Label()
        Me.txtNavn15 = New System.Windows.Forms.TextBox()
        Me.txtNavn30 = New System.Windows.Forms.TextBox()
        Me.txtNavn00 = New System.Windows.Forms.TextBox()
        Me.lblNavn = New System.Windows.Forms.Label()
        Me.txtPauseMlSlagSpil = New System.Windows.Forms.TextBox()
        Me.lblPauseMlSlagSpil = New System.Windows.Forms.Label()
        Me.txtPauseMlSpilSlag = New System.Windows.Forms.TextBox()
        Me.lblPauseMlSpilSlag = New System.Windows.Forms.Label()
        Me.txtLugerAabenFoerSlag = New System.Windows.Forms.TextBox()
        Me.lblLugerAabenFoerSlag = New System.Windows.Forms.Label()
        Me.txtLugerLukEfterSlag = New System.Windows.Forms.TextBox()
        Me.lblLugerLukEfterSlag = New System.Windows.Forms.Label()
        Me.lblKvarter1 = New System.Windows.Forms.Label()
        Me.txtTimeslagPuls15 = New System.Windows.Forms.TextBox()
        Me.txtTimeslagPause15 = New System.Windows.Forms.TextBox()
        Me.lblKvarter2 = New System.Windows.Forms.Label()
        Me.txtTimeslagPuls30 = New System.Windows.Forms.TextBox()
        Me.txtTimeslagPause30 = New System.Windows.Forms.TextBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.cboLugerAabneUnderTimeslag = New System.Windows.Forms.ComboBox()
        Me.txtTimeslagPuls00 = New System.Windows.Forms.TextBox()
        Me.lblTimeslagPuls = New System.Windows.Forms.Label()
        Me.txtTimeslagPause00 = New System.Windows.Forms.TextBox()
        Me.lblTimeslagPause = New System.Windows.Forms.Label()
        Me.lblLugerAabneUnderTimeslag = New System.Windows.Forms.Label()
        Me.TabPageSlag00 = New System.Windows.Forms.TabPage()
        Me.cboSpilEfter0545 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0515 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0530 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0500 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0445 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0415 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0430 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0400 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0345 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0315 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0330 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0300 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0245 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0215 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0230 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0200 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0145 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0115 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0130 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0100 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0045 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0015 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0030 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0000 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0545 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0515 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0530 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0500 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0545 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0515 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0530 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0500 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboSpil0445 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0415 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0430 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0400 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0445 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0415 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0430 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0400 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboSpil0345 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0315 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0330 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0300 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0345 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0315 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0330 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0300 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSpil0245 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0215 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0230 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0200 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0245 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0215 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0230 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0200 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboSpil0145 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0115 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0130 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0100 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0145 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0115 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0130 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0100 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboSpil0045 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0015 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0030 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0000 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0045 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSlag0015 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0030 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0000 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPageSlag01 = New System.Windows.Forms.TabPage()
        Me.cboSpilEfter1145 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1115 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1130 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1100 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1045 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1015 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1030 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1000 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0945 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0915 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0930 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0900 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0745 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0715 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0730 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0700 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0845 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0815 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0830 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0800 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0645 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0615 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0630 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter0600 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1145 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1115 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1130 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1100 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1145 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1115 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1130 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1100 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboSpil1045 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1015 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1030 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1000 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1045 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1015 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1030 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1000 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboSpil0945 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0915 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0930 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0900 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0945 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0915 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0930 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0900 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboSpil0845 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0815 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0830 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0800 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0845 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0815 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0830 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0800 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboSpil0745 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0715 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0730 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0700 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0745 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0715 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0730 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0700 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboSpil0645 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0615 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0630 = New System.Windows.Forms.ComboBox()
        Me.cboSpil0600 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0645 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboSlag0615 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0630 = New System.Windows.Forms.ComboBox()
        Me.cboSlag0600 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabPageSlag02 = New System.Windows.Forms.TabPage()
        Me.cboSpilEfter1745 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1715 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1730 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1700 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1645 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1615 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1630 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1600 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1545 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1515 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1530 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1500 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1445 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1415 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1430 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1400 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1345 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1315 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1330 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1300 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1245 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1215 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1230 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1200 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1745 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1715 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1730 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1700 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1745 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1715 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1730 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1700 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboSpil1645 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1615 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1630 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1600 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1645 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1615 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1630 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1600 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboSpil1545 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1515 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1530 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1500 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1545 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1515 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1530 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1500 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboSpil1445 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1415 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1430 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1400 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1445 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1415 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1430 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1400 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboSpil1345 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1315 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1330 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1300 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1345 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1315 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1330 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1300 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboSpil1245 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1215 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1230 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1200 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1245 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cboSlag1215 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1230 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1200 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TabPageSlag03 = New System.Windows.Forms.TabPage()
        Me.cboSpilEfter2345 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2315 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2330 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2300 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2245 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2215 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2230 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2200 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2145 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2115 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2130 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2100 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2045 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2015 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2030 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter2000 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1945 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1915 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1930 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1900 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1845 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1815 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1830 = New System.Windows.Forms.ComboBox()
        Me.cboSpilEfter1800 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2345 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2315 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2330 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2300 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2345 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2315 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2330 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2300 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboSpil2245 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2215 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2230 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2200 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2245 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2215 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2230 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2200 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboSpil2145 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2115 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2130 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2100 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2145 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2115 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2130 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2100 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboSpil2045 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2015 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2030 = New System.Windows.Forms.ComboBox()
        Me.cboSpil2000 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2045 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2015 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2030 = New System.Windows.Forms.ComboBox()
        Me.cboSlag2000 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cboSpil1945 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1915 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1930 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1900 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1945 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1915 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1930 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1900 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboSpil1845 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1815 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1830 = New System.Windows.Forms.ComboBox()
        Me.cboSpil1800 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1845 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cboSlag1815 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1830 = New System.Windows.Forms.ComboBox()
        Me.cboSlag1800 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageDef.SuspendLayout()
        CType(Me.numKvarterslagAntal30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKvarterslagAntal15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKvarterslagAntal45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKvarterslagAntal00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSlag00.SuspendLayout()
        Me.TabPageSlag01.SuspendLayout()
        Me.TabPageSlag02.SuspendLayout()
        Me.TabPageSlag03.SuspendLayout()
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
        'cboTimeslagFindes
        '
        Me.cboTimeslagFindes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagFindes.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagFindes, "cboTimeslagFindes")
        Me.cboTimeslagFindes.Name = "cboTimeslagFindes"
        '
        'lblTimeslagFindes
        '
        resources.ApplyResources(Me.lblTimeslagFindes, "lblTimeslagFindes")
        Me.lblTimeslagFindes.Name = "lblTimeslagFindes"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageDef)
        Me.TabControl1.Controls.Add(Me.TabPageSlag00)
        Me.TabControl1.Controls.Add(Me.TabPageSlag01)
        Me.TabControl1.Controls.Add(Me.TabPageSlag02)
        Me.TabControl1.Controls.Add(Me.TabPageSlag03)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPageDef
        '
        Me.TabPageDef.Controls.Add(Me.cboKvarterslagType)
        Me.TabPageDef.Controls.Add(Me.lblKvarterslagType)
        Me.TabPageDef.Controls.Add(Me.numKvarterslagAntal30)
        Me.TabPageDef.Controls.Add(Me.numKvarterslagAntal15)
        Me.TabPageDef.Controls.Add(Me.numKvarterslagAntal45)
        Me.TabPageDef.Controls.Add(Me.cboTimeslagType45)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlKvarterTime45)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPuls45)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPause45)
        Me.TabPageDef.Controls.Add(Me.cboTimeUdgang45)
        Me.TabPageDef.Controls.Add(Me.cboKvarterUdgang45)
        Me.TabPageDef.Controls.Add(Me.txtNavn45)
        Me.TabPageDef.Controls.Add(Me.lblKvarter3)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPuls45)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPause45)
        Me.TabPageDef.Controls.Add(Me.numKvarterslagAntal00)
        Me.TabPageDef.Controls.Add(Me.cboTimeslagType15)
        Me.TabPageDef.Controls.Add(Me.cboTimeslagType30)
        Me.TabPageDef.Controls.Add(Me.cboTimeslagType00)
        Me.TabPageDef.Controls.Add(Me.lblTimeslagType)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlKvarterTime15)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlKvarterTime30)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlKvarterTime00)
        Me.TabPageDef.Controls.Add(Me.lblPauseMlKvarterTime)
        Me.TabPageDef.Controls.Add(Me.lblKvarterslagAntal)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPuls15)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPause15)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPuls30)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPause30)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPuls00)
        Me.TabPageDef.Controls.Add(Me.lblKvarterslagPuls)
        Me.TabPageDef.Controls.Add(Me.txtKvarterslagPause00)
        Me.TabPageDef.Controls.Add(Me.lblKvarterslagPause)
        Me.TabPageDef.Controls.Add(Me.cboTimeUdgang15)
        Me.TabPageDef.Controls.Add(Me.cboTimeUdgang30)
        Me.TabPageDef.Controls.Add(Me.cboTimeUdgang00)
        Me.TabPageDef.Controls.Add(Me.lblUdgangTimeslag)
        Me.TabPageDef.Controls.Add(Me.cboKvarterUdgang15)
        Me.TabPageDef.Controls.Add(Me.cboKvarterUdgang30)
        Me.TabPageDef.Controls.Add(Me.cboKvarterUdgang00)
        Me.TabPageDef.Controls.Add(Me.lblUdgangKvarterslag)
        Me.TabPageDef.Controls.Add(Me.txtNavn15)
        Me.TabPageDef.Controls.Add(Me.txtNavn30)
        Me.TabPageDef.Controls.Add(Me.txtNavn00)
        Me.TabPageDef.Controls.Add(Me.lblNavn)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlSlagSpil)
        Me.TabPageDef.Controls.Add(Me.lblPauseMlSlagSpil)
        Me.TabPageDef.Controls.Add(Me.txtPauseMlSpilSlag)
        Me.TabPageDef.Controls.Add(Me.lblPauseMlSpilSlag)
        Me.TabPageDef.Controls.Add(Me.txtLugerAabenFoerSlag)
        Me.TabPageDef.Controls.Add(Me.lblLugerAabenFoerSlag)
        Me.TabPageDef.Controls.Add(Me.txtLugerLukEfterSlag)
        Me.TabPageDef.Controls.Add(Me.lblLugerLukEfterSlag)
        Me.TabPageDef.Controls.Add(Me.lblKvarter1)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPuls15)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPause15)
        Me.TabPageDef.Controls.Add(Me.lblKvarter2)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPuls30)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPause30)
        Me.TabPageDef.Controls.Add(Me.lblTime)
        Me.TabPageDef.Controls.Add(Me.cboLugerAabneUnderTimeslag)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPuls00)
        Me.TabPageDef.Controls.Add(Me.lblTimeslagPuls)
        Me.TabPageDef.Controls.Add(Me.txtTimeslagPause00)
        Me.TabPageDef.Controls.Add(Me.lblTimeslagPause)
        Me.TabPageDef.Controls.Add(Me.lblLugerAabneUnderTimeslag)
        resources.ApplyResources(Me.TabPageDef, "TabPageDef")
        Me.TabPageDef.Name = "TabPageDef"
        Me.TabPageDef.UseVisualStyleBackColor = True
        '
        'cboKvarterslagType
        '
        Me.cboKvarterslagType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKvarterslagType.FormattingEnabled = True
        resources.ApplyResources(Me.cboKvarterslagType, "cboKvarterslagType")
        Me.cboKvarterslagType.Name = "cboKvarterslagType"
        '
        'lblKvarterslagType
        '
        resources.ApplyResources(Me.lblKvarterslagType, "lblKvarterslagType")
        Me.lblKvarterslagType.Name = "lblKvarterslagType"
        '
        'numKvarterslagAntal30
        '
        resources.ApplyResources(Me.numKvarterslagAntal30, "numKvarterslagAntal30")
        Me.numKvarterslagAntal30.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numKvarterslagAntal30.Name = "numKvarterslagAntal30"
        '
        'numKvarterslagAntal15
        '
        resources.ApplyResources(Me.numKvarterslagAntal15, "numKvarterslagAntal15")
        Me.numKvarterslagAntal15.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numKvarterslagAntal15.Name = "numKvarterslagAntal15"
        '
        'numKvarterslagAntal45
        '
        resources.ApplyResources(Me.numKvarterslagAntal45, "numKvarterslagAntal45")
        Me.numKvarterslagAntal45.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numKvarterslagAntal45.Name = "numKvarterslagAntal45"
        '
        'cboTimeslagType45
        '
        Me.cboTimeslagType45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagType45.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagType45, "cboTimeslagType45")
        Me.cboTimeslagType45.Name = "cboTimeslagType45"
        '
        'txtPauseMlKvarterTime45
        '
        resources.ApplyResources(Me.txtPauseMlKvarterTime45, "txtPauseMlKvarterTime45")
        Me.txtPauseMlKvarterTime45.Name = "txtPauseMlKvarterTime45"
        '
        'txtKvarterslagPuls45
        '
        resources.ApplyResources(Me.txtKvarterslagPuls45, "txtKvarterslagPuls45")
        Me.txtKvarterslagPuls45.Name = "txtKvarterslagPuls45"
        '
        'txtKvarterslagPause45
        '
        resources.ApplyResources(Me.txtKvarterslagPause45, "txtKvarterslagPause45")
        Me.txtKvarterslagPause45.Name = "txtKvarterslagPause45"
        '
        'cboTimeUdgang45
        '
        Me.cboTimeUdgang45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeUdgang45.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeUdgang45, "cboTimeUdgang45")
        Me.cboTimeUdgang45.Name = "cboTimeUdgang45"
        '
        'cboKvarterUdgang45
        '
        Me.cboKvarterUdgang45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKvarterUdgang45.FormattingEnabled = True
        resources.ApplyResources(Me.cboKvarterUdgang45, "cboKvarterUdgang45")
        Me.cboKvarterUdgang45.Name = "cboKvarterUdgang45"
        '
        'txtNavn45
        '
        resources.ApplyResources(Me.txtNavn45, "txtNavn45")
        Me.txtNavn45.Name = "txtNavn45"
        '
        'lblKvarter3
        '
        resources.ApplyResources(Me.lblKvarter3, "lblKvarter3")
        Me.lblKvarter3.Name = "lblKvarter3"
        '
        'txtTimeslagPuls45
        '
        resources.ApplyResources(Me.txtTimeslagPuls45, "txtTimeslagPuls45")
        Me.txtTimeslagPuls45.Name = "txtTimeslagPuls45"
        '
        'txtTimeslagPause45
        '
        resources.ApplyResources(Me.txtTimeslagPause45, "txtTimeslagPause45")
        Me.txtTimeslagPause45.Name = "txtTimeslagPause45"
        '
        'numKvarterslagAntal00
        '
        resources.ApplyResources(Me.numKvarterslagAntal00, "numKvarterslagAntal00")
        Me.numKvarterslagAntal00.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numKvarterslagAntal00.Name = "numKvarterslagAntal00"
        '
        'cboTimeslagType15
        '
        Me.cboTimeslagType15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagType15.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagType15, "cboTimeslagType15")
        Me.cboTimeslagType15.Name = "cboTimeslagType15"
        '
        'cboTimeslagType30
        '
        Me.cboTimeslagType30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagType30.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagType30, "cboTimeslagType30")
        Me.cboTimeslagType30.Name = "cboTimeslagType30"
        '
        'cboTimeslagType00
        '
        Me.cboTimeslagType00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagType00.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagType00, "cboTimeslagType00")
        Me.cboTimeslagType00.Name = "cboTimeslagType00"
        '
        'lblTimeslagType
        '
        resources.ApplyResources(Me.lblTimeslagType, "lblTimeslagType")
        Me.lblTimeslagType.Name = "lblTimeslagType"
        '
        'txtPauseMlKvarterTime15
        '
        resources.ApplyResources(Me.txtPauseMlKvarterTime15, "txtPauseMlKvarterTime15")
        Me.txtPauseMlKvarterTime15.Name = "txtPauseMlKvarterTime15"
        '
        'txtPauseMlKvarterTime30
        '
        resources.ApplyResources(Me.txtPauseMlKvarterTime30, "txtPauseMlKvarterTime30")
        Me.txtPauseMlKvarterTime30.Name = "txtPauseMlKvarterTime30"
        '
        'txtPauseMlKvarterTime00
        '
        resources.ApplyResources(Me.txtPauseMlKvarterTime00, "txtPauseMlKvarterTime00")
        Me.txtPauseMlKvarterTime00.Name = "txtPauseMlKvarterTime00"
        '
        'lblPauseMlKvarterTime
        '
        resources.ApplyResources(Me.lblPauseMlKvarterTime, "lblPauseMlKvarterTime")
        Me.lblPauseMlKvarterTime.Name = "lblPauseMlKvarterTime"
        '
        'lblKvarterslagAntal
        '
        resources.ApplyResources(Me.lblKvarterslagAntal, "lblKvarterslagAntal")
        Me.lblKvarterslagAntal.Name = "lblKvarterslagAntal"
        '
        'txtKvarterslagPuls15
        '
        resources.ApplyResources(Me.txtKvarterslagPuls15, "txtKvarterslagPuls15")
        Me.txtKvarterslagPuls15.Name = "txtKvarterslagPuls15"
        '
        'txtKvarterslagPause15
        '
        resources.ApplyResources(Me.txtKvarterslagPause15, "txtKvarterslagPause15")
        Me.txtKvarterslagPause15.Name = "txtKvarterslagPause15"
        '
        'txtKvarterslagPuls30
        '
        resources.ApplyResources(Me.txtKvarterslagPuls30, "txtKvarterslagPuls30")
        Me.txtKvarterslagPuls30.Name = "txtKvarterslagPuls30"
        '
        'txtKvarterslagPause30
        '
        resources.ApplyResources(Me.txtKvarterslagPause30, "txtKvarterslagPause30")
        Me.txtKvarterslagPause30.Name = "txtKvarterslagPause30"
        '
        'txtKvarterslagPuls00
        '
        resources.ApplyResources(Me.txtKvarterslagPuls00, "txtKvarterslagPuls00")
        Me.txtKvarterslagPuls00.Name = "txtKvarterslagPuls00"
        '
        'lblKvarterslagPuls
        '
        resources.ApplyResources(Me.lblKvarterslagPuls, "lblKvarterslagPuls")
        Me.lblKvarterslagPuls.Name = "lblKvarterslagPuls"
        '
        'txtKvarterslagPause00
        '
        resources.ApplyResources(Me.txtKvarterslagPause00, "txtKvarterslagPause00")
        Me.txtKvarterslagPause00.Name = "txtKvarterslagPause00"
        '
        'lblKvarterslagPause
        '
        resources.ApplyResources(Me.lblKvarterslagPause, "lblKvarterslagPause")
        Me.lblKvarterslagPause.Name = "lblKvarterslagPause"
        '
        'cboTimeUdgang15
        '
        Me.cboTimeUdgang15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeUdgang15.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeUdgang15, "cboTimeUdgang15")
        Me.cboTimeUdgang15.Name = "cboTimeUdgang15"
        '
        'cboTimeUdgang30
        '
        Me.cboTimeUdgang30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeUdgang30.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeUdgang30, "cboTimeUdgang30")
        Me.cboTimeUdgang30.Name = "cboTimeUdgang30"
        '
        'cboTimeUdgang00
        '
        Me.cboTimeUdgang00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeUdgang00.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeUdgang00, "cboTimeUdgang00")
        Me.cboTimeUdgang00.Name = "cboTimeUdgang00"
        '
        'lblUdgangTimeslag
        '
        resources.ApplyResources(Me.lblUdgangTimeslag, "lblUdgangTimeslag")
        Me.lblUdgangTimeslag.Name = "lblUdgangTimeslag"
        '
        'cboKvarterUdgang15
        '
        Me.cboKvarterUdgang15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKvarterUdgang15.FormattingEnabled = True
        resources.ApplyResources(Me.cboKvarterUdgang15, "cboKvarterUdgang15")
        Me.cboKvarterUdgang15.Name = "cboKvarterUdgang15"
        '
        'cboKvarterUdgang30
        '
        Me.cboKvarterUdgang30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKvarterUdgang30.FormattingEnabled = True
        resources.ApplyResources(Me.cboKvarterUdgang30, "cboKvarterUdgang30")
        Me.cboKvarterUdgang30.Name = "cboKvarterUdgang30"
        '
        'cboKvarterUdgang00
        '
        Me.cboKvarterUdgang00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKvarterUdgang00.FormattingEnabled = True
        resources.ApplyResources(Me.cboKvarterUdgang00, "cboKvarterUdgang00")
        Me.cboKvarterUdgang00.Name = "cboKvarterUdgang00"
        '
        'lblUdgangKvarterslag
        '
        resources.ApplyResources(Me.lblUdgangKvarterslag, "lblUdgangKvarterslag")
        Me.lblUdgangKvarterslag.Name = "lblUdgangKvarterslag"
        '
        'txtNavn15
        '
        resources.ApplyResources(Me.txtNavn15, "txtNavn15")
        Me.txtNavn15.Name = "txtNavn15"
        '
        'txtNavn30
        '
        resources.ApplyResources(Me.txtNavn30, "txtNavn30")
        Me.txtNavn30.Name = "txtNavn30"
        '
        'txtNavn00
        '
        resources.ApplyResources(Me.txtNavn00, "txtNavn00")
        Me.txtNavn00.Name = "txtNavn00"
        '
        'lblNavn
        '
        resources.ApplyResources(Me.lblNavn, "lblNavn")
        Me.lblNavn.Name = "lblNavn"
        '
        'txtPauseMlSlagSpil
        '
        resources.ApplyResources(Me.txtPauseMlSlagSpil, "txtPauseMlSlagSpil")
        Me.txtPauseMlSlagSpil.Name = "txtPauseMlSlagSpil"
        '
        'lblPauseMlSlagSpil
        '
        resources.ApplyResources(Me.lblPauseMlSlagSpil, "lblPauseMlSlagSpil")
        Me.lblPauseMlSlagSpil.Name = "lblPauseMlSlagSpil"
        '
        'txtPauseMlSpilSlag
        '
        resources.ApplyResources(Me.txtPauseMlSpilSlag, "txtPauseMlSpilSlag")
        Me.txtPauseMlSpilSlag.Name = "txtPauseMlSpilSlag"
        '
        'lblPauseMlSpilSlag
        '
        resources.ApplyResources(Me.lblPauseMlSpilSlag, "lblPauseMlSpilSlag")
        Me.lblPauseMlSpilSlag.Name = "lblPauseMlSpilSlag"
        '
        'txtLugerAabenFoerSlag
        '
        resources.ApplyResources(Me.txtLugerAabenFoerSlag, "txtLugerAabenFoerSlag")
        Me.txtLugerAabenFoerSlag.Name = "txtLugerAabenFoerSlag"
        '
        'lblLugerAabenFoerSlag
        '
        resources.ApplyResources(Me.lblLugerAabenFoerSlag, "lblLugerAabenFoerSlag")
        Me.lblLugerAabenFoerSlag.Name = "lblLugerAabenFoerSlag"
        '
        'txtLugerLukEfterSlag
        '
        resources.ApplyResources(Me.txtLugerLukEfterSlag, "txtLugerLukEfterSlag")
        Me.txtLugerLukEfterSlag.Name = "txtLugerLukEfterSlag"
        '
        'lblLugerLukEfterSlag
        '
        resources.ApplyResources(Me.lblLugerLukEfterSlag, "lblLugerLukEfterSlag")
        Me.lblLugerLukEfterSlag.Name = "lblLugerLukEfterSlag"
        '
        'lblKvarter1
        '
        resources.ApplyResources(Me.lblKvarter1, "lblKvarter1")
        Me.lblKvarter1.Name = "lblKvarter1"
        '
        'txtTimeslagPuls15
        '
        resources.ApplyResources(Me.txtTimeslagPuls15, "txtTimeslagPuls15")
        Me.txtTimeslagPuls15.Name = "txtTimeslagPuls15"
        '
        'txtTimeslagPause15
        '
        resources.ApplyResources(Me.txtTimeslagPause15, "txtTimeslagPause15")
        Me.txtTimeslagPause15.Name = "txtTimeslagPause15"
        '
        'lblKvarter2
        '
        resources.ApplyResources(Me.lblKvarter2, "lblKvarter2")
        Me.lblKvarter2.Name = "lblKvarter2"
        '
        'txtTimeslagPuls30
        '
        resources.ApplyResources(Me.txtTimeslagPuls30, "txtTimeslagPuls30")
        Me.txtTimeslagPuls30.Name = "txtTimeslagPuls30"
        '
        'txtTimeslagPause30
        '
        resources.ApplyResources(Me.txtTimeslagPause30, "txtTimeslagPause30")
        Me.txtTimeslagPause30.Name = "txtTimeslagPause30"
        '
        'lblTime
        '
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.Name = "lblTime"
        '
        'cboLugerAabneUnderTimeslag
        '
        Me.cboLugerAabneUnderTimeslag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLugerAabneUnderTimeslag.FormattingEnabled = True
        resources.ApplyResources(Me.cboLugerAabneUnderTimeslag, "cboLugerAabneUnderTimeslag")
        Me.cboLugerAabneUnderTimeslag.Name = "cboLugerAabneUnderTimeslag"
        '
        'txtTimeslagPuls00
        '
        resources.ApplyResources(Me.txtTimeslagPuls00, "txtTimeslagPuls00")
        Me.txtTimeslagPuls00.Name = "txtTimeslagPuls00"
        '
        'lblTimeslagPuls
        '
        resources.ApplyResources(Me.lblTimeslagPuls, "lblTimeslagPuls")
        Me.lblTimeslagPuls.Name = "lblTimeslagPuls"
        '
        'txtTimeslagPause00
        '
        resources.ApplyResources(Me.txtTimeslagPause00, "txtTimeslagPause00")
        Me.txtTimeslagPause00.Name = "txtTimeslagPause00"
        '
        'lblTimeslagPause
        '
        resources.ApplyResources(Me.lblTimeslagPause, "lblTimeslagPause")
        Me.lblTimeslagPause.Name = "lblTimeslagPause"
        '
        'lblLugerAabneUnderTimeslag
        '
        resources.ApplyResources(Me.lblLugerAabneUnderTimeslag, "lblLugerAabneUnderTimeslag")
        Me.lblLugerAabneUnderTimeslag.Name = "lblLugerAabneUnderTimeslag"
        '
        'TabPageSlag00
        '
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0545)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0515)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0530)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0500)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0445)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0415)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0430)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0400)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0345)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0315)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0330)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0300)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0245)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0215)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0230)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0200)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0145)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0115)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0130)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0100)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0045)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0015)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0030)
        Me.TabPageSlag00.Controls.Add(Me.cboSpilEfter0000)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0545)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0515)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0530)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0500)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0545)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0515)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0530)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0500)
        Me.TabPageSlag00.Controls.Add(Me.Label11)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0445)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0415)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0430)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0400)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0445)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0415)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0430)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0400)
        Me.TabPageSlag00.Controls.Add(Me.Label10)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0345)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0315)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0330)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0300)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0345)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0315)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0330)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0300)
        Me.TabPageSlag00.Controls.Add(Me.Label9)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0245)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0215)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0230)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0200)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0245)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0215)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0230)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0200)
        Me.TabPageSlag00.Controls.Add(Me.Label8)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0145)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0115)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0130)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0100)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0145)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0115)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0130)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0100)
        Me.TabPageSlag00.Controls.Add(Me.Label7)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0045)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0015)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0030)
        Me.TabPageSlag00.Controls.Add(Me.cboSpil0000)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0045)
        Me.TabPageSlag00.Controls.Add(Me.Label6)
        Me.TabPageSlag00.Controls.Add(Me.Label5)
        Me.TabPageSlag00.Controls.Add(Me.Label4)
        Me.TabPageSlag00.Controls.Add(Me.Label3)
        Me.TabPageSlag00.Controls.Add(Me.Label2)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0015)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0030)
        Me.TabPageSlag00.Controls.Add(Me.cboSlag0000)
        Me.TabPageSlag00.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.TabPageSlag00, "TabPageSlag00")
        Me.TabPageSlag00.Name = "TabPageSlag00"
        Me.TabPageSlag00.UseVisualStyleBackColor = True
        '
        'cboSpilEfter0545
        '
        Me.cboSpilEfter0545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0545, "cboSpilEfter0545")
        Me.cboSpilEfter0545.Name = "cboSpilEfter0545"
        '
        'cboSpilEfter0515
        '
        Me.cboSpilEfter0515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0515, "cboSpilEfter0515")
        Me.cboSpilEfter0515.Name = "cboSpilEfter0515"
        '
        'cboSpilEfter0530
        '
        Me.cboSpilEfter0530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0530, "cboSpilEfter0530")
        Me.cboSpilEfter0530.Name = "cboSpilEfter0530"
        '
        'cboSpilEfter0500
        '
        Me.cboSpilEfter0500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0500, "cboSpilEfter0500")
        Me.cboSpilEfter0500.Name = "cboSpilEfter0500"
        '
        'cboSpilEfter0445
        '
        Me.cboSpilEfter0445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0445, "cboSpilEfter0445")
        Me.cboSpilEfter0445.Name = "cboSpilEfter0445"
        '
        'cboSpilEfter0415
        '
        Me.cboSpilEfter0415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0415, "cboSpilEfter0415")
        Me.cboSpilEfter0415.Name = "cboSpilEfter0415"
        '
        'cboSpilEfter0430
        '
        Me.cboSpilEfter0430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0430, "cboSpilEfter0430")
        Me.cboSpilEfter0430.Name = "cboSpilEfter0430"
        '
        'cboSpilEfter0400
        '
        Me.cboSpilEfter0400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0400, "cboSpilEfter0400")
        Me.cboSpilEfter0400.Name = "cboSpilEfter0400"
        '
        'cboSpilEfter0345
        '
        Me.cboSpilEfter0345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0345, "cboSpilEfter0345")
        Me.cboSpilEfter0345.Name = "cboSpilEfter0345"
        '
        'cboSpilEfter0315
        '
        Me.cboSpilEfter0315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0315, "cboSpilEfter0315")
        Me.cboSpilEfter0315.Name = "cboSpilEfter0315"
        '
        'cboSpilEfter0330
        '
        Me.cboSpilEfter0330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0330, "cboSpilEfter0330")
        Me.cboSpilEfter0330.Name = "cboSpilEfter0330"
        '
        'cboSpilEfter0300
        '
        Me.cboSpilEfter0300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0300, "cboSpilEfter0300")
        Me.cboSpilEfter0300.Name = "cboSpilEfter0300"
        '
        'cboSpilEfter0245
        '
        Me.cboSpilEfter0245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0245, "cboSpilEfter0245")
        Me.cboSpilEfter0245.Name = "cboSpilEfter0245"
        '
        'cboSpilEfter0215
        '
        Me.cboSpilEfter0215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0215, "cboSpilEfter0215")
        Me.cboSpilEfter0215.Name = "cboSpilEfter0215"
        '
        'cboSpilEfter0230
        '
        Me.cboSpilEfter0230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0230, "cboSpilEfter0230")
        Me.cboSpilEfter0230.Name = "cboSpilEfter0230"
        '
        'cboSpilEfter0200
        '
        Me.cboSpilEfter0200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0200, "cboSpilEfter0200")
        Me.cboSpilEfter0200.Name = "cboSpilEfter0200"
        '
        'cboSpilEfter0145
        '
        Me.cboSpilEfter0145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0145, "cboSpilEfter0145")
        Me.cboSpilEfter0145.Name = "cboSpilEfter0145"
        '
        'cboSpilEfter0115
        '
        Me.cboSpilEfter0115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0115, "cboSpilEfter0115")
        Me.cboSpilEfter0115.Name = "cboSpilEfter0115"
        '
        'cboSpilEfter0130
        '
        Me.cboSpilEfter0130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0130, "cboSpilEfter0130")
        Me.cboSpilEfter0130.Name = "cboSpilEfter0130"
        '
        'cboSpilEfter0100
        '
        Me.cboSpilEfter0100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0100, "cboSpilEfter0100")
        Me.cboSpilEfter0100.Name = "cboSpilEfter0100"
        '
        'cboSpilEfter0045
        '
        Me.cboSpilEfter0045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0045, "cboSpilEfter0045")
        Me.cboSpilEfter0045.Name = "cboSpilEfter0045"
        '
        'cboSpilEfter0015
        '
        Me.cboSpilEfter0015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0015, "cboSpilEfter0015")
        Me.cboSpilEfter0015.Name = "cboSpilEfter0015"
        '
        'cboSpilEfter0030
        '
        Me.cboSpilEfter0030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0030, "cboSpilEfter0030")
        Me.cboSpilEfter0030.Name = "cboSpilEfter0030"
        '
        'cboSpilEfter0000
        '
        Me.cboSpilEfter0000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0000, "cboSpilEfter0000")
        Me.cboSpilEfter0000.Name = "cboSpilEfter0000"
        '
        'cboSpil0545
        '
        Me.cboSpil0545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0545, "cboSpil0545")
        Me.cboSpil0545.Name = "cboSpil0545"
        '
        'cboSpil0515
        '
        Me.cboSpil0515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0515, "cboSpil0515")
        Me.cboSpil0515.Name = "cboSpil0515"
        '
        'cboSpil0530
        '
        Me.cboSpil0530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0530, "cboSpil0530")
        Me.cboSpil0530.Name = "cboSpil0530"
        '
        'cboSpil0500
        '
        Me.cboSpil0500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0500, "cboSpil0500")
        Me.cboSpil0500.Name = "cboSpil0500"
        '
        'cboSlag0545
        '
        Me.cboSlag0545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0545, "cboSlag0545")
        Me.cboSlag0545.Name = "cboSlag0545"
        '
        'cboSlag0515
        '
        Me.cboSlag0515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0515, "cboSlag0515")
        Me.cboSlag0515.Name = "cboSlag0515"
        '
        'cboSlag0530
        '
        Me.cboSlag0530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0530, "cboSlag0530")
        Me.cboSlag0530.Name = "cboSlag0530"
        '
        'cboSlag0500
        '
        Me.cboSlag0500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0500, "cboSlag0500")
        Me.cboSlag0500.Name = "cboSlag0500"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'cboSpil0445
        '
        Me.cboSpil0445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0445, "cboSpil0445")
        Me.cboSpil0445.Name = "cboSpil0445"
        '
        'cboSpil0415
        '
        Me.cboSpil0415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0415, "cboSpil0415")
        Me.cboSpil0415.Name = "cboSpil0415"
        '
        'cboSpil0430
        '
        Me.cboSpil0430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0430, "cboSpil0430")
        Me.cboSpil0430.Name = "cboSpil0430"
        '
        'cboSpil0400
        '
        Me.cboSpil0400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0400, "cboSpil0400")
        Me.cboSpil0400.Name = "cboSpil0400"
        '
        'cboSlag0445
        '
        Me.cboSlag0445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0445, "cboSlag0445")
        Me.cboSlag0445.Name = "cboSlag0445"
        '
        'cboSlag0415
        '
        Me.cboSlag0415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0415, "cboSlag0415")
        Me.cboSlag0415.Name = "cboSlag0415"
        '
        'cboSlag0430
        '
        Me.cboSlag0430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0430, "cboSlag0430")
        Me.cboSlag0430.Name = "cboSlag0430"
        '
        'cboSlag0400
        '
        Me.cboSlag0400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0400, "cboSlag0400")
        Me.cboSlag0400.Name = "cboSlag0400"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'cboSpil0345
        '
        Me.cboSpil0345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0345, "cboSpil0345")
        Me.cboSpil0345.Name = "cboSpil0345"
        '
        'cboSpil0315
        '
        Me.cboSpil0315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0315, "cboSpil0315")
        Me.cboSpil0315.Name = "cboSpil0315"
        '
        'cboSpil0330
        '
        Me.cboSpil0330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0330, "cboSpil0330")
        Me.cboSpil0330.Name = "cboSpil0330"
        '
        'cboSpil0300
        '
        Me.cboSpil0300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0300, "cboSpil0300")
        Me.cboSpil0300.Name = "cboSpil0300"
        '
        'cboSlag0345
        '
        Me.cboSlag0345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0345, "cboSlag0345")
        Me.cboSlag0345.Name = "cboSlag0345"
        '
        'cboSlag0315
        '
        Me.cboSlag0315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0315, "cboSlag0315")
        Me.cboSlag0315.Name = "cboSlag0315"
        '
        'cboSlag0330
        '
        Me.cboSlag0330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0330, "cboSlag0330")
        Me.cboSlag0330.Name = "cboSlag0330"
        '
        'cboSlag0300
        '
        Me.cboSlag0300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0300, "cboSlag0300")
        Me.cboSlag0300.Name = "cboSlag0300"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'cboSpil0245
        '
        Me.cboSpil0245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0245, "cboSpil0245")
        Me.cboSpil0245.Name = "cboSpil0245"
        '
        'cboSpil0215
        '
        Me.cboSpil0215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0215, "cboSpil0215")
        Me.cboSpil0215.Name = "cboSpil0215"
        '
        'cboSpil0230
        '
        Me.cboSpil0230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0230, "cboSpil0230")
        Me.cboSpil0230.Name = "cboSpil0230"
        '
        'cboSpil0200
        '
        Me.cboSpil0200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0200, "cboSpil0200")
        Me.cboSpil0200.Name = "cboSpil0200"
        '
        'cboSlag0245
        '
        Me.cboSlag0245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0245, "cboSlag0245")
        Me.cboSlag0245.Name = "cboSlag0245"
        '
        'cboSlag0215
        '
        Me.cboSlag0215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0215, "cboSlag0215")
        Me.cboSlag0215.Name = "cboSlag0215"
        '
        'cboSlag0230
        '
        Me.cboSlag0230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0230, "cboSlag0230")
        Me.cboSlag0230.Name = "cboSlag0230"
        '
        'cboSlag0200
        '
        Me.cboSlag0200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0200, "cboSlag0200")
        Me.cboSlag0200.Name = "cboSlag0200"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cboSpil0145
        '
        Me.cboSpil0145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0145, "cboSpil0145")
        Me.cboSpil0145.Name = "cboSpil0145"
        '
        'cboSpil0115
        '
        Me.cboSpil0115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0115, "cboSpil0115")
        Me.cboSpil0115.Name = "cboSpil0115"
        '
        'cboSpil0130
        '
        Me.cboSpil0130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0130, "cboSpil0130")
        Me.cboSpil0130.Name = "cboSpil0130"
        '
        'cboSpil0100
        '
        Me.cboSpil0100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0100, "cboSpil0100")
        Me.cboSpil0100.Name = "cboSpil0100"
        '
        'cboSlag0145
        '
        Me.cboSlag0145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0145, "cboSlag0145")
        Me.cboSlag0145.Name = "cboSlag0145"
        '
        'cboSlag0115
        '
        Me.cboSlag0115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0115, "cboSlag0115")
        Me.cboSlag0115.Name = "cboSlag0115"
        '
        'cboSlag0130
        '
        Me.cboSlag0130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0130, "cboSlag0130")
        Me.cboSlag0130.Name = "cboSlag0130"
        '
        'cboSlag0100
        '
        Me.cboSlag0100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0100, "cboSlag0100")
        Me.cboSlag0100.Name = "cboSlag0100"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cboSpil0045
        '
        Me.cboSpil0045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0045, "cboSpil0045")
        Me.cboSpil0045.Name = "cboSpil0045"
        '
        'cboSpil0015
        '
        Me.cboSpil0015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0015, "cboSpil0015")
        Me.cboSpil0015.Name = "cboSpil0015"
        '
        'cboSpil0030
        '
        Me.cboSpil0030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0030, "cboSpil0030")
        Me.cboSpil0030.Name = "cboSpil0030"
        '
        'cboSpil0000
        '
        Me.cboSpil0000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0000, "cboSpil0000")
        Me.cboSpil0000.Name = "cboSpil0000"
        '
        'cboSlag0045
        '
        Me.cboSlag0045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0045, "cboSlag0045")
        Me.cboSlag0045.Name = "cboSlag0045"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboSlag0015
        '
        Me.cboSlag0015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0015, "cboSlag0015")
        Me.cboSlag0015.Name = "cboSlag0015"
        '
        'cboSlag0030
        '
        Me.cboSlag0030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0030, "cboSlag0030")
        Me.cboSlag0030.Name = "cboSlag0030"
        '
        'cboSlag0000
        '
        Me.cboSlag0000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0000, "cboSlag0000")
        Me.cboSlag0000.Name = "cboSlag0000"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TabPageSlag01
        '
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1145)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1115)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1130)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1100)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1045)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1015)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1030)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter1000)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0945)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0915)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0930)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0900)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0745)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0715)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0730)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0700)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0845)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0815)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0830)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0800)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0645)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0615)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0630)
        Me.TabPageSlag01.Controls.Add(Me.cboSpilEfter0600)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1145)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1115)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1130)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1100)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1145)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1115)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1130)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1100)
        Me.TabPageSlag01.Controls.Add(Me.Label12)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1045)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1015)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1030)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil1000)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1045)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1015)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1030)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag1000)
        Me.TabPageSlag01.Controls.Add(Me.Label13)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0945)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0915)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0930)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0900)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0945)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0915)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0930)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0900)
        Me.TabPageSlag01.Controls.Add(Me.Label14)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0845)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0815)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0830)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0800)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0845)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0815)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0830)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0800)
        Me.TabPageSlag01.Controls.Add(Me.Label15)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0745)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0715)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0730)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0700)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0745)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0715)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0730)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0700)
        Me.TabPageSlag01.Controls.Add(Me.Label16)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0645)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0615)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0630)
        Me.TabPageSlag01.Controls.Add(Me.cboSpil0600)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0645)
        Me.TabPageSlag01.Controls.Add(Me.Label17)
        Me.TabPageSlag01.Controls.Add(Me.Label18)
        Me.TabPageSlag01.Controls.Add(Me.Label19)
        Me.TabPageSlag01.Controls.Add(Me.Label20)
        Me.TabPageSlag01.Controls.Add(Me.Label21)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0615)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0630)
        Me.TabPageSlag01.Controls.Add(Me.cboSlag0600)
        Me.TabPageSlag01.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.TabPageSlag01, "TabPageSlag01")
        Me.TabPageSlag01.Name = "TabPageSlag01"
        Me.TabPageSlag01.UseVisualStyleBackColor = True
        '
        'cboSpilEfter1145
        '
        Me.cboSpilEfter1145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1145, "cboSpilEfter1145")
        Me.cboSpilEfter1145.Name = "cboSpilEfter1145"
        '
        'cboSpilEfter1115
        '
        Me.cboSpilEfter1115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1115, "cboSpilEfter1115")
        Me.cboSpilEfter1115.Name = "cboSpilEfter1115"
        '
        'cboSpilEfter1130
        '
        Me.cboSpilEfter1130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1130, "cboSpilEfter1130")
        Me.cboSpilEfter1130.Name = "cboSpilEfter1130"
        '
        'cboSpilEfter1100
        '
        Me.cboSpilEfter1100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1100, "cboSpilEfter1100")
        Me.cboSpilEfter1100.Name = "cboSpilEfter1100"
        '
        'cboSpilEfter1045
        '
        Me.cboSpilEfter1045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1045, "cboSpilEfter1045")
        Me.cboSpilEfter1045.Name = "cboSpilEfter1045"
        '
        'cboSpilEfter1015
        '
        Me.cboSpilEfter1015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1015, "cboSpilEfter1015")
        Me.cboSpilEfter1015.Name = "cboSpilEfter1015"
        '
        'cboSpilEfter1030
        '
        Me.cboSpilEfter1030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1030, "cboSpilEfter1030")
        Me.cboSpilEfter1030.Name = "cboSpilEfter1030"
        '
        'cboSpilEfter1000
        '
        Me.cboSpilEfter1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1000, "cboSpilEfter1000")
        Me.cboSpilEfter1000.Name = "cboSpilEfter1000"
        '
        'cboSpilEfter0945
        '
        Me.cboSpilEfter0945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0945, "cboSpilEfter0945")
        Me.cboSpilEfter0945.Name = "cboSpilEfter0945"
        '
        'cboSpilEfter0915
        '
        Me.cboSpilEfter0915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0915, "cboSpilEfter0915")
        Me.cboSpilEfter0915.Name = "cboSpilEfter0915"
        '
        'cboSpilEfter0930
        '
        Me.cboSpilEfter0930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0930, "cboSpilEfter0930")
        Me.cboSpilEfter0930.Name = "cboSpilEfter0930"
        '
        'cboSpilEfter0900
        '
        Me.cboSpilEfter0900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0900, "cboSpilEfter0900")
        Me.cboSpilEfter0900.Name = "cboSpilEfter0900"
        '
        'cboSpilEfter0745
        '
        Me.cboSpilEfter0745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0745, "cboSpilEfter0745")
        Me.cboSpilEfter0745.Name = "cboSpilEfter0745"
        '
        'cboSpilEfter0715
        '
        Me.cboSpilEfter0715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0715, "cboSpilEfter0715")
        Me.cboSpilEfter0715.Name = "cboSpilEfter0715"
        '
        'cboSpilEfter0730
        '
        Me.cboSpilEfter0730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0730, "cboSpilEfter0730")
        Me.cboSpilEfter0730.Name = "cboSpilEfter0730"
        '
        'cboSpilEfter0700
        '
        Me.cboSpilEfter0700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0700, "cboSpilEfter0700")
        Me.cboSpilEfter0700.Name = "cboSpilEfter0700"
        '
        'cboSpilEfter0845
        '
        Me.cboSpilEfter0845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0845, "cboSpilEfter0845")
        Me.cboSpilEfter0845.Name = "cboSpilEfter0845"
        '
        'cboSpilEfter0815
        '
        Me.cboSpilEfter0815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0815, "cboSpilEfter0815")
        Me.cboSpilEfter0815.Name = "cboSpilEfter0815"
        '
        'cboSpilEfter0830
        '
        Me.cboSpilEfter0830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0830, "cboSpilEfter0830")
        Me.cboSpilEfter0830.Name = "cboSpilEfter0830"
        '
        'cboSpilEfter0800
        '
        Me.cboSpilEfter0800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0800, "cboSpilEfter0800")
        Me.cboSpilEfter0800.Name = "cboSpilEfter0800"
        '
        'cboSpilEfter0645
        '
        Me.cboSpilEfter0645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0645, "cboSpilEfter0645")
        Me.cboSpilEfter0645.Name = "cboSpilEfter0645"
        '
        'cboSpilEfter0615
        '
        Me.cboSpilEfter0615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0615, "cboSpilEfter0615")
        Me.cboSpilEfter0615.Name = "cboSpilEfter0615"
        '
        'cboSpilEfter0630
        '
        Me.cboSpilEfter0630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0630, "cboSpilEfter0630")
        Me.cboSpilEfter0630.Name = "cboSpilEfter0630"
        '
        'cboSpilEfter0600
        '
        Me.cboSpilEfter0600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter0600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter0600, "cboSpilEfter0600")
        Me.cboSpilEfter0600.Name = "cboSpilEfter0600"
        '
        'cboSpil1145
        '
        Me.cboSpil1145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1145, "cboSpil1145")
        Me.cboSpil1145.Name = "cboSpil1145"
        '
        'cboSpil1115
        '
        Me.cboSpil1115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1115, "cboSpil1115")
        Me.cboSpil1115.Name = "cboSpil1115"
        '
        'cboSpil1130
        '
        Me.cboSpil1130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1130, "cboSpil1130")
        Me.cboSpil1130.Name = "cboSpil1130"
        '
        'cboSpil1100
        '
        Me.cboSpil1100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1100, "cboSpil1100")
        Me.cboSpil1100.Name = "cboSpil1100"
        '
        'cboSlag1145
        '
        Me.cboSlag1145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1145, "cboSlag1145")
        Me.cboSlag1145.Name = "cboSlag1145"
        '
        'cboSlag1115
        '
        Me.cboSlag1115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1115, "cboSlag1115")
        Me.cboSlag1115.Name = "cboSlag1115"
        '
        'cboSlag1130
        '
        Me.cboSlag1130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1130, "cboSlag1130")
        Me.cboSlag1130.Name = "cboSlag1130"
        '
        'cboSlag1100
        '
        Me.cboSlag1100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1100, "cboSlag1100")
        Me.cboSlag1100.Name = "cboSlag1100"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'cboSpil1045
        '
        Me.cboSpil1045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1045, "cboSpil1045")
        Me.cboSpil1045.Name = "cboSpil1045"
        '
        'cboSpil1015
        '
        Me.cboSpil1015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1015, "cboSpil1015")
        Me.cboSpil1015.Name = "cboSpil1015"
        '
        'cboSpil1030
        '
        Me.cboSpil1030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1030, "cboSpil1030")
        Me.cboSpil1030.Name = "cboSpil1030"
        '
        'cboSpil1000
        '
        Me.cboSpil1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1000, "cboSpil1000")
        Me.cboSpil1000.Name = "cboSpil1000"
        '
        'cboSlag1045
        '
        Me.cboSlag1045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1045, "cboSlag1045")
        Me.cboSlag1045.Name = "cboSlag1045"
        '
        'cboSlag1015
        '
        Me.cboSlag1015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1015, "cboSlag1015")
        Me.cboSlag1015.Name = "cboSlag1015"
        '
        'cboSlag1030
        '
        Me.cboSlag1030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1030, "cboSlag1030")
        Me.cboSlag1030.Name = "cboSlag1030"
        '
        'cboSlag1000
        '
        Me.cboSlag1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1000, "cboSlag1000")
        Me.cboSlag1000.Name = "cboSlag1000"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cboSpil0945
        '
        Me.cboSpil0945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0945, "cboSpil0945")
        Me.cboSpil0945.Name = "cboSpil0945"
        '
        'cboSpil0915
        '
        Me.cboSpil0915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0915, "cboSpil0915")
        Me.cboSpil0915.Name = "cboSpil0915"
        '
        'cboSpil0930
        '
        Me.cboSpil0930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0930, "cboSpil0930")
        Me.cboSpil0930.Name = "cboSpil0930"
        '
        'cboSpil0900
        '
        Me.cboSpil0900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0900, "cboSpil0900")
        Me.cboSpil0900.Name = "cboSpil0900"
        '
        'cboSlag0945
        '
        Me.cboSlag0945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0945, "cboSlag0945")
        Me.cboSlag0945.Name = "cboSlag0945"
        '
        'cboSlag0915
        '
        Me.cboSlag0915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0915, "cboSlag0915")
        Me.cboSlag0915.Name = "cboSlag0915"
        '
        'cboSlag0930
        '
        Me.cboSlag0930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0930, "cboSlag0930")
        Me.cboSlag0930.Name = "cboSlag0930"
        '
        'cboSlag0900
        '
        Me.cboSlag0900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0900, "cboSlag0900")
        Me.cboSlag0900.Name = "cboSlag0900"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'cboSpil0845
        '
        Me.cboSpil0845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0845, "cboSpil0845")
        Me.cboSpil0845.Name = "cboSpil0845"
        '
        'cboSpil0815
        '
        Me.cboSpil0815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0815, "cboSpil0815")
        Me.cboSpil0815.Name = "cboSpil0815"
        '
        'cboSpil0830
        '
        Me.cboSpil0830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0830, "cboSpil0830")
        Me.cboSpil0830.Name = "cboSpil0830"
        '
        'cboSpil0800
        '
        Me.cboSpil0800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0800, "cboSpil0800")
        Me.cboSpil0800.Name = "cboSpil0800"
        '
        'cboSlag0845
        '
        Me.cboSlag0845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0845, "cboSlag0845")
        Me.cboSlag0845.Name = "cboSlag0845"
        '
        'cboSlag0815
        '
        Me.cboSlag0815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0815, "cboSlag0815")
        Me.cboSlag0815.Name = "cboSlag0815"
        '
        'cboSlag0830
        '
        Me.cboSlag0830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0830, "cboSlag0830")
        Me.cboSlag0830.Name = "cboSlag0830"
        '
        'cboSlag0800
        '
        Me.cboSlag0800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0800, "cboSlag0800")
        Me.cboSlag0800.Name = "cboSlag0800"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'cboSpil0745
        '
        Me.cboSpil0745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0745, "cboSpil0745")
        Me.cboSpil0745.Name = "cboSpil0745"
        '
        'cboSpil0715
        '
        Me.cboSpil0715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0715, "cboSpil0715")
        Me.cboSpil0715.Name = "cboSpil0715"
        '
        'cboSpil0730
        '
        Me.cboSpil0730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0730, "cboSpil0730")
        Me.cboSpil0730.Name = "cboSpil0730"
        '
        'cboSpil0700
        '
        Me.cboSpil0700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0700, "cboSpil0700")
        Me.cboSpil0700.Name = "cboSpil0700"
        '
        'cboSlag0745
        '
        Me.cboSlag0745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0745, "cboSlag0745")
        Me.cboSlag0745.Name = "cboSlag0745"
        '
        'cboSlag0715
        '
        Me.cboSlag0715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0715, "cboSlag0715")
        Me.cboSlag0715.Name = "cboSlag0715"
        '
        'cboSlag0730
        '
        Me.cboSlag0730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0730, "cboSlag0730")
        Me.cboSlag0730.Name = "cboSlag0730"
        '
        'cboSlag0700
        '
        Me.cboSlag0700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0700, "cboSlag0700")
        Me.cboSlag0700.Name = "cboSlag0700"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'cboSpil0645
        '
        Me.cboSpil0645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0645, "cboSpil0645")
        Me.cboSpil0645.Name = "cboSpil0645"
        '
        'cboSpil0615
        '
        Me.cboSpil0615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0615, "cboSpil0615")
        Me.cboSpil0615.Name = "cboSpil0615"
        '
        'cboSpil0630
        '
        Me.cboSpil0630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0630, "cboSpil0630")
        Me.cboSpil0630.Name = "cboSpil0630"
        '
        'cboSpil0600
        '
        Me.cboSpil0600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil0600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil0600, "cboSpil0600")
        Me.cboSpil0600.Name = "cboSpil0600"
        '
        'cboSlag0645
        '
        Me.cboSlag0645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0645, "cboSlag0645")
        Me.cboSlag0645.Name = "cboSlag0645"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'cboSlag0615
        '
        Me.cboSlag0615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0615, "cboSlag0615")
        Me.cboSlag0615.Name = "cboSlag0615"
        '
        'cboSlag0630
        '
        Me.cboSlag0630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0630, "cboSlag0630")
        Me.cboSlag0630.Name = "cboSlag0630"
        '
        'cboSlag0600
        '
        Me.cboSlag0600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag0600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag0600, "cboSlag0600")
        Me.cboSlag0600.Name = "cboSlag0600"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'TabPageSlag02
        '
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1745)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1715)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1730)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1700)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1645)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1615)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1630)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1600)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1545)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1515)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1530)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1500)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1445)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1415)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1430)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1400)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1345)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1315)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1330)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1300)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1245)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1215)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1230)
        Me.TabPageSlag02.Controls.Add(Me.cboSpilEfter1200)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1745)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1715)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1730)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1700)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1745)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1715)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1730)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1700)
        Me.TabPageSlag02.Controls.Add(Me.Label23)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1645)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1615)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1630)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1600)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1645)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1615)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1630)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1600)
        Me.TabPageSlag02.Controls.Add(Me.Label24)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1545)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1515)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1530)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1500)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1545)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1515)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1530)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1500)
        Me.TabPageSlag02.Controls.Add(Me.Label25)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1445)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1415)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1430)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1400)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1445)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1415)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1430)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1400)
        Me.TabPageSlag02.Controls.Add(Me.Label26)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1345)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1315)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1330)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1300)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1345)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1315)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1330)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1300)
        Me.TabPageSlag02.Controls.Add(Me.Label27)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1245)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1215)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1230)
        Me.TabPageSlag02.Controls.Add(Me.cboSpil1200)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1245)
        Me.TabPageSlag02.Controls.Add(Me.Label28)
        Me.TabPageSlag02.Controls.Add(Me.Label29)
        Me.TabPageSlag02.Controls.Add(Me.Label30)
        Me.TabPageSlag02.Controls.Add(Me.Label31)
        Me.TabPageSlag02.Controls.Add(Me.Label32)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1215)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1230)
        Me.TabPageSlag02.Controls.Add(Me.cboSlag1200)
        Me.TabPageSlag02.Controls.Add(Me.Label33)
        resources.ApplyResources(Me.TabPageSlag02, "TabPageSlag02")
        Me.TabPageSlag02.Name = "TabPageSlag02"
        Me.TabPageSlag02.UseVisualStyleBackColor = True
        '
        'cboSpilEfter1745
        '
        Me.cboSpilEfter1745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1745, "cboSpilEfter1745")
        Me.cboSpilEfter1745.Name = "cboSpilEfter1745"
        '
        'cboSpilEfter1715
        '
        Me.cboSpilEfter1715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1715, "cboSpilEfter1715")
        Me.cboSpilEfter1715.Name = "cboSpilEfter1715"
        '
        'cboSpilEfter1730
        '
        Me.cboSpilEfter1730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1730, "cboSpilEfter1730")
        Me.cboSpilEfter1730.Name = "cboSpilEfter1730"
        '
        'cboSpilEfter1700
        '
        Me.cboSpilEfter1700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1700, "cboSpilEfter1700")
        Me.cboSpilEfter1700.Name = "cboSpilEfter1700"
        '
        'cboSpilEfter1645
        '
        Me.cboSpilEfter1645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1645, "cboSpilEfter1645")
        Me.cboSpilEfter1645.Name = "cboSpilEfter1645"
        '
        'cboSpilEfter1615
        '
        Me.cboSpilEfter1615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1615, "cboSpilEfter1615")
        Me.cboSpilEfter1615.Name = "cboSpilEfter1615"
        '
        'cboSpilEfter1630
        '
        Me.cboSpilEfter1630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1630, "cboSpilEfter1630")
        Me.cboSpilEfter1630.Name = "cboSpilEfter1630"
        '
        'cboSpilEfter1600
        '
        Me.cboSpilEfter1600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1600, "cboSpilEfter1600")
        Me.cboSpilEfter1600.Name = "cboSpilEfter1600"
        '
        'cboSpilEfter1545
        '
        Me.cboSpilEfter1545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1545, "cboSpilEfter1545")
        Me.cboSpilEfter1545.Name = "cboSpilEfter1545"
        '
        'cboSpilEfter1515
        '
        Me.cboSpilEfter1515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1515, "cboSpilEfter1515")
        Me.cboSpilEfter1515.Name = "cboSpilEfter1515"
        '
        'cboSpilEfter1530
        '
        Me.cboSpilEfter1530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1530, "cboSpilEfter1530")
        Me.cboSpilEfter1530.Name = "cboSpilEfter1530"
        '
        'cboSpilEfter1500
        '
        Me.cboSpilEfter1500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1500, "cboSpilEfter1500")
        Me.cboSpilEfter1500.Name = "cboSpilEfter1500"
        '
        'cboSpilEfter1445
        '
        Me.cboSpilEfter1445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1445, "cboSpilEfter1445")
        Me.cboSpilEfter1445.Name = "cboSpilEfter1445"
        '
        'cboSpilEfter1415
        '
        Me.cboSpilEfter1415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1415, "cboSpilEfter1415")
        Me.cboSpilEfter1415.Name = "cboSpilEfter1415"
        '
        'cboSpilEfter1430
        '
        Me.cboSpilEfter1430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1430, "cboSpilEfter1430")
        Me.cboSpilEfter1430.Name = "cboSpilEfter1430"
        '
        'cboSpilEfter1400
        '
        Me.cboSpilEfter1400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1400, "cboSpilEfter1400")
        Me.cboSpilEfter1400.Name = "cboSpilEfter1400"
        '
        'cboSpilEfter1345
        '
        Me.cboSpilEfter1345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1345, "cboSpilEfter1345")
        Me.cboSpilEfter1345.Name = "cboSpilEfter1345"
        '
        'cboSpilEfter1315
        '
        Me.cboSpilEfter1315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1315, "cboSpilEfter1315")
        Me.cboSpilEfter1315.Name = "cboSpilEfter1315"
        '
        'cboSpilEfter1330
        '
        Me.cboSpilEfter1330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1330, "cboSpilEfter1330")
        Me.cboSpilEfter1330.Name = "cboSpilEfter1330"
        '
        'cboSpilEfter1300
        '
        Me.cboSpilEfter1300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1300, "cboSpilEfter1300")
        Me.cboSpilEfter1300.Name = "cboSpilEfter1300"
        '
        'cboSpilEfter1245
        '
        Me.cboSpilEfter1245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1245, "cboSpilEfter1245")
        Me.cboSpilEfter1245.Name = "cboSpilEfter1245"
        '
        'cboSpilEfter1215
        '
        Me.cboSpilEfter1215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1215, "cboSpilEfter1215")
        Me.cboSpilEfter1215.Name = "cboSpilEfter1215"
        '
        'cboSpilEfter1230
        '
        Me.cboSpilEfter1230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1230, "cboSpilEfter1230")
        Me.cboSpilEfter1230.Name = "cboSpilEfter1230"
        '
        'cboSpilEfter1200
        '
        Me.cboSpilEfter1200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1200, "cboSpilEfter1200")
        Me.cboSpilEfter1200.Name = "cboSpilEfter1200"
        '
        'cboSpil1745
        '
        Me.cboSpil1745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1745, "cboSpil1745")
        Me.cboSpil1745.Name = "cboSpil1745"
        '
        'cboSpil1715
        '
        Me.cboSpil1715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1715, "cboSpil1715")
        Me.cboSpil1715.Name = "cboSpil1715"
        '
        'cboSpil1730
        '
        Me.cboSpil1730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1730, "cboSpil1730")
        Me.cboSpil1730.Name = "cboSpil1730"
        '
        'cboSpil1700
        '
        Me.cboSpil1700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1700, "cboSpil1700")
        Me.cboSpil1700.Name = "cboSpil1700"
        '
        'cboSlag1745
        '
        Me.cboSlag1745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1745.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1745, "cboSlag1745")
        Me.cboSlag1745.Name = "cboSlag1745"
        '
        'cboSlag1715
        '
        Me.cboSlag1715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1715.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1715, "cboSlag1715")
        Me.cboSlag1715.Name = "cboSlag1715"
        '
        'cboSlag1730
        '
        Me.cboSlag1730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1730.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1730, "cboSlag1730")
        Me.cboSlag1730.Name = "cboSlag1730"
        '
        'cboSlag1700
        '
        Me.cboSlag1700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1700.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1700, "cboSlag1700")
        Me.cboSlag1700.Name = "cboSlag1700"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'cboSpil1645
        '
        Me.cboSpil1645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1645, "cboSpil1645")
        Me.cboSpil1645.Name = "cboSpil1645"
        '
        'cboSpil1615
        '
        Me.cboSpil1615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1615, "cboSpil1615")
        Me.cboSpil1615.Name = "cboSpil1615"
        '
        'cboSpil1630
        '
        Me.cboSpil1630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1630, "cboSpil1630")
        Me.cboSpil1630.Name = "cboSpil1630"
        '
        'cboSpil1600
        '
        Me.cboSpil1600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1600, "cboSpil1600")
        Me.cboSpil1600.Name = "cboSpil1600"
        '
        'cboSlag1645
        '
        Me.cboSlag1645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1645.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1645, "cboSlag1645")
        Me.cboSlag1645.Name = "cboSlag1645"
        '
        'cboSlag1615
        '
        Me.cboSlag1615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1615.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1615, "cboSlag1615")
        Me.cboSlag1615.Name = "cboSlag1615"
        '
        'cboSlag1630
        '
        Me.cboSlag1630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1630.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1630, "cboSlag1630")
        Me.cboSlag1630.Name = "cboSlag1630"
        '
        'cboSlag1600
        '
        Me.cboSlag1600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1600.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1600, "cboSlag1600")
        Me.cboSlag1600.Name = "cboSlag1600"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'cboSpil1545
        '
        Me.cboSpil1545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1545, "cboSpil1545")
        Me.cboSpil1545.Name = "cboSpil1545"
        '
        'cboSpil1515
        '
        Me.cboSpil1515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1515, "cboSpil1515")
        Me.cboSpil1515.Name = "cboSpil1515"
        '
        'cboSpil1530
        '
        Me.cboSpil1530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1530, "cboSpil1530")
        Me.cboSpil1530.Name = "cboSpil1530"
        '
        'cboSpil1500
        '
        Me.cboSpil1500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1500, "cboSpil1500")
        Me.cboSpil1500.Name = "cboSpil1500"
        '
        'cboSlag1545
        '
        Me.cboSlag1545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1545.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1545, "cboSlag1545")
        Me.cboSlag1545.Name = "cboSlag1545"
        '
        'cboSlag1515
        '
        Me.cboSlag1515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1515.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1515, "cboSlag1515")
        Me.cboSlag1515.Name = "cboSlag1515"
        '
        'cboSlag1530
        '
        Me.cboSlag1530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1530.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1530, "cboSlag1530")
        Me.cboSlag1530.Name = "cboSlag1530"
        '
        'cboSlag1500
        '
        Me.cboSlag1500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1500.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1500, "cboSlag1500")
        Me.cboSlag1500.Name = "cboSlag1500"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'cboSpil1445
        '
        Me.cboSpil1445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1445, "cboSpil1445")
        Me.cboSpil1445.Name = "cboSpil1445"
        '
        'cboSpil1415
        '
        Me.cboSpil1415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1415, "cboSpil1415")
        Me.cboSpil1415.Name = "cboSpil1415"
        '
        'cboSpil1430
        '
        Me.cboSpil1430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1430, "cboSpil1430")
        Me.cboSpil1430.Name = "cboSpil1430"
        '
        'cboSpil1400
        '
        Me.cboSpil1400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1400, "cboSpil1400")
        Me.cboSpil1400.Name = "cboSpil1400"
        '
        'cboSlag1445
        '
        Me.cboSlag1445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1445.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1445, "cboSlag1445")
        Me.cboSlag1445.Name = "cboSlag1445"
        '
        'cboSlag1415
        '
        Me.cboSlag1415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1415.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1415, "cboSlag1415")
        Me.cboSlag1415.Name = "cboSlag1415"
        '
        'cboSlag1430
        '
        Me.cboSlag1430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1430.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1430, "cboSlag1430")
        Me.cboSlag1430.Name = "cboSlag1430"
        '
        'cboSlag1400
        '
        Me.cboSlag1400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1400.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1400, "cboSlag1400")
        Me.cboSlag1400.Name = "cboSlag1400"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'cboSpil1345
        '
        Me.cboSpil1345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1345, "cboSpil1345")
        Me.cboSpil1345.Name = "cboSpil1345"
        '
        'cboSpil1315
        '
        Me.cboSpil1315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1315, "cboSpil1315")
        Me.cboSpil1315.Name = "cboSpil1315"
        '
        'cboSpil1330
        '
        Me.cboSpil1330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1330, "cboSpil1330")
        Me.cboSpil1330.Name = "cboSpil1330"
        '
        'cboSpil1300
        '
        Me.cboSpil1300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1300, "cboSpil1300")
        Me.cboSpil1300.Name = "cboSpil1300"
        '
        'cboSlag1345
        '
        Me.cboSlag1345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1345, "cboSlag1345")
        Me.cboSlag1345.Name = "cboSlag1345"
        '
        'cboSlag1315
        '
        Me.cboSlag1315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1315, "cboSlag1315")
        Me.cboSlag1315.Name = "cboSlag1315"
        '
        'cboSlag1330
        '
        Me.cboSlag1330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1330, "cboSlag1330")
        Me.cboSlag1330.Name = "cboSlag1330"
        '
        'cboSlag1300
        '
        Me.cboSlag1300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1300, "cboSlag1300")
        Me.cboSlag1300.Name = "cboSlag1300"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'cboSpil1245
        '
        Me.cboSpil1245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1245, "cboSpil1245")
        Me.cboSpil1245.Name = "cboSpil1245"
        '
        'cboSpil1215
        '
        Me.cboSpil1215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1215, "cboSpil1215")
        Me.cboSpil1215.Name = "cboSpil1215"
        '
        'cboSpil1230
        '
        Me.cboSpil1230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1230, "cboSpil1230")
        Me.cboSpil1230.Name = "cboSpil1230"
        '
        'cboSpil1200
        '
        Me.cboSpil1200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1200, "cboSpil1200")
        Me.cboSpil1200.Name = "cboSpil1200"
        '
        'cboSlag1245
        '
        Me.cboSlag1245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1245, "cboSlag1245")
        Me.cboSlag1245.Name = "cboSlag1245"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'cboSlag1215
        '
        Me.cboSlag1215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1215, "cboSlag1215")
        Me.cboSlag1215.Name = "cboSlag1215"
        '
        'cboSlag1230
        '
        Me.cboSlag1230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1230, "cboSlag1230")
        Me.cboSlag1230.Name = "cboSlag1230"
        '
        'cboSlag1200
        '
        Me.cboSlag1200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1200, "cboSlag1200")
        Me.cboSlag1200.Name = "cboSlag1200"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'TabPageSlag03
        '
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2345)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2315)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2330)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2300)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2245)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2215)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2230)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2200)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2145)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2115)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2130)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2100)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2045)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2015)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2030)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter2000)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1945)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1915)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1930)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1900)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1845)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1815)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1830)
        Me.TabPageSlag03.Controls.Add(Me.cboSpilEfter1800)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2345)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2315)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2330)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2300)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2345)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2315)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2330)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2300)
        Me.TabPageSlag03.Controls.Add(Me.Label34)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2245)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2215)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2230)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2200)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2245)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2215)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2230)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2200)
        Me.TabPageSlag03.Controls.Add(Me.Label35)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2145)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2115)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2130)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2100)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2145)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2115)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2130)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2100)
        Me.TabPageSlag03.Controls.Add(Me.Label36)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2045)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2015)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2030)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil2000)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2045)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2015)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2030)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag2000)
        Me.TabPageSlag03.Controls.Add(Me.Label37)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1945)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1915)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1930)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1900)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1945)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1915)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1930)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1900)
        Me.TabPageSlag03.Controls.Add(Me.Label38)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1845)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1815)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1830)
        Me.TabPageSlag03.Controls.Add(Me.cboSpil1800)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1845)
        Me.TabPageSlag03.Controls.Add(Me.Label39)
        Me.TabPageSlag03.Controls.Add(Me.Label40)
        Me.TabPageSlag03.Controls.Add(Me.Label41)
        Me.TabPageSlag03.Controls.Add(Me.Label42)
        Me.TabPageSlag03.Controls.Add(Me.Label43)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1815)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1830)
        Me.TabPageSlag03.Controls.Add(Me.cboSlag1800)
        Me.TabPageSlag03.Controls.Add(Me.Label44)
        resources.ApplyResources(Me.TabPageSlag03, "TabPageSlag03")
        Me.TabPageSlag03.Name = "TabPageSlag03"
        Me.TabPageSlag03.UseVisualStyleBackColor = True
        '
        'cboSpilEfter2345
        '
        Me.cboSpilEfter2345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2345, "cboSpilEfter2345")
        Me.cboSpilEfter2345.Name = "cboSpilEfter2345"
        '
        'cboSpilEfter2315
        '
        Me.cboSpilEfter2315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2315, "cboSpilEfter2315")
        Me.cboSpilEfter2315.Name = "cboSpilEfter2315"
        '
        'cboSpilEfter2330
        '
        Me.cboSpilEfter2330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2330, "cboSpilEfter2330")
        Me.cboSpilEfter2330.Name = "cboSpilEfter2330"
        '
        'cboSpilEfter2300
        '
        Me.cboSpilEfter2300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2300, "cboSpilEfter2300")
        Me.cboSpilEfter2300.Name = "cboSpilEfter2300"
        '
        'cboSpilEfter2245
        '
        Me.cboSpilEfter2245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2245, "cboSpilEfter2245")
        Me.cboSpilEfter2245.Name = "cboSpilEfter2245"
        '
        'cboSpilEfter2215
        '
        Me.cboSpilEfter2215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2215, "cboSpilEfter2215")
        Me.cboSpilEfter2215.Name = "cboSpilEfter2215"
        '
        'cboSpilEfter2230
        '
        Me.cboSpilEfter2230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2230, "cboSpilEfter2230")
        Me.cboSpilEfter2230.Name = "cboSpilEfter2230"
        '
        'cboSpilEfter2200
        '
        Me.cboSpilEfter2200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2200, "cboSpilEfter2200")
        Me.cboSpilEfter2200.Name = "cboSpilEfter2200"
        '
        'cboSpilEfter2145
        '
        Me.cboSpilEfter2145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2145, "cboSpilEfter2145")
        Me.cboSpilEfter2145.Name = "cboSpilEfter2145"
        '
        'cboSpilEfter2115
        '
        Me.cboSpilEfter2115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2115, "cboSpilEfter2115")
        Me.cboSpilEfter2115.Name = "cboSpilEfter2115"
        '
        'cboSpilEfter2130
        '
        Me.cboSpilEfter2130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2130, "cboSpilEfter2130")
        Me.cboSpilEfter2130.Name = "cboSpilEfter2130"
        '
        'cboSpilEfter2100
        '
        Me.cboSpilEfter2100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2100, "cboSpilEfter2100")
        Me.cboSpilEfter2100.Name = "cboSpilEfter2100"
        '
        'cboSpilEfter2045
        '
        Me.cboSpilEfter2045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2045, "cboSpilEfter2045")
        Me.cboSpilEfter2045.Name = "cboSpilEfter2045"
        '
        'cboSpilEfter2015
        '
        Me.cboSpilEfter2015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2015, "cboSpilEfter2015")
        Me.cboSpilEfter2015.Name = "cboSpilEfter2015"
        '
        'cboSpilEfter2030
        '
        Me.cboSpilEfter2030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2030, "cboSpilEfter2030")
        Me.cboSpilEfter2030.Name = "cboSpilEfter2030"
        '
        'cboSpilEfter2000
        '
        Me.cboSpilEfter2000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter2000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter2000, "cboSpilEfter2000")
        Me.cboSpilEfter2000.Name = "cboSpilEfter2000"
        '
        'cboSpilEfter1945
        '
        Me.cboSpilEfter1945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1945, "cboSpilEfter1945")
        Me.cboSpilEfter1945.Name = "cboSpilEfter1945"
        '
        'cboSpilEfter1915
        '
        Me.cboSpilEfter1915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1915, "cboSpilEfter1915")
        Me.cboSpilEfter1915.Name = "cboSpilEfter1915"
        '
        'cboSpilEfter1930
        '
        Me.cboSpilEfter1930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1930, "cboSpilEfter1930")
        Me.cboSpilEfter1930.Name = "cboSpilEfter1930"
        '
        'cboSpilEfter1900
        '
        Me.cboSpilEfter1900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1900, "cboSpilEfter1900")
        Me.cboSpilEfter1900.Name = "cboSpilEfter1900"
        '
        'cboSpilEfter1845
        '
        Me.cboSpilEfter1845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1845, "cboSpilEfter1845")
        Me.cboSpilEfter1845.Name = "cboSpilEfter1845"
        '
        'cboSpilEfter1815
        '
        Me.cboSpilEfter1815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1815, "cboSpilEfter1815")
        Me.cboSpilEfter1815.Name = "cboSpilEfter1815"
        '
        'cboSpilEfter1830
        '
        Me.cboSpilEfter1830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1830, "cboSpilEfter1830")
        Me.cboSpilEfter1830.Name = "cboSpilEfter1830"
        '
        'cboSpilEfter1800
        '
        Me.cboSpilEfter1800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpilEfter1800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpilEfter1800, "cboSpilEfter1800")
        Me.cboSpilEfter1800.Name = "cboSpilEfter1800"
        '
        'cboSpil2345
        '
        Me.cboSpil2345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2345, "cboSpil2345")
        Me.cboSpil2345.Name = "cboSpil2345"
        '
        'cboSpil2315
        '
        Me.cboSpil2315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2315, "cboSpil2315")
        Me.cboSpil2315.Name = "cboSpil2315"
        '
        'cboSpil2330
        '
        Me.cboSpil2330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2330, "cboSpil2330")
        Me.cboSpil2330.Name = "cboSpil2330"
        '
        'cboSpil2300
        '
        Me.cboSpil2300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2300, "cboSpil2300")
        Me.cboSpil2300.Name = "cboSpil2300"
        '
        'cboSlag2345
        '
        Me.cboSlag2345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2345.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2345, "cboSlag2345")
        Me.cboSlag2345.Name = "cboSlag2345"
        '
        'cboSlag2315
        '
        Me.cboSlag2315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2315.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2315, "cboSlag2315")
        Me.cboSlag2315.Name = "cboSlag2315"
        '
        'cboSlag2330
        '
        Me.cboSlag2330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2330.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2330, "cboSlag2330")
        Me.cboSlag2330.Name = "cboSlag2330"
        '
        'cboSlag2300
        '
        Me.cboSlag2300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2300.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2300, "cboSlag2300")
        Me.cboSlag2300.Name = "cboSlag2300"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'cboSpil2245
        '
        Me.cboSpil2245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2245, "cboSpil2245")
        Me.cboSpil2245.Name = "cboSpil2245"
        '
        'cboSpil2215
        '
        Me.cboSpil2215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2215, "cboSpil2215")
        Me.cboSpil2215.Name = "cboSpil2215"
        '
        'cboSpil2230
        '
        Me.cboSpil2230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2230, "cboSpil2230")
        Me.cboSpil2230.Name = "cboSpil2230"
        '
        'cboSpil2200
        '
        Me.cboSpil2200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2200, "cboSpil2200")
        Me.cboSpil2200.Name = "cboSpil2200"
        '
        'cboSlag2245
        '
        Me.cboSlag2245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2245.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2245, "cboSlag2245")
        Me.cboSlag2245.Name = "cboSlag2245"
        '
        'cboSlag2215
        '
        Me.cboSlag2215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2215.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2215, "cboSlag2215")
        Me.cboSlag2215.Name = "cboSlag2215"
        '
        'cboSlag2230
        '
        Me.cboSlag2230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2230.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2230, "cboSlag2230")
        Me.cboSlag2230.Name = "cboSlag2230"
        '
        'cboSlag2200
        '
        Me.cboSlag2200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2200.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2200, "cboSlag2200")
        Me.cboSlag2200.Name = "cboSlag2200"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'cboSpil2145
        '
        Me.cboSpil2145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2145, "cboSpil2145")
        Me.cboSpil2145.Name = "cboSpil2145"
        '
        'cboSpil2115
        '
        Me.cboSpil2115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2115, "cboSpil2115")
        Me.cboSpil2115.Name = "cboSpil2115"
        '
        'cboSpil2130
        '
        Me.cboSpil2130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2130, "cboSpil2130")
        Me.cboSpil2130.Name = "cboSpil2130"
        '
        'cboSpil2100
        '
        Me.cboSpil2100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2100, "cboSpil2100")
        Me.cboSpil2100.Name = "cboSpil2100"
        '
        'cboSlag2145
        '
        Me.cboSlag2145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2145.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2145, "cboSlag2145")
        Me.cboSlag2145.Name = "cboSlag2145"
        '
        'cboSlag2115
        '
        Me.cboSlag2115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2115.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2115, "cboSlag2115")
        Me.cboSlag2115.Name = "cboSlag2115"
        '
        'cboSlag2130
        '
        Me.cboSlag2130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2130.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2130, "cboSlag2130")
        Me.cboSlag2130.Name = "cboSlag2130"
        '
        'cboSlag2100
        '
        Me.cboSlag2100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2100.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2100, "cboSlag2100")
        Me.cboSlag2100.Name = "cboSlag2100"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'cboSpil2045
        '
        Me.cboSpil2045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2045, "cboSpil2045")
        Me.cboSpil2045.Name = "cboSpil2045"
        '
        'cboSpil2015
        '
        Me.cboSpil2015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2015, "cboSpil2015")
        Me.cboSpil2015.Name = "cboSpil2015"
        '
        'cboSpil2030
        '
        Me.cboSpil2030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2030, "cboSpil2030")
        Me.cboSpil2030.Name = "cboSpil2030"
        '
        'cboSpil2000
        '
        Me.cboSpil2000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil2000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil2000, "cboSpil2000")
        Me.cboSpil2000.Name = "cboSpil2000"
        '
        'cboSlag2045
        '
        Me.cboSlag2045.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2045.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2045, "cboSlag2045")
        Me.cboSlag2045.Name = "cboSlag2045"
        '
        'cboSlag2015
        '
        Me.cboSlag2015.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2015.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2015, "cboSlag2015")
        Me.cboSlag2015.Name = "cboSlag2015"
        '
        'cboSlag2030
        '
        Me.cboSlag2030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2030.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2030, "cboSlag2030")
        Me.cboSlag2030.Name = "cboSlag2030"
        '
        'cboSlag2000
        '
        Me.cboSlag2000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag2000.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag2000, "cboSlag2000")
        Me.cboSlag2000.Name = "cboSlag2000"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'cboSpil1945
        '
        Me.cboSpil1945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1945, "cboSpil1945")
        Me.cboSpil1945.Name = "cboSpil1945"
        '
        'cboSpil1915
        '
        Me.cboSpil1915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1915, "cboSpil1915")
        Me.cboSpil1915.Name = "cboSpil1915"
        '
        'cboSpil1930
        '
        Me.cboSpil1930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1930, "cboSpil1930")
        Me.cboSpil1930.Name = "cboSpil1930"
        '
        'cboSpil1900
        '
        Me.cboSpil1900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1900, "cboSpil1900")
        Me.cboSpil1900.Name = "cboSpil1900"
        '
        'cboSlag1945
        '
        Me.cboSlag1945.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1945.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1945, "cboSlag1945")
        Me.cboSlag1945.Name = "cboSlag1945"
        '
        'cboSlag1915
        '
        Me.cboSlag1915.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1915.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1915, "cboSlag1915")
        Me.cboSlag1915.Name = "cboSlag1915"
        '
        'cboSlag1930
        '
        Me.cboSlag1930.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1930.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1930, "cboSlag1930")
        Me.cboSlag1930.Name = "cboSlag1930"
        '
        'cboSlag1900
        '
        Me.cboSlag1900.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1900.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1900, "cboSlag1900")
        Me.cboSlag1900.Name = "cboSlag1900"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'cboSpil1845
        '
        Me.cboSpil1845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1845, "cboSpil1845")
        Me.cboSpil1845.Name = "cboSpil1845"
        '
        'cboSpil1815
        '
        Me.cboSpil1815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1815, "cboSpil1815")
        Me.cboSpil1815.Name = "cboSpil1815"
        '
        'cboSpil1830
        '
        Me.cboSpil1830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1830, "cboSpil1830")
        Me.cboSpil1830.Name = "cboSpil1830"
        '
        'cboSpil1800
        '
        Me.cboSpil1800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpil1800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSpil1800, "cboSpil1800")
        Me.cboSpil1800.Name = "cboSpil1800"
        '
        'cboSlag1845
        '
        Me.cboSlag1845.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1845.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1845, "cboSlag1845")
        Me.cboSlag1845.Name = "cboSlag1845"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'cboSlag1815
        '
        Me.cboSlag1815.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1815.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1815, "cboSlag1815")
        Me.cboSlag1815.Name = "cboSlag1815"
        '
        'cboSlag1830
        '
        Me.cboSlag1830.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1830.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1830, "cboSlag1830")
        Me.cboSlag1830.Name = "cboSlag1830"
        '
        'cboSlag1800
        '
        Me.cboSlag1800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlag1800.FormattingEnabled = True
        resources.ApplyResources(Me.cboSlag1800, "cboSlag1800")
        Me.cboSlag1800.Name = "cboSlag1800"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'frmTimeslag
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cboTimeslagFindes)
        Me.Controls.Add(Me.lblTimeslagFindes)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimeslag"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageDef.ResumeLayout(False)
        Me.TabPageDef.PerformLayout()
        CType(Me.numKvarterslagAntal30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKvarterslagAntal15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKvarterslagAntal45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKvarterslagAntal00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSlag00.ResumeLayout(False)
        Me.TabPageSlag00.PerformLayout()
        Me.TabPageSlag01.ResumeLayout(False)
        Me.TabPageSlag01.PerformLayout()
        Me.TabPageSlag02.ResumeLayout(False)
        Me.TabPageSlag02.PerformLayout()
        Me.TabPageSlag03.ResumeLayout(False)
        Me.TabPageSlag03.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
