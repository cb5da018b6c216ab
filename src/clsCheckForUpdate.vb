Imports System.Net
Imports System.Windows.Forms
Imports System.IO

Class clsCheckForUpdate

    Public Shared UpdateAvail As Boolean = False
    Private version As String
    Public Shared Downuri As String
    Public Shared LatestVersion As String

    ''' <summary>
    ''' Downloads the latest version string, compares it with Application.ProductVersion and shows
    ''' frmUpdateAvailable when it is newer; messages appear only for a check started from
    ''' frmOptions.
    ''' </summary>
    Public Shared Sub Main()
        Try
            Dim Readerweb As HttpWebRequest = CType(WebRequest.Create("http://www.updates.example/downloads/InAppInfo/version.html"), HttpWebRequest)
            Dim Webresp As HttpWebResponse = CType(Readerweb.GetResponse(), HttpWebResponse)
            Dim W As Stream = Webresp.GetResponseStream()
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
            Dim flstr As New FileStream("version.txt", FileMode.OpenOrCreate, FileAccess.Write)
            flstr.Write(buffer, 0, k)
            W.Close()
            flstr.Close()
            Dim versiondocument As New StreamReader("version.txt")
            ' Trim removes surrounding whitespace and line breaks so the last version part holds
            ' only its digits.
            LatestVersion = versiondocument.ReadToEnd.Trim
            versiondocument.Close()
            IO.File.Delete("version.txt")

            ' Both versions need at least four dot-separated parts; fewer makes the indexing below
            ' throw into the Catch.
            Dim pvArr() As String = LatestVersion.Split(".")
            Dim avArr() As String = Application.ProductVersion.Split(".")

            'Make sure version numbers are of equal length
            While avArr(0).Length < pvArr(0).Length
                avArr(0) = "0" & avArr(0)
            End While
            While avArr(1).Length < pvArr(1).Length
                avArr(1) = "0" & avArr(1)
            End While
            While avArr(2).Length < pvArr(2).Length
                avArr(2) = "0" & avArr(2)
            End While
            While avArr(3).Length < pvArr(3).Length
                avArr(3) = "0" & avArr(3)
            End While
            For i As Integer = 0 To 3
                While pvArr(i).Length < avArr(i).Length
                    pvArr(i) = "0" & pvArr(i)
                End While
            Next

            Dim avNum As String = avArr(0) & "." & avArr(1) & "." & avArr(2) & "." & avArr(3)
            Dim pvNum As String = pvArr(0) & "." & pvArr(1) & "." & pvArr(2) & "." & pvArr(3)

            If pvNum > avNum Then
                Downuri = "https://downloads.example/projects/app/files/latest/download"
                UpdateAvail = True
                frmUpdateAvailable.ShowDialog()
            Else
                ' The no-updates message appears only when the check was started with frmOptions'
                ' check button, and that flag is reset afterwards.
                If frmOptions.CheckNowButtonPushed = True Then
                    MessageBox.Show("There are no new updates available.", "Update", MessageBoxButtons.OK)
                    frmOptions.CheckNowButtonPushed = False
                End If
            End If
        Catch ex As Exception
            ' Download or parsing errors are reported only for that same manual check; other
            ' checks fail silently.
            If frmOptions.CheckNowButtonPushed = True Then
                MsgBox(ex.Message)
                frmOptions.CheckNowButtonPushed = False
            End If
        End Try
    End Sub

End Class
