''' <summary>
''' Shows the application's about box: on load it fills its labels from the assembly information
''' exposed by My.Application.Info, and clicks on the picture or a link label open an external
''' address through the shell. The OK button only closes the form.
''' </summary>
Public Class frmAbout

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the title of the form.
        Text = "About " & My.Application.Info.Title

        ' Initialize all of the text displayed on the About Box.
        Try
            lblCompanyName.Text = My.Application.Info.CompanyName
            lblTitle.Text = My.Application.Info.Title
            lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version)
            lblCopyright.Text = My.Application.Info.Copyright

            ' Taking the link labels out of the tab order makes Tab skip them and move only among
            ' the other controls.
            lnkSellera.TabStop = False
            lnkTwitter.TabStop = False
            lnkIM.TabStop = False
        Catch ex As Exception
            ' A failure stops the remaining assignments and is reported with the form caption as
            ' the message box title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

#Region "link label clicks"

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The picture opens the same address as lnkSellera, so it acts as a second link.
        System.Diagnostics.Process.Start("www.sellera.com")
    End Sub

    Private Sub lnkSellera_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSellera.LinkClicked
        System.Diagnostics.Process.Start("www.sellera.com")
    End Sub

    Private Sub lnkIM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkIM.LinkClicked
        ' The address comes from frmMain rather than being written here.
        Process.Start(frmMain.ProjectHomepage)
    End Sub

    Private Sub lnkTwitter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTwitter.LinkClicked
        Process.Start("http://www.twitter.com/t_bare")
    End Sub

#End Region

End Class
