' Collects a bug report in a form and emails it as HTML through an SMTP server. Clicking send
' first fetches the caller's public IP as text from a web endpoint. That lookup sets the shared
' NoConn flag on failure, and the mail is sent only if the flag stayed False. SendMail builds a
' header from the version, reporter name, email and fetched IP, then appends the typed body. It
' also adds an optional file whose path was put into txtAttachment by the open-file dialog.
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports System.ComponentModel


Public Class frmBugReport
    ''' <summary>
    ''' Set to True by GetExternalIP when the lookup throws, and reset before each lookup so one
    ''' failed attempt does not block later sends.
    ''' </summary>
    Private NoConn As Boolean = False
    ''' <summary>
    ''' Holds the last fetched IP text so SendMail can put it in the report header; it is an empty
    ''' string after a failed lookup.
    ''' </summary>
    Private remoteIP As String = ""
    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        Me.Cursor = Cursors.WaitCursor

        ' The flag must be cleared before the lookup, because GetExternalIP only ever sets it to
        ' True.
        NoConn = False
        remoteIP = GetExternalIP("http://www.bugreports.example/ip.php")
        If NoConn = False Then
            SendMail(txtAttachment.Text, "Inventory Manager Bug Report", txtEmailBody.Text)
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Public Sub SendMail(strAttachment As String, strSubject As String, strBody As String)


        Const strMailSvr As String = "mail.bugreports.example"
        Const strFrom As String = "inventoryManager@bugreports.example"
        Const strFromName As String = "Inventory Manager"
        Const strLogin As String = "inventorymanager@bugreports.example"
        Const strPwd As String = "YOUR_SMTP_PASSWORD"
        Const strPort As String = "26"
        Dim sendermsg As String

        Try
            Dim client As SmtpClient = New SmtpClient()
            client.EnableSsl = True
            client.Credentials = New System.Net.NetworkCredential(strLogin, strPwd)
            client.Host = strMailSvr
            ' strPort is a String, so Visual Basic converts it at run time to the Integer that
            ' Port expects.
            client.Port = strPort
            Dim mail As New MailMessage

            With mail
                .IsBodyHtml = True
                .From = New System.Net.Mail.MailAddress(strFrom, strFromName) 'Sender
                .To.Add(New System.Net.Mail.MailAddress("developer@bugreports.example"))

                ' Optional Attachment
                If strAttachment <> "" Then
                    ' Only a non-empty path reaches here. The Attachment constructor opens the
                    ' file at that path, so a missing file throws and falls into the Catch below,
                    ' and no mail is sent.
                    Dim MyAttachments As Net.Mail.Attachment
                    MyAttachments = New Net.Mail.Attachment(strAttachment)
                    .Attachments.Add(MyAttachments)
                End If

                .Subject = strSubject

                sendermsg = String.Format("Version {0}", My.Application.Info.Version) + vbCrLf
                sendermsg = sendermsg + "Reported by: " + txtFromName.Text + vbCrLf
                sendermsg = sendermsg + "Email: " + txtFromEmailAddress.Text + vbCrLf
                sendermsg = sendermsg + "IP: " + remoteIP + vbCrLf
                sendermsg = sendermsg + "--------------------------------------" + vbCrLf + vbCrLf

                ' Because the body is HTML, each CRLF pair becomes a <br/> tag. The header and the
                ' user's text are converted separately and then joined; lone LF characters are
                ' left as they are.
                .Body = sendermsg.Replace(vbCrLf, "<br/>")
                .Body += strBody.Replace(vbCrLf, "<br/>")
            End With
            client.Send(mail)

        Catch ex As Exception
            'email send failed
            If ex.InnerException IsNot Nothing Then
                ' When an inner exception exists, its message is shown, with the outer message as
                ' the caption.
                MsgBox(ex.InnerException.Message, , ex.Message)
            Else
                MsgBox(ex.Message.Replace(" Learn more at                              ", Environment.NewLine & Environment.NewLine & "Check your username and password."), , "error")
            End If
            ' Leaving here skips the success box, so that box appears only after Send returns
            ' without throwing.
            Exit Sub
        End Try

        MsgBox("Bug report successfully submitted." & vbCrLf & vbCrLf & "We will look into the issue and get back to you.", , "Bug report delivived!")

    End Sub
    Public Function GetExternalIP(ByVal Provider As String) As String

        Dim myIPAddress As String = ""

        Try
            ' The whole response body is taken as the IP without parsing or trimming, so any text
            ' the endpoint returns goes into the report.
            Dim myHttpWebRequest As HttpWebRequest = WebRequest.Create(Provider)
            Dim myHttpWebResponse As HttpWebResponse = myHttpWebRequest.GetResponse()
            Dim myStream As Stream = myHttpWebResponse.GetResponseStream()
            Dim myStreamReader As New StreamReader(myStream, System.Text.Encoding.UTF8)

            myIPAddress = myStreamReader.ReadToEnd()
            myStream.Close()
            myHttpWebResponse.Close()

        Catch ex As Exception
            ' Any exception, such as an unreachable host or an HTTP error status, marks the
            ' connection as failed, and the function then returns an empty string.
            NoConn = True
            MsgBox("The remote host could not be found. Please check your internet connection.", MsgBoxStyle.Critical, "Remote host could not be found.")
        End Try


        Return myIPAddress

    End Function

    Private Sub frmBugReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "Please provide your name and email address so that I may reply back" + vbCrLf + "to you if I have any questions regarding this bug."
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenFileDialog1.Title = "Attach a file"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        ' The chosen path is picked up in the FileOk handler, not here; cancelling leaves
        ' txtAttachment unchanged.
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The stream is opened only to confirm the file can be read, then closed at once; just the
        ' path is kept for SendMail.
        Dim attachPath As IO.Stream = OpenFileDialog1.OpenFile()
        txtAttachment.Text = OpenFileDialog1.FileName

        If (attachPath IsNot Nothing) Then
            attachPath.Close()
        End If
    End Sub
End Class
