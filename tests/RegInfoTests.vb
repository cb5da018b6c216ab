Imports InventoryManager.My

' RegInfo.xml, the file that carries the registration from one start to the next.
Public Class RegInfoTests
    ''' <summary>
    ''' Both tests share this single file in the temp folder, and each writes it before reading it,
    ''' so neither depends on what the other left behind.
    ''' </summary>
    Private ReadOnly path As String = IO.Path.Combine(IO.Path.GetTempPath(), "RegInfoTest.xml")

    <Fact>
    Public Sub SerialWrittenByCreateXMLIsReadBackBySLoadXML()
        UI.Run(Sub()
                   Dim xml As New clsXML
                   xml.CreateXML(path, "NOT-A-REAL-SERIAL")
                   ' The setting is blanked between the write and the read, so the assert below
                   ' can only pass if sLoadXML itself set the serial from the file.
                   MySettings.Default.SerialNumber = ""
                   xml.sLoadXML(path)
                   Assert.Equal("NOT-A-REAL-SERIAL", MySettings.Default.SerialNumber)
               End Sub)
    End Sub

    <Fact>
    Public Sub FileWithoutRegistrationInfoIsRefused()
        UI.Run(Sub()
                   ' The file is a bare Settings root holding only a SerialNumber element, which
                   ' the loader must refuse.
                   File.WriteAllText(path, "<Settings><SerialNumber>XYZ</SerialNumber></Settings>")
                   MySettings.Default.SerialNumber = "KEPT"
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Call New clsXML().sLoadXML(path), UI.Box(DialogResult.OK, texts))
                   Assert.StartsWith("This doesn't look like an IM XML.", texts.Single())
                   ' Refusing the file means the serial set just before it is left exactly as it
                   ' was.
                   Assert.Equal("KEPT", MySettings.Default.SerialNumber)
               End Sub)
    End Sub
End Class
