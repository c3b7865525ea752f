' Shows or hides the main form's menu items and buttons according to the current login level and
' enabled features, switches the concert start/stop items between enabled states, and handles the
' close button and three File menu clicks. SaetMenuerOgKnapper asks ErFunkTilladt, item by item,
' with a required login level and a feature requirement; hardware flags in PubData and settings in
' PubIni then narrow the result further. It writes every item on each call, so it can be called
' again whenever the login or the loaded settings change, as the earlier-configuration dialog
' handler does. The device-fetch handlers first make sure a connection can be started, then log a
' message and queue a command with IndlaegKommando.
Imports BellCommonGrant

Partial Public Class frmControl
    Inherits Form

    ' Sæt menuer frem og tilbage, afhængigt af login
    Public Sub SaetMenuerOgKnapper()

        '' Filer
        FilerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)


        ' Sending to and fetching settings or the log from the device all require at least the
        ' SuperBruger login level with the AlleOK feature requirement.
        SendTilDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        HentFraDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        HentLogFraDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)

        TidligereVersionerAfKonfigurationToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        HentIndstillingerFraMappeToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        FilerSeparator1ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        SendIndstillingerEmailToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        RemoteSupportToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        KopierIndstillingerTilMappeToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        SletGamleDataToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        ' Both items are reset to hidden first, so a repeat call never leaves them showing from an
        ' earlier state. They become visible only when PubData.DataIndhold.ResetSendFirmware is
        ' set and the SuperBruger check also passes.
        FilerSeparator4ToolStripMenuItem.Visible = False
        ResetDP2000ToolStripMenuItem.Visible = False
        If PubData.DataIndhold.ResetSendFirmware Then
            If ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True) Then
                FilerSeparator4ToolStripMenuItem.Visible = True
                ResetDP2000ToolStripMenuItem.Visible = True
            End If
        End If
        FilerSeparator2ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)

        ' The login level is Forhandler either way; only the feature requirement changes. It is
        ' AlleOK when PubIni.DataSubDir is set and IngenOK otherwise.
        If PubIni.DataSubDir Then
            FlereDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        Else
            FlereDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.IngenOK, True)
        End If

        SystemindstillingerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        FilerSeparator3ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)

        AfslutToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)

        '' Vis
        VisToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        StatusvindueToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        VisKommendeProgrammerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True)
        ToolStripSeparator1.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True)

        '' Programmer
        ProgrammerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True)
        RingeprogrammerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        KlokkespilToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True)
        ' When the Klokkespil check fails, the check mark moves from the chime item to the
        ' ring-programs item, so a hidden item is never left as the checked one.
        If Not ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkespil, True) Then
            KlokkespilToolStripMenuItem.Checked = False
            RingeprogrammerToolStripMenuItem.Checked = True
        End If

        '' Udgange
        UdgangeToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        UdgFasteToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        UdgKlokkerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        UdgLugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)

        ' Hidden by default. It is shown only when PubData.Taarnur.TaarnurFindes is set and the Ur
        ' check passes. If that check fails, its check mark is also cleared.
        UdgTårnurToolStripMenuItem.Visible = False
        If PubData.Taarnur.TaarnurFindes Then
            UdgTårnurToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True)
            If Not ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then UdgTårnurToolStripMenuItem.Checked = False
        End If

        UdgHammerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)

        ''Log
        ToolStripSeparator3.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        VisLogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        VisDP2000LogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        VisMelnovikdatToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        VisDP2000datToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        VisDP2000RdatToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        VisMelnovikiniToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        VisBellCommlogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)

        ''Funktioner
        FunktionerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)

        ' Hidden unless a tower clock exists, so the Ur check only counts when TaarnurFindes is
        ' set.
        SynkroniserTårnurDp2000ToolStripMenuItem.Visible = False
        If PubData.Taarnur.TaarnurFindes Then
            SynkroniserTårnurDp2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True)
        End If
        ' An Indstilling of 0 hides the search item whatever the login level; any other value
        ' leaves it to the Forhandler plus Ur check.
        If PubData.Hovedur.Indstilling = 0 Then
            StartSøgningAfDCFGPSTidToolStripMenuItem.Visible = False
        Else
            StartSøgningAfDCFGPSTidToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Ur, True)
        End If

        ' IndstilDP2000TidToolStripMenuItem sættes til hoved-log-niveau, men "nedskrives" til syncr. Ur hvis sidst nævnte synlig, men heller ikke hoved-log-niveau.
        Dim IndstilDP2000TidToolStripMenuItem_synligt = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        IndstilDP2000TidToolStripMenuItem.Visible = IndstilDP2000TidToolStripMenuItem_synligt
        IndstilDP2000TidToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        If Not IndstilDP2000TidToolStripMenuItem_synligt Then
            IndstilDP2000TidToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.Ur, True)
        End If

        IndstillingerSeparatorToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        IndstillingerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        KonfigurationToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)
        IndsætTypeOgSerienrToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)

        ''Test

        TestToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Ur, True)
        ' Start and stop of the tower clock follow the same TaarnurFindes guard as the tower clock
        ' output item, and they are explicitly hidden when no tower clock exists.
        If PubData.Taarnur.TaarnurFindes Then
            StartTårnurToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Ur, True)
            StopTårnurToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Ur, True)
        Else
            StartTårnurToolStripMenuItem.Visible = False
            StopTårnurToolStripMenuItem.Visible = False
        End If
        SætDP2000UrToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Ur, True)
        NodetestToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.Klokkespil, True)
        UdgangstestToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        UdgtestIndspilningToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        UdgtestVisToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)

        DP2000TestToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        ForbindelseToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        StartToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        StopToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        ToolStripSeparator2.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        MidlertidigComportToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        VisOpstartAfDP2000ToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        CommLogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        EmuleringslogToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Brimeno, bmFunkkrav.AlleOK, True)
        ForbindelsestraceToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, True)


        ' Klokkekoncert
        KlokkekoncertToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
        ' With hatches present, the plain start item uses IngenOK and the two hatch variants use
        ' Klokkekoncert. Without hatches the requirements swap, so only the plain start item
        ' follows the concert feature.
        If PubData.Luger.LugerFindes Then
            KoncertStartToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.IngenOK, True)
            KoncertStartUdenÅbenLugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
            KoncertStartmedÅbenLugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
        Else
            KoncertStartToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
            KoncertStartUdenÅbenLugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.IngenOK, True)
            KoncertStartmedÅbenLugerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.IngenOK, True)
        End If

        KoncertStopToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
        KoncertSpilFraMIDIToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)
        KoncertSpilFrakeyboardToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Klokkekoncert, True)

        ' Hjælp
        HjaelpToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        MelnovikHjælpToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        IndholdsfortegnelseToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        IndeksToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        ToolStripHjaelpSeparator1.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        KontrollerForOpdatToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.SuperBruger, bmFunkkrav.AlleOK, True)
        ' This is the only call in the method that passes False as the third argument.
        KontrollerForForhandlerhjælpToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.Forhandler, bmFunkkrav.AlleOK, False)
        ToolStripHjaelpSeparator2.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)
        AboutToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.AlleOK, True)

        '' Hvis ikke login, fjern frakoblingsseparatorer

        If PubLogonNiveau = bmLogonNiveau.IngenLogon Then
            FilerSeparator1ToolStripMenuItem.Visible = False
        End If

        ' With an empty ini file name there is nothing to show, so the item is hidden even when
        ' the Brimeno check passed.
        If PubIni.IniFilnavn = "" Then
            VisMelnovikiniToolStripMenuItem.Visible = False
        End If

        ' Without a login, the Funktioner top menu is recomputed with the Ur requirement instead
        ' of AlleOK, replacing the value set earlier.
        If PubLogonNiveau = bmLogonNiveau.IngenLogon Then
            FunktionerToolStripMenuItem.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True)
        End If

        ' Hidden by default. It is shown only when both the Ur check passes and
        ' PubData.Slag.TimeslagFindes is set.
        btnBlokerTimeslag.Visible = False
        If ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Ur, True) Then
            If PubData.Slag.TimeslagFindes Then btnBlokerTimeslag.Visible = True
        End If
        btnBlokerAutomatik.Visible = ErFunkTilladt(bmLogonNiveau.IngenLogon, bmFunkkrav.Kalender, True)

    End Sub


    ''' <summary>
    ''' Keeps the three start items and the stop item mutually exclusive while PubOnline is set. For
    ''' example, online with a concert running gives only Stop enabled; online and stopped enables
    ''' the three start items and disables Stop. Offline, all four are disabled whatever
    ''' KoncertStartet is.
    ''' </summary>
    Public Sub SaetKoncertStartStop(ByVal KoncertStartet As Boolean)

        If PubOnline Then

            If KoncertStartet Then

                KoncertStartToolStripMenuItem.Enabled = False
                KoncertStartUdenÅbenLugerToolStripMenuItem.Enabled = False
                KoncertStartmedÅbenLugerToolStripMenuItem.Enabled = False
                KoncertStopToolStripMenuItem.Enabled = True

            Else

                KoncertStartToolStripMenuItem.Enabled = True
                KoncertStartUdenÅbenLugerToolStripMenuItem.Enabled = True
                KoncertStartmedÅbenLugerToolStripMenuItem.Enabled = True
                KoncertStopToolStripMenuItem.Enabled = False

            End If

        Else

            KoncertStartToolStripMenuItem.Enabled = False
            KoncertStartUdenÅbenLugerToolStripMenuItem.Enabled = False
            KoncertStartmedÅbenLugerToolStripMenuItem.Enabled = False
            KoncertStopToolStripMenuItem.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Closes the form; any cleanup runs in the form's closing handlers.
    ''' </summary>
    Private Sub BtnAfslut_Click(sender As Object, e As EventArgs) Handles btnAfslut.Click

        Me.Close()

    End Sub

    Private Sub HentFraDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HentFraDP2000ToolStripMenuItem.Click

        ' If the Windows time has changed, message 1031 is written with type "W" and the fetch is
        ' abandoned before any connection attempt.
        If PubWindowsTimeChanged Then
            SkrivFejl(1031, "W", My.Resources.Resources.medd1031a & vbCrLf & My.Resources.Resources.medd1031b, "", "", "")
            Exit Sub
        End If

        ' When the connection cannot be started, the handler returns before logging or queueing
        ' anything.
        If Not ProevStartForbindelse() Then
            Exit Sub
        End If

        Skrivlog(511, "I", My.Resources.Resources.medd0511, "", "", "", "")
        ' Logs message 511, then queues the CFREAD command with the arguments False and "1"; the
        ' reply is handled elsewhere.
        IndlaegKommando("CFREAD", False, "1")

    End Sub

    Private Sub HentLogFraDP2000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HentLogFraDP2000ToolStripMenuItem.Click

        If Not ProevStartForbindelse() Then
            Exit Sub
        End If

        Skrivlog(533, "I", My.Resources.Resources.medd0533, "", "", "", "")

        ' The trace flag is set before GDPLOG is queued, so it is already on when the command is
        ' queued.
        PubLogTraceAktiveret = True

        IndlaegKommando("GDPLOG", False, "")

    End Sub

    Private Sub TidligereVersionerAfKonfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TidligereVersionerAfKonfigurationToolStripMenuItem.Click

        ' The connection must be stopped successfully, with argument 0, before the dialog opens;
        ' otherwise nothing happens.
        If Not ProevStopForbindelse(0) Then
            Exit Sub
        End If

        Skrivlog(512, "I", My.Resources.Resources.medd0512, "", "", "", "")

        ' Only an OK result reapplies menu visibility and texts, since settings may have been
        ' replaced. Any other result leaves the form unchanged.
        If My.Forms.frmTidlMelnovik.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SaetMenuerOgKnapper()
            IndsaetTekster()
        End If

    End Sub

End Class
