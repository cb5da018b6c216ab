Imports InventoryManager.My

' The tests run as a program with the program's title and version, because My.Application.Info
' and Application.ProductVersion read them from the program that started; it hands its command
' line on to the xunit console runner beside it.
Module RunTests
    Function Main(args As String()) As Integer
        Dim result = CInt(Reflection.Assembly.LoadFrom("xunit.console.exe").EntryPoint.Invoke(Nothing, New Object() {args}))
        ' The program ends as its user ends it, its main window closed (File > Exit > Yes); Mono
        ' crashes at process end if the program left a dialog shown with an owner undisposed.
        UI.Run(Sub()
                   If Application.OpenForms.OfType(Of frmMain)().Any() Then
                       MySettings.Default.SuppressExitMessage = False
                       UI.Drive(Sub() Forms.frmMain.ExitToolStripMenuItem.PerformClick(), UI.Box(DialogResult.Yes))
                   End If
               End Sub)
        Return result
    End Function
End Module
