' Stand-in for the maker's BackupFile.exe, which frmMain.sBackupDB starts through Shell when the
' main window closes. It takes the command line that sBackupDB builds:
'   BackupFile.exe /orig1:"<mdf>" /orig2:"<ldf>" [/folder1:"<images>" /folder1folder:"images"] /zip:"<zip>"
' and writes <zip> with the two files that exist at its root and the folder /folder1, its
' subfolders included, under the name given by /folder1folder. Paths keep the backslashes
' sBackupDB puts in; under Mono, MONO_IOMAP=all maps them.
Imports System.IO
Imports System.IO.Compression

Module BackupFile

    Sub Main(args As String())
        ' Each argument arrives as /name:value; the quotes are taken off.
        Dim values As New Dictionary(Of String, String)
        For Each arg As String In args
            Dim colon As Integer = arg.IndexOf(":")
            If arg.StartsWith("/") AndAlso colon > 0 Then
                values(arg.Substring(1, colon - 1).ToLower) = arg.Substring(colon + 1).Trim(""""c)
            End If
        Next

        Using zip As ZipArchive = ZipFile.Open(values("zip"), ZipArchiveMode.Create)
            For Each name As String In {"orig1", "orig2"}
                If values.ContainsKey(name) AndAlso File.Exists(values(name)) Then
                    zip.CreateEntryFromFile(values(name), Path.GetFileName(values(name)))
                End If
            Next
            If values.ContainsKey("folder1") AndAlso Directory.Exists(values("folder1")) Then
                For Each picture As String In Directory.GetFiles(values("folder1"), "*", SearchOption.AllDirectories)
                    zip.CreateEntryFromFile(picture, values("folder1folder") & "/" & picture.Substring(values("folder1").Length + 1).Replace("\", "/"))
                Next
            End If
        End Using
    End Sub

End Module
