Public Class frmUpdateAvailable

    Private Sub btnGoToWeb_Click(sender As Object, e As EventArgs) Handles btnGoToWeb.Click

        Process.Start(frmMain.HelpLink)

    End Sub

    Private Sub frmUpdateAvailable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Display the latest version of the software that this user can download
        lblLatestVer.Text = "Latest Version: " & clsCheckForUpdate.LatestVersion

        'Display the version currently installed by the user
        lblYourVer.Text = String.Format("Your version: {0}", My.Application.Info.Version)

        ' Raises the dialog above other windows and gives it focus, so the notice is not left
        ' hidden behind them.
        BringToFront()
        Focus()

    End Sub

    Private Sub btnLater_Click(sender As Object, e As EventArgs) Handles btnLater.Click

        'Closes this form
        Close()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        'Opens the maker's website because the user clicked on the logo
        Process.Start("www.vendor-site.example")

    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click

        ' Process.Start passes the link to the Windows shell, which opens it in the default
        ' browser.
        Process.Start(frmMain.DownloadLink)

    End Sub

End Class
