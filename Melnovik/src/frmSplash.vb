''' <summary>
''' Fills the splash screen with its background image, logo, the application title and "Version"
''' followed by the version from the application info.
''' </summary>
Public NotInheritable Class frmSplash

    ' Programmets navn og version, vist mens programmet starter.
    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BackgroundImage = My.Resources.Melnovik_splash
        picLogo.Image = My.Resources.Melnovik_logo
        lblApplicationTitle.Text = My.Application.Info.Title
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

End Class
