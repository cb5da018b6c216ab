Imports System.Net
Imports System.Windows.Forms
Imports System.IO

Public Class clsCheckForSpecialNews

    Public Shared NewsString As String
    Public Shared FormTitle As String
    Public Shared FormText As String
    Public Shared FormButtonText As String
    Public Shared FormButtonBuyNow As Boolean

    ''' <summary>
    ''' Downloads the news text, stores its parts in the shared fields and shows frmNewsHTML when
    ''' the text enables it; any failure is swallowed silently.
    ''' </summary>
    Public Shared Sub Main()
        Try
            Dim Readerweb As HttpWebRequest = CType(WebRequest.Create("http://www.updates.example/downloads/InAppInfo/news.html"), HttpWebRequest)
            Dim Webresp As HttpWebResponse = CType(Readerweb.GetResponse(), HttpWebResponse)
            Dim W As Stream = Webresp.GetResponseStream()
            ' The array holds 100001 bytes; the loop fills it from offset k until the stream ends
            ' or the array is full, so a longer response is cut off.
            Dim buffer As Byte() = New Byte(100000) {}
            Dim ln As Integer = buffer.Length
            Dim k As Integer = 0
            Do While (ln > 0)
                Dim n As Integer = W.Read(buffer, k, ln)
                If (n = 0) Then
                    Exit Do
                End If
                k += n
                ln -= n
            Loop
            ' The bytes pass through a temporary file and are read back with StreamReader, which
            ' decodes them into NewsString.
            Dim flstr As New FileStream("news.txt", FileMode.OpenOrCreate, FileAccess.Write)
            flstr.Write(buffer, 0, k)
            W.Close()
            flstr.Close()
            Dim versiondocument As New StreamReader("news.txt")
            NewsString = versiondocument.ReadToEnd
            versiondocument.Close()
            IO.File.Delete("news.txt")
            ' Fields are split on "=-=" as an enable flag, title, body text, button text and a
            ' buy-now flag; fewer than five fields throws into the empty Catch.
            Dim NewsSplit() As String = NewsString.Split(New String() {"=-="}, StringSplitOptions.None)
            If NewsSplit(0).ToUpper = "TRUE" Then
                FormTitle = NewsSplit(1)
                FormText = NewsSplit(2)
                FormButtonText = NewsSplit(3)
                If NewsSplit(4).ToUpper = "TRUE" Then
                    FormButtonBuyNow = True
                Else
                    FormButtonBuyNow = False
                End If
                ' The dialog is skipped only when the buy-now flag is set and frmMain.Registered
                ' is True.
                If FormButtonBuyNow And Not frmMain.Registered Then
                    frmNewsHTML.ShowDialog()
                ElseIf Not FormButtonBuyNow Then
                    frmNewsHTML.ShowDialog()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
