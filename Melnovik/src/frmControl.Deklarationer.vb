' Part of a Windows Forms form that holds starting flags and integer limits, builds its designer
' components on construction and releases them on disposal.
Partial Public Class frmControl
    Inherits System.Windows.Forms.Form

#Region "Deklarationer"
    Private BlokerStatus As Boolean = False
    Private FormErVedAtLukke As Boolean = False
    Private Fejl0010Pending As Boolean = False
    Private COMVERSvarFejl As Boolean = False
    Private DEMOadvarselVist As Boolean = False
    Private DP2000SenesteVersionAdvarsel As Boolean = False
    Private MaxNulBytes As Integer = 5000
    Private MaxNulTCPBytes As Integer = 150
    Private DP2001Delay As Integer = 100
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's disposal run even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, where disposing is True, and
            ' only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
