' Writes and reads a small XML registration file whose RegistrationInfo root holds a SerialNumber
' element. CreateXML writes it through createNode, and sLoadXML checks for the root before copying
' the serial number into the application settings.
Imports System.Xml
Imports System.Text

Public Class clsXML
    Public Sub CreateXML(ByVal filePath As String, ByVal SerialNumber As String)
        ' Writes a UTF-8 document with a standalone declaration, indented two spaces per level.
        Dim writer As XmlTextWriter = New XmlTextWriter(filePath, Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2
        ' <RegistrationInfo>
        writer.WriteStartElement("RegistrationInfo")

        createNode("SerialNumber", SerialNumber, writer)

        ' </RegistrationInfo>
        writer.WriteEndElement()
        writer.WriteEndDocument()

        writer.Close()

    End Sub

    Private Sub createNode(ByVal NodeName As String, ByVal NodeValue As String, ByVal writer As XmlTextWriter)
        writer.WriteStartElement(NodeName)
        writer.WriteString(NodeValue)
        writer.WriteEndElement()
    End Sub

    Public Sub sLoadXML(filePath As String)
        Try
            Dim xd As XmlDocument = New XmlDocument()
            ' With no resolver, external resources referenced by the file are not fetched while
            ' loading.
            xd.XmlResolver = Nothing
            xd.Load(filePath)

            '-- make sure it is an IM XML file
            Dim dom = xd.GetElementsByTagName("RegistrationInfo")
            If dom.count = 0 Then
                MsgBox("This doesn't look like an IM XML." & vbNewLine & vbNewLine & "Make sure you haven't changed the XML element names in the file.", MsgBoxStyle.OkOnly, "Not a IM settings file.")
                Exit Sub
            End If
            '-- get the settings
            dom = xd.GetElementsByTagName("SerialNumber")
            ' Each SerialNumber element overwrites the setting, so with several the last one wins,
            ' and with none the setting keeps its old value.
            For Each Element As XmlElement In dom
                My.Settings.SerialNumber = Element.InnerText
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub


End Class
