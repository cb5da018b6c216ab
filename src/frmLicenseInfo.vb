''' <summary>
''' Shows the licence terms and whether this copy is registered by comparing the saved serial number
''' setting with frmMain.SerialNumber. A registered copy gets a green status and a hidden buy
''' button. Otherwise the status is red and the button opens frmMain.BuyNowLink.
''' </summary>
Public Class frmLicenseInfo


    Private Sub frmLicenseInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblLicenceDetails.Text = "This software is free for non-commercial (home) use." & vbCrLf _
                               & "The caveat being that there are limitations to the non-registered version – " & vbCrLf _
                               & "the functionality to automatically backup the database on exit," & vbCrLf _
                               & "and automatically check for updates from inside the app are disabled." & vbCrLf _
                               & "Additionally, there is a 10 second ‘nag’ screen when you launch the unregistered copy. " & vbCrLf & vbCrLf _
                               & "Business use of any kind must register the software in order to be properly licensed."

        ' Registration rests only on exact equality of the two values, so any mismatch is treated
        ' as unregistered.
        If My.Settings.SerialNumber = frmMain.SerialNumber Then
            lblRegistrationStatus.ForeColor = Color.Green
            lblRegistrationStatus.Text = "Registered"
            btnBuyNow.Visible = False
        Else
            lblRegistrationStatus.ForeColor = Color.Red
            lblRegistrationStatus.Text = "Unregistered"
            btnBuyNow.Visible = True
        End If

    End Sub

    Private Sub btnBuyNow_Click(sender As Object, e As EventArgs) Handles btnBuyNow.Click

        ' Process.Start passes the link to the shell, which opens it with the system's default
        ' handler.
        Process.Start(frmMain.BuyNowLink)

    End Sub
End Class
