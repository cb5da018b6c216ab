Imports InventoryManager.My

' The tests run as a program with the program's title and version, because My.Application.Info
' and Application.ProductVersion read them from the program that started; it hands its command
' line on to the xunit console runner beside it.
Module RunTests
    Function Main(args As String()) As Integer
        Dim result = CInt(Reflection.Assembly.LoadFrom("xunit.console.exe").EntryPoint.Invoke(Nothing, New Object() {args}))
        ' Mono crashes when it finalizes a dialog that was shown with an owner and never
        ' disposed, so the program's forms are disposed before the process ends.
        UI.Run(Sub()
                   For Each field In Forms.GetType().GetFields()
                       TryCast(field.GetValue(Forms), Form)?.Dispose()
                   Next
               End Sub)
        Return result
    End Function
End Module
