Imports InventoryManager.My

' The program's start: splash, database check and migrations, registration screen, main window.
Public Class StartTests
    <Fact>
    Public Sub StartShowsTheMainWindowAfterTheRegistrationScreen()
        UI.Run(Sub()
                   Program.Start()
                   Assert.True(Forms.frmMain.Visible)
                   Assert.False(Forms.frmMain.Registered)
                   Assert.Matches("^(\w{5}-){4}\w{5}$", Forms.frmMain.RegistrationCode)
               End Sub)
    End Sub
End Class
