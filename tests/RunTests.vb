' The tests run as a program with the program's title and version, because My.Application.Info
' and Application.ProductVersion read them from the program that started; it hands its command
' line on to the xunit console runner beside it.
Module RunTests
    Function Main(args As String()) As Integer
        Return CInt(Reflection.Assembly.LoadFrom("xunit.console.exe").EntryPoint.Invoke(Nothing, New Object() {args}))
    End Function
End Module
