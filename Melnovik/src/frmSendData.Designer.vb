<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSendData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendData))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblMaxPortWrite = New System.Windows.Forms.Label()
        Me.txtMaxPortWrite = New System.Windows.Forms.TextBox()
        Me.lblPortSleep = New System.Windows.Forms.Label()
        Me.txtPortSleep = New System.Windows.Forms.TextBox()
        Me.lblMaxBlockWrite = New System.Windows.Forms.Label()
        Me.txtMaxBlockWrite = New System.Windows.Forms.TextBox()
        Me.lblMaxBlockWriteSleep = New System.Windows.Forms.Label()
        Me.txtMaxBlockWriteSleep = New System.Windows.Forms.TextBox()
        Me.lblMaxBytesKonfig = New System.Windows.Forms.Label()
        Me.txtMaxBytesKonfig = New System.Windows.Forms.TextBox()
        Me.lblPauseEfterCFWRIT = New System.Windows.Forms.Label()
        Me.txtPauseEfterCFWRIT = New System.Windows.Forms.TextBox()
        Me.lblCommVersion = New System.Windows.Forms.Label()
        Me.cboCommVersion = New System.Windows.Forms.ComboBox()
        Me.lblCRCErrorSound = New System.Windows.Forms.Label()
        Me.cboCRCErrorSound = New System.Windows.Forms.ComboBox()
        Me.lblMedsendNuller = New System.Windows.Forms.Label()
        Me.cboMedsendNuller = New System.Windows.Forms.ComboBox()
        Me.lblPLNOTE = New System.Windows.Forms.Label()
        Me.cboPLNOTE = New System.Windows.Forms.ComboBox()
        Me.lblFastUgeMedPeriode = New System.Windows.Forms.Label()
        Me.cboFastUgeMedPeriode = New System.Windows.Forms.ComboBox()
        Me.lblTimeslagType = New System.Windows.Forms.Label()
        Me.cboTimeslagType = New System.Windows.Forms.ComboBox()
        Me.lblFlereUdgange = New System.Windows.Forms.Label()
        Me.cboFlereUdgange = New System.Windows.Forms.ComboBox()
        Me.lblResetSendFirmware = New System.Windows.Forms.Label()
        Me.cboResetSendFirmware = New System.Windows.Forms.ComboBox()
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
        'lblMaxPortWrite
        '
        resources.ApplyResources(Me.lblMaxPortWrite, "lblMaxPortWrite")
        Me.lblMaxPortWrite.Name = "lblMaxPortWrite"
        '
        'txtMaxPortWrite
        '
        resources.ApplyResources(Me.txtMaxPortWrite, "txtMaxPortWrite")
        Me.txtMaxPortWrite.Name = "txtMaxPortWrite"
        '
        'lblPortSleep
        '
        resources.ApplyResources(Me.lblPortSleep, "lblPortSleep")
        Me.lblPortSleep.Name = "lblPortSleep"
        '
        'txtPortSleep
        '
        resources.ApplyResources(Me.txtPortSleep, "txtPortSleep")
        Me.txtPortSleep.Name = "txtPortSleep"
        '
        'lblMaxBlockWrite
        '
        resources.ApplyResources(Me.lblMaxBlockWrite, "lblMaxBlockWrite")
        Me.lblMaxBlockWrite.Name = "lblMaxBlockWrite"
        '
        'txtMaxBlockWrite
        '
        resources.ApplyResources(Me.txtMaxBlockWrite, "txtMaxBlockWrite")
        Me.txtMaxBlockWrite.Name = "txtMaxBlockWrite"
        '
        'lblMaxBlockWriteSleep
        '
        resources.ApplyResources(Me.lblMaxBlockWriteSleep, "lblMaxBlockWriteSleep")
        Me.lblMaxBlockWriteSleep.Name = "lblMaxBlockWriteSleep"
        '
        'txtMaxBlockWriteSleep
        '
        resources.ApplyResources(Me.txtMaxBlockWriteSleep, "txtMaxBlockWriteSleep")
        Me.txtMaxBlockWriteSleep.Name = "txtMaxBlockWriteSleep"
        '
        'lblMaxBytesKonfig
        '
        resources.ApplyResources(Me.lblMaxBytesKonfig, "lblMaxBytesKonfig")
        Me.lblMaxBytesKonfig.Name = "lblMaxBytesKonfig"
        '
        'txtMaxBytesKonfig
        '
        resources.ApplyResources(Me.txtMaxBytesKonfig, "txtMaxBytesKonfig")
        Me.txtMaxBytesKonfig.Name = "txtMaxBytesKonfig"
        '
        'lblPauseEfterCFWRIT
        '
        resources.ApplyResources(Me.lblPauseEfterCFWRIT, "lblPauseEfterCFWRIT")
        Me.lblPauseEfterCFWRIT.Name = "lblPauseEfterCFWRIT"
        '
        'txtPauseEfterCFWRIT
        '
        resources.ApplyResources(Me.txtPauseEfterCFWRIT, "txtPauseEfterCFWRIT")
        Me.txtPauseEfterCFWRIT.Name = "txtPauseEfterCFWRIT"
        '
        'lblCommVersion
        '
        resources.ApplyResources(Me.lblCommVersion, "lblCommVersion")
        Me.lblCommVersion.Name = "lblCommVersion"
        '
        'cboCommVersion
        '
        Me.cboCommVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommVersion.FormattingEnabled = True
        resources.ApplyResources(Me.cboCommVersion, "cboCommVersion")
        Me.cboCommVersion.Name = "cboCommVersion"
        '
        'lblCRCErrorSound
        '
        resources.ApplyResources(Me.lblCRCErrorSound, "lblCRCErrorSound")
        Me.lblCRCErrorSound.Name = "lblCRCErrorSound"
        '
        'cboCRCErrorSound
        '
        Me.cboCRCErrorSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCRCErrorSound.FormattingEnabled = True
        resources.ApplyResources(Me.cboCRCErrorSound, "cboCRCErrorSound")
        Me.cboCRCErrorSound.Name = "cboCRCErrorSound"
        '
        'lblMedsendNuller
        '
        resources.ApplyResources(Me.lblMedsendNuller, "lblMedsendNuller")
        Me.lblMedsendNuller.Name = "lblMedsendNuller"
        '
        'cboMedsendNuller
        '
        Me.cboMedsendNuller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedsendNuller.FormattingEnabled = True
        resources.ApplyResources(Me.cboMedsendNuller, "cboMedsendNuller")
        Me.cboMedsendNuller.Name = "cboMedsendNuller"
        '
        'lblPLNOTE
        '
        resources.ApplyResources(Me.lblPLNOTE, "lblPLNOTE")
        Me.lblPLNOTE.Name = "lblPLNOTE"
        '
        'cboPLNOTE
        '
        Me.cboPLNOTE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPLNOTE.FormattingEnabled = True
        resources.ApplyResources(Me.cboPLNOTE, "cboPLNOTE")
        Me.cboPLNOTE.Name = "cboPLNOTE"
        '
        'lblFastUgeMedPeriode
        '
        resources.ApplyResources(Me.lblFastUgeMedPeriode, "lblFastUgeMedPeriode")
        Me.lblFastUgeMedPeriode.Name = "lblFastUgeMedPeriode"
        '
        'cboFastUgeMedPeriode
        '
        Me.cboFastUgeMedPeriode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFastUgeMedPeriode.FormattingEnabled = True
        resources.ApplyResources(Me.cboFastUgeMedPeriode, "cboFastUgeMedPeriode")
        Me.cboFastUgeMedPeriode.Name = "cboFastUgeMedPeriode"
        '
        'lblTimeslagType
        '
        resources.ApplyResources(Me.lblTimeslagType, "lblTimeslagType")
        Me.lblTimeslagType.Name = "lblTimeslagType"
        '
        'cboTimeslagType
        '
        Me.cboTimeslagType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeslagType.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeslagType, "cboTimeslagType")
        Me.cboTimeslagType.Name = "cboTimeslagType"
        '
        'lblFlereUdgange
        '
        resources.ApplyResources(Me.lblFlereUdgange, "lblFlereUdgange")
        Me.lblFlereUdgange.Name = "lblFlereUdgange"
        '
        'cboFlereUdgange
        '
        Me.cboFlereUdgange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlereUdgange.FormattingEnabled = True
        resources.ApplyResources(Me.cboFlereUdgange, "cboFlereUdgange")
        Me.cboFlereUdgange.Name = "cboFlereUdgange"
        '
        'lblResetSendFirmware
        '
        resources.ApplyResources(Me.lblResetSendFirmware, "lblResetSendFirmware")
        Me.lblResetSendFirmware.Name = "lblResetSendFirmware"
        '
        'cboResetSendFirmware
        '
        Me.cboResetSendFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResetSendFirmware.FormattingEnabled = True
        resources.ApplyResources(Me.cboResetSendFirmware, "cboResetSendFirmware")
        Me.cboResetSendFirmware.Name = "cboResetSendFirmware"
        '
        'frmSendData
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.cboResetSendFirmware)
        Me.Controls.Add(Me.lblResetSendFirmware)
        Me.Controls.Add(Me.cboFlereUdgange)
        Me.Controls.Add(Me.lblFlereUdgange)
        Me.Controls.Add(Me.cboTimeslagType)
        Me.Controls.Add(Me.lblTimeslagType)
        Me.Controls.Add(Me.cboFastUgeMedPeriode)
        Me.Controls.Add(Me.lblFastUgeMedPeriode)
        Me.Controls.Add(Me.cboPLNOTE)
        Me.Controls.Add(Me.lblPLNOTE)
        Me.Controls.Add(Me.cboMedsendNuller)
        Me.Controls.Add(Me.lblMedsendNuller)
        Me.Controls.Add(Me.cboCRCErrorSound)
        Me.Controls.Add(Me.lblCRCErrorSound)
        Me.Controls.Add(Me.cboCommVersion)
        Me.Controls.Add(Me.lblCommVersion)
        Me.Controls.Add(Me.txtPauseEfterCFWRIT)
        Me.Controls.Add(Me.lblPauseEfterCFWRIT)
        Me.Controls.Add(Me.txtMaxBytesKonfig)
        Me.Controls.Add(Me.lblMaxBytesKonfig)
        Me.Controls.Add(Me.txtMaxBlockWriteSleep)
        Me.Controls.Add(Me.lblMaxBlockWriteSleep)
        Me.Controls.Add(Me.txtMaxBlockWrite)
        Me.Controls.Add(Me.lblMaxBlockWrite)
        Me.Controls.Add(Me.txtPortSleep)
        Me.Controls.Add(Me.lblPortSleep)
        Me.Controls.Add(Me.txtMaxPortWrite)
        Me.Controls.Add(Me.lblMaxPortWrite)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendData"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblMaxPortWrite As System.Windows.Forms.Label
    Friend WithEvents txtMaxPortWrite As System.Windows.Forms.TextBox
    Friend WithEvents lblPortSleep As System.Windows.Forms.Label
    Friend WithEvents txtPortSleep As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxBlockWrite As System.Windows.Forms.Label
    Friend WithEvents txtMaxBlockWrite As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxBlockWriteSleep As System.Windows.Forms.Label
    Friend WithEvents txtMaxBlockWriteSleep As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxBytesKonfig As System.Windows.Forms.Label
    Friend WithEvents txtMaxBytesKonfig As System.Windows.Forms.TextBox
    Friend WithEvents lblPauseEfterCFWRIT As System.Windows.Forms.Label
    Friend WithEvents txtPauseEfterCFWRIT As System.Windows.Forms.TextBox
    Friend WithEvents lblCommVersion As System.Windows.Forms.Label
    Friend WithEvents cboCommVersion As System.Windows.Forms.ComboBox
    Friend WithEvents lblCRCErrorSound As System.Windows.Forms.Label
    Friend WithEvents cboCRCErrorSound As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedsendNuller As System.Windows.Forms.Label
    Friend WithEvents cboMedsendNuller As System.Windows.Forms.ComboBox
    Friend WithEvents lblPLNOTE As System.Windows.Forms.Label
    Friend WithEvents cboPLNOTE As System.Windows.Forms.ComboBox
    Friend WithEvents lblFastUgeMedPeriode As System.Windows.Forms.Label
    Friend WithEvents cboFastUgeMedPeriode As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeslagType As System.Windows.Forms.Label
    Friend WithEvents cboTimeslagType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFlereUdgange As System.Windows.Forms.Label
    Friend WithEvents cboFlereUdgange As System.Windows.Forms.ComboBox
    Friend WithEvents lblResetSendFirmware As System.Windows.Forms.Label
    Friend WithEvents cboResetSendFirmware As System.Windows.Forms.ComboBox
End Class
