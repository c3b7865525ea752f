<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents VisEmuleringslogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VisOpstartAfDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgHammerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndstillingerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KonfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblProgressPct As Label
    Friend WithEvents lblProgressRest As Label
    Friend WithEvents TestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NodetestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopTårnurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StartTårnurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SætDP2000UrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KontrollerForOpdatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripHjaelpSeparator1 As ToolStripSeparator
    Friend WithEvents KontrollerForForhandlerhjælpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgangstestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgtestIndspilningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UdgtestVisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DP2000TestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendTilDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentFraDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentLogFraDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TidligereVersionerAfKonfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HentIndstillingerFraMappeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator1ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents SendIndstillingerEmailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoteSupportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierIndstillingerTilMappeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SletGamleDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator4ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents ResetDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator3ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents SystemindstillingerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FlereDP2000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilerSeparator2ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents AfslutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTipControl As ToolTip

    ''' <summary>
    ''' Color is a structure, so both colours are Color.Empty until assigned. Drawing with them
    ''' before then paints nothing visible.
    ''' </summary>
    Private AntenneFarve As Drawing.Color
    Private OnlineFarve As Drawing.Color
    ''' <summary>
    ''' Starts as DialogResult.None, the enum's zero value, until a dialog result is stored.
    ''' </summary>
    Private Resultat As Windows.Forms.DialogResult
    ''' <summary>
    ''' The array is Nothing until it is dimensioned. Code that walks it must check for Nothing
    ''' before reading its bounds.
    ''' </summary>
    Private UdgangeVist() As StructUdgangeVist    ' Til facilitering af sletning af udgange der ikke længere skal vises
    ''' <summary>
    ''' Nothing until a command is stored. Calling a member on it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private CFWRITkommando As String            ' Gemmer Konfigurationskommandoen, der er startet eller sendt i timeren til senere brug
    Private OnlineSubStatusFoerTrans As bmOnlineSubstatus  ' Offline-tilstand kan være vigtig at vide når forbindelse til klokke genetableres
    Private KlokkespilStart As Boolean          ' Sættes mens klokkespil anden start. Bruges til at afgøre om blokerede fejl skal vises i log
    ''' <summary>
    ''' A Long holds millisecond counts past the Integer limit of 2,147,483,647 ms, which is
    ''' about 24.8 days. In an Integer, a longer span would overflow.
    ''' </summary>
    Private ProgressGlTid As Long               ' Tid i mS hvor ProgressBar viser 100%
    ''' <summary>
    ''' Both dates hold Date.MinValue until assigned. A difference taken before both are set is
    ''' not a real time span.
    ''' </summary>
    Private SenestTidFoerWindowsChange As Date
    Private SenestTidEfterWindowsChange As Date
    Private GETMODmedDato As Boolean
    ''' <summary>
    ''' The buffer is Nothing until it is allocated. It has to be dimensioned before any byte is
    ''' written at TcpIndex.
    ''' </summary>
    Private TcpBuffer() As Byte                 ' Buffer til TCP-modtagelse
    ''' <summary>
    ''' Starts at 0 when the form is created.
    ''' </summary>
    Private TcpIndex As Integer
    Private TCPYesNo As Boolean

    ''' <summary>
    ''' Nothing until assigned, so member calls on it need a prior check.
    ''' </summary>
    Private ConfigState As String
End Class
