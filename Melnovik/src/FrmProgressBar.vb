''' <summary>
''' Upload progress window, shown modeless when an upload starts, so the replies keep coming in
''' behind it. frmControl closes it when DP2000 answers CERASE and again after CFWRIT; an error
''' leaves it open, and the user closes it.
''' </summary>
Public Class FrmProgressBar
    Private Sub FrmProgressBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The upload starts with CERASE, erasing the old configuration.
        Text = My.Resources.frmProgress1
        lblTekst.Text = My.Resources.frmProgressBar1
        lblTrin.Text = My.Resources.frmProgressBar2
    End Sub
End Class
