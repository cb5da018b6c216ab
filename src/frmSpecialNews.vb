''' <summary>
''' Shows a news message whose title, body, button label and buy-now flag all come from shared
''' members of clsCheckForSpecialNews. The buy-now flag switches between a wide text-only layout and
''' a narrower one with the special button, picture and registration code.
''' </summary>
Public Class frmSpecialNews
    Private Sub frmSpecialNews_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = clsCheckForSpecialNews.FormTitle
        ' Both HTML break spellings become line breaks, so either form in the message text renders
        ' as a new line.
        Me.Label1.Text = clsCheckForSpecialNews.FormText.Replace("<br/>", vbCrLf)
        Me.Label1.Text = Me.Label1.Text.Replace("<br />", vbCrLf)
        Me.btnSpecial.Text = "   " & clsCheckForSpecialNews.FormButtonText

        If clsCheckForSpecialNews.FormButtonBuyNow Then
            Me.btnSpecial.Visible = True
            Me.PictureBox1.Visible = True
            Me.txtRegistrationCode.Visible = True
            Me.Label2.Visible = True
            Me.txtRegistrationCode.Text = frmMain.RegistrationCode
            ' A height of 0 leaves height unlimited; narrowing the width to 275 makes room for the
            ' buy-now controls beside the text.
            Me.Label1.MaximumSize = New Point(275, 0)
        Else
            Me.btnSpecial.Visible = False
            Me.PictureBox1.Visible = False
            Me.txtRegistrationCode.Visible = False
            Me.Label2.Visible = False
            Me.Label1.MaximumSize = New Point(430, 0)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSpecial_Click(sender As Object, e As EventArgs) Handles btnSpecial.Click
        ' The purchase page opens only in buy-now mode, with the registration code appended to its
        ' query string.
        If clsCheckForSpecialNews.FormButtonBuyNow Then
            Process.Start("http://inventorymanager.example/buy-inventory-manager.html?regNum=" & frmMain.RegistrationCode)
        End If
    End Sub

    Private Sub txtRegistrationCode_TextChanged(sender As Object, e As EventArgs) Handles txtRegistrationCode.TextChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
