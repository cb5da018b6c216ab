Imports System.IO.Compression
Imports System.Threading
Imports InventoryManager.My

' Back up on close: a registered copy with BackupDBOnClose starts BackupFile.exe through Shell
' when its main window closes, which zips the database (and the pictures and thumbnails) into
' BackupFolder.
Public Class BackupTests
    <Fact>
    Public Sub ClosingARegisteredCopyZipsTheDatabaseAndPictures()
        UI.Run(Sub()
                   Dim folder = Path.Combine(Path.GetTempPath(), "BackupTest")
                   Dim picture As String = Nothing, thumb As String = Nothing
                   Dim saved = {MySettings.Default.BackupFolder, MySettings.Default.BackupImages}
                   Directory.CreateDirectory(folder)
                   Try
                       Program.Start()
                       MySettings.Default.BackupFolder = folder
                       MySettings.Default.BackupImages = True
                       MySettings.Default.SuppressExitMessage = True
                       ' The splash turns the option off for an unregistered copy: on again, no zip.
                       MySettings.Default.BackupDBOnClose = True
                       UI.Drive(Sub() Forms.frmMain.Close())
                       Program.Start()
                       picture = Path.Combine(Forms.frmMain.CurrentFolder, "data", "images", "BackupTest.jpg")
                       File.WriteAllText(picture, "picture")
                       thumb = Path.Combine(Path.GetDirectoryName(picture), "thumbs", "th_BackupTest.jpg")
                       Directory.CreateDirectory(Path.GetDirectoryName(thumb))
                       File.WriteAllText(thumb, "thumbnail")
                       MySettings.Default.BackupDBOnClose = True
                       Forms.frmMain.Registered = True
                       UI.Drive(Sub() Forms.frmMain.Close())
                       Dim names = ZipEntries(folder)
                       Assert.Contains("InvManDB1.mdf", names)
                       Assert.Contains("images/BackupTest.jpg", names)
                       Assert.Contains("images/thumbs/th_BackupTest.jpg", names)
                       ' The unregistered close made none.
                       Assert.Single(Directory.GetFiles(folder))
                   Finally
                       Forms.frmMain.Registered = False
                       MySettings.Default.BackupDBOnClose = False
                       MySettings.Default.SuppressExitMessage = False
                       MySettings.Default.BackupFolder = CStr(saved(0))
                       MySettings.Default.BackupImages = CBool(saved(1))
                       If picture IsNot Nothing Then File.Delete(picture)
                       If thumb IsNot Nothing Then File.Delete(thumb)
                       Directory.Delete(folder, True)
                   End Try
               End Sub)
    End Sub

    ' Shell does not wait for BackupFile.exe: the names in the first zip that can be read within 20 s.
    Private Function ZipEntries(folder As String) As List(Of String)
        Dim deadline = Date.Now.AddSeconds(20)
        While Date.Now < deadline
            For Each zip In Directory.GetFiles(folder, "backup-*.zip")
                Try
                    Using archive = ZipFile.OpenRead(zip)
                        Return archive.Entries.Select(Function(e) e.FullName).ToList()
                    End Using
                Catch ex As Exception
                End Try
            Next
            Thread.Sleep(200)
        End While
        Return New List(Of String)
    End Function
End Class
