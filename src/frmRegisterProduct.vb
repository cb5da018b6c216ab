''' <summary>
''' A registration dialog that holds the user until they either enter the matching serial number or
''' dismiss it with the Later button. When opened without frmMain.RegisterNowPushed, Later stays
''' disabled while Timer1 counts SecondsToWait down and relabels the button. Each change to the
''' serial text box re-checks it against frmMain.SerialNumber and enables Register only on an exact
''' match. Registering stores the serial in My.Settings and sets frmMain.Registered before closing.
''' </summary>
Public Class frmRegisterProduct
    Public SecondsToWait As Integer = 10
    Dim isLoading As Boolean

    Private Sub frmRegisterProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtRegistrationCode.Text = frmMain.RegistrationCode
        imgCheck.Visible = False
        imgX.Visible = False
        isLoading = True
        ' A deliberate "register now" request skips the countdown, so Later is usable at once.
        If frmMain.RegisterNowPushed Then
            SetLaterButtonText("Later")
            Timer1.Enabled = False
            btnLater.Enabled = True
        Else
            btnLater.Enabled = False
            Timer1.Start()
            SetLaterButtonText("avaiable in " & SecondsToWait & " seconds")
        End If

        btnRegister.Enabled = False
    End Sub

    Private Sub txtSerialNumber_TextChanged(sender As Object, e As EventArgs) Handles txtSerialNumber.TextChanged
        ' Comparison only happens at the full length of 21 characters; a 20-character entry shows
        ' neutral colour and no icons rather than a red X.
        If txtSerialNumber.TextLength = 21 Then
            If txtSerialNumber.Text = frmMain.SerialNumber Then
                txtSerialNumber.ForeColor = Color.Green
                imgX.Visible = False
                imgCheck.Visible = True
                btnRegister.Enabled = True
            Else
                btnRegister.Enabled = False
                txtSerialNumber.ForeColor = Color.Red
                imgX.Visible = True
                imgCheck.Visible = False
            End If
        Else
            btnRegister.Enabled = False
            txtSerialNumber.ForeColor = Control.DefaultForeColor
            imgCheck.Visible = False
            imgX.Visible = False
        End If
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        ' The entered text is saved, not frmMain.SerialNumber, but the two are equal here because
        ' Register is only enabled on a match.
        My.Settings.SerialNumber = txtSerialNumber.Text
        frmMain.Registered = True
        Me.Close()
    End Sub

    Private Sub btnLater_Click(sender As Object, e As EventArgs) Handles btnLater.Click
        Me.Close()
    End Sub

    Delegate Sub SetTextCallback(text As String)

    Sub SetLaterButtonText(ByVal [text] As String)
        ' Marshals the update onto the form's UI thread when called from another thread.
        If Me.btnLater.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetLaterButtonText)
            Me.Invoke(d, New Object() {[text]})
        Else
            btnLater.Text = [text]
        End If
    End Sub

    Sub enableLaterButton()
        If Me.btnLater.InvokeRequired Then
            btnLater.Enabled = True
        Else
            btnLater.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Starting from 10, ticks show 9 down to 2 in plural, 1 in singular, and at 0 the timer
        ' stops and Later is enabled.
        SecondsToWait -= 1
        If SecondsToWait = 0 Then
            Timer1.Stop()
            btnLater.Enabled = True
            SetLaterButtonText("Later")
        ElseIf SecondsToWait <> 1 Then
            SetLaterButtonText("avaiable in " & SecondsToWait & " seconds")
        Else
            SetLaterButtonText("available in " & SecondsToWait & " second")
        End If
    End Sub

    Private Sub btnBuyNow_Click(sender As Object, e As EventArgs) Handles btnBuyNow.Click
        Process.Start(frmMain.BuyNowLink)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' With the close box disabled, Later and Register are the intended ways out of the
            ' dialog.
            cp.ClassStyle = cp.ClassStyle Or 512 ' CS_NOCLOSE
            Return cp
        End Get
    End Property
End Class
