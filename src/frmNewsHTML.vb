''' <summary>
''' Shows a news page in an embedded browser. The form's title and the optional buy button with its
''' registration code field come from shared values on clsCheckForSpecialNews, which Load reads
''' once. The click handler checks the buy flag again.
''' </summary>
Public Class frmNewsHTML


    Private Sub frmNewsHTML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = clsCheckForSpecialNews.FormTitle

        WebBrowser1.AllowWebBrowserDrop = False ' Don't allow any drops to webbrowser
        WebBrowser1.IsWebBrowserContextMenuEnabled = False ' Disable the right-click context menu

        ' The page content is loaded from this fixed remote address each time the form loads.
        WebBrowser1.Url = New Uri("https://www.news-host.example/downloads/InAppInfo/InventoryManager/NewsHTML.html")

        If clsCheckForSpecialNews.FormButtonBuyNow Then
            btnSpecial.Visible = True
            btnSpecial.Text = "   " & clsCheckForSpecialNews.FormButtonText
            txtRegistrationCode.Visible = True
            Label2.Visible = True
            ' The code field is prefilled from frmMain.RegistrationCode only when the buy button
            ' is shown.
            txtRegistrationCode.Text = frmMain.RegistrationCode
        Else
            btnSpecial.Visible = False
            txtRegistrationCode.Visible = False
            Label2.Visible = False
        End If
    End Sub

    Private Sub btnSpecial_Click(sender As Object, e As EventArgs) Handles btnSpecial.Click
        ' The flag is checked again at click time, so the link opens only while the flag is still
        ' set.
        If clsCheckForSpecialNews.FormButtonBuyNow Then
            Process.Start(frmMain.BuyNowLink)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
