Imports System.Net
Imports InventoryManager.My

' Help > Check for updates and the start's news, read from the web stand-in, which serves the
' tests' own copy of its files (www\<host>\<path> in the tests' folder).
Public Class UpdateTests
    ''' <summary>
    ''' The relative path resolves against the tests' working folder; the whole text of this file is
    ''' the version that is served.
    ''' </summary>
    Private ReadOnly versionFile As String = Path.Combine("www", "www.updates.example", "downloads", "InAppInfo", "version.html")
    Private ReadOnly newsFile As String = Path.Combine("www", "www.updates.example", "downloads", "InAppInfo", "news.html")

    ' The program is 1.0.0.0; the served 1.0.10.0 is newer only once the parts are padded.
    <Fact>
    Public Sub CheckForUpdatesOffersOnlyANewerVersion()
        UI.Run(Sub()
                   Program.Start()
                   ' The original text is restored in Finally so that later tests see the file as
                   ' it was shipped.
                   Dim shipped = File.ReadAllText(versionFile)
                   Try
                       ' The file is read at each check, so writing it changes the next answer
                       ' without restarting the program.
                       File.WriteAllText(versionFile, "1.0.10.0")
                       UI.Drive(Sub() Forms.frmMain.CheckForUpdatesToolStripMenuItem.PerformClick(),
                                UI.Step(Of frmUpdateAvailable)(Sub(f)
                                                                   Assert.Equal("Latest Version: 1.0.10.0", f.lblLatestVer.Text)
                                                                   Assert.Equal("Your version: 1.0.0.0", f.lblYourVer.Text)
                                                                   f.btnLater.PerformClick()
                                                               End Sub))
                       ' An equal version opens no update dialog, only the message box that the
                       ' next drive expects.
                       File.WriteAllText(versionFile, "1.0.0.0")
                       Dim texts As New List(Of String)
                       ' Single() fails unless exactly one box was shown.
                       UI.Drive(Sub() Forms.frmMain.CheckForUpdatesToolStripMenuItem.PerformClick(), UI.Box(DialogResult.OK, texts))
                       Assert.Equal("There are no new updates available.", texts.Single())
                   Finally
                       File.WriteAllText(versionFile, shipped)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesShowsTheErrorWhenTheServerIsUnreachable()
        UI.Run(Sub()
                   Program.Start()
                   ' The default proxy is shared by the whole process, so it is restored in
                   ' Finally for the tests that follow.
                   Dim proxy = WebRequest.DefaultWebProxy
                   Try
                       ' Sending requests through a proxy on a loopback port that refuses
                       ' connections makes the check fail with that error.
                       WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
                       Dim texts As New List(Of String)
                       UI.Drive(Sub() Forms.frmMain.CheckForUpdatesToolStripMenuItem.PerformClick(), UI.Box(DialogResult.OK, texts))
                       ' The box text carries the failure's message, which mentions the refused
                       ' connection.
                       Assert.Contains("refused", texts.Single())
                   Finally
                       WebRequest.DefaultWebProxy = proxy
                   End Try
               End Sub)
    End Sub

    ' clsCheckForSpecialNews.Main is what the splash calls at every start.
    <Fact>
    Public Sub NewsShowsABuyNowOfferOnlyToAnUnregisteredCopy()
        UI.Run(Sub()
                   Program.Start()
                   Dim shipped = File.ReadAllText(newsFile)
                   Try
                       ' Fields are separated by "=-="; the assertions tie the second to the
                       ' window title and the fourth to the button text.
                       File.WriteAllText(newsFile, "TRUE=-=Spring offer=-=Half price this week.=-=Buy it now=-=TRUE")
                       UI.Drive(Sub() clsCheckForSpecialNews.Main(),
                                UI.Step(Of frmNewsHTML)(Sub(f)
                                                            Assert.Equal("Spring offer", f.Text)
                                                            Assert.True(f.btnSpecial.Visible)
                                                            Assert.Equal("Buy it now", f.btnSpecial.Text.Trim())
                                                            ' The offer window shows the main window's
                                                            ' registration code.
                                                            Assert.Equal(Forms.frmMain.RegistrationCode, f.txtRegistrationCode.Text)
                                                            f.btnClose.PerformClick()
                                                        End Sub))
                       Forms.frmMain.Registered = True
                       ' With no steps, any message box fails the drive, and a modal window left
                       ' open is closed as a failure after the deadline.
                       UI.Drive(Sub() clsCheckForSpecialNews.Main())
                       Assert.False(Forms.frmNewsHTML.Visible)
                   Finally
                       ' Reset so that later tests start as an unregistered copy on the shared
                       ' main window.
                       Forms.frmMain.Registered = False
                       File.WriteAllText(newsFile, shipped)
                   End Try
               End Sub)
    End Sub
End Class
