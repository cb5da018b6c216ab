' Stands in for Microsoft SQL Server: writes the TDS 7.4 tokens of a server response (MS-TDS
' 2.2.7): LOGINACK, ENVCHANGE, COLMETADATA, ROW, DONE/DONEINPROC/DONEPROC, RETURNSTATUS and ERROR.
Imports System.IO
Imports System.Text

Public Class TokenWriter
    ''' <summary>SQL_Latin1_General_CP1_CI_AS, the collation of every character column.</summary>
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    ''' <summary>Code page of that collation, for varchar data.</summary>
    Public Shared ReadOnly Property Ansi As Encoding
        Get
            Return Encoding.GetEncoding(1252)
        End Get
    End Property

    Private ReadOnly Buffer As New MemoryStream
    Private ReadOnly W As New BinaryWriter(Buffer)

    Public Function ToArray() As Byte()
        Return Buffer.ToArray()
    End Function

    ''' <summary>B_VARCHAR: length in characters as a byte, then UCS-2.</summary>
    Private Sub ByteString(text As String)
        W.Write(CByte(text.Length))
        W.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        W.Write(CByte(&HE3))
        W.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        W.Write(type)
        ByteString(newValue)
        ByteString(oldValue)
    End Sub

    Public Sub CollationChange()
        W.Write(CByte(&HE3))
        W.Write(CUShort(8))
        W.Write(CByte(7))
        W.Write(CByte(5))
        W.Write(Collation)
        W.Write(CByte(0))
    End Sub

    ''' <summary>LOGINACK for TDS 7.4 from "Microsoft SQL Server" 11.0.2100.</summary>
    Public Sub LoginAck()
        Const name = "Microsoft SQL Server"
        ' Every login is acknowledged with the fixed TDS 7.4 and version bytes below, whereas SQL
        ' Server reports its own version.
        W.Write(CByte(&HAD))
        W.Write(CUShort(10 + 2 * name.Length))
        W.Write(CByte(1))
        W.Write(New Byte() {&H74, 0, 0, 4})
        ByteString(name)
        W.Write(New Byte() {11, 0, &H8, &H34})
    End Sub

    Public Sub [Error](number As Integer, severity As Byte, message As String)
        Const server = "localhost"
        W.Write(CByte(&HAA))
        W.Write(CUShort(14 + 2 * (message.Length + server.Length)))
        W.Write(number)
        ' State here and the line number at the end are always 1, the server name is always
        ' localhost and the procedure name is empty; SQL Server sends the error's own state, its
        ' server name, and the procedure and line that raised it.
        W.Write(CByte(1))
        W.Write(severity)
        W.Write(CUShort(message.Length))
        W.Write(Encoding.Unicode.GetBytes(message))
        ByteString(server)
        ByteString("")
        W.Write(1)
    End Sub

    ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF). Status: 1 more, 2 error, &amp;H10 count valid, &amp;H20 attention.</summary>
    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        W.Write(token)
        W.Write(CUShort(status))
        W.Write(CUShort(curCmd))
        W.Write(count)
    End Sub

    Public Sub ReturnStatus(value As Integer)
        W.Write(CByte(&H79))
        W.Write(value)
    End Sub

    Public Sub ColMetadata(columns As List(Of ResultColumn))
        W.Write(CByte(&H81))
        W.Write(CUShort(columns.Count))
        For Each column In columns
            W.Write(0UI)
            W.Write(CUShort(1))
            Select Case column.TypeName
                Case "int" : W.Write(New Byte() {&H26, 4})
                Case "bigint" : W.Write(New Byte() {&H26, 8})
                Case "bit" : W.Write(New Byte() {&H68, 1})
                Case "float" : W.Write(New Byte() {&H6D, 8})
                ' Decimal columns are always declared and sent with 17 bytes, whereas SQL Server
                ' uses 5, 9, 13 or 17 bytes depending on the precision.
                Case "decimal" : W.Write(New Byte() {&H6A, 17, CByte(column.Precision), CByte(column.Scale)})
                Case "datetime" : W.Write(New Byte() {&H6F, 8})
                Case "smalldatetime" : W.Write(New Byte() {&H6F, 4})
                Case "varchar"
                    W.Write(CByte(&HA7))
                    W.Write(CUShort(Math.Min(column.Size, 8000)))
                    W.Write(Collation)
                Case Else
                    ' Every other type name is described as nvarchar, whereas SQL Server describes
                    ' each column by its own type.
                    W.Write(CByte(&HE7))
                    W.Write(CUShort(2 * Math.Min(column.Size, 4000)))
                    W.Write(Collation)
            End Select
            ByteString(column.Name)
        Next
    End Sub

    Public Sub Row(columns As List(Of ResultColumn), values As Object())
        W.Write(CByte(&HD1))
        For i = 0 To columns.Count - 1
            Dim value = values(i)
            Dim type = columns(i).TypeName
            If IsDBNull(value) Then
                If type = "varchar" OrElse type = "nvarchar" Then W.Write(UShort.MaxValue) Else W.Write(CByte(0))
                Continue For
            End If
            Select Case type
                Case "int"
                    W.Write(CByte(4))
                    W.Write(CInt(value))
                Case "bigint"
                    W.Write(CByte(8))
                    W.Write(CLng(value))
                Case "bit"
                    W.Write(CByte(1))
                    W.Write(CBool(value))
                Case "float"
                    W.Write(CByte(8))
                    W.Write(CDbl(value))
                Case "decimal"
                    ' Sign byte, then the value times 10^scale as a 128-bit integer.
                    Dim scaled = CDec(value)
                    For n = 1 To columns(i).Scale
                        scaled *= 10D
                    Next
                    Dim bits = Decimal.GetBits(Decimal.Truncate(scaled))
                    W.Write(CByte(17))
                    W.Write(CByte(If(scaled < 0, 0, 1)))
                    W.Write(bits(0))
                    W.Write(bits(1))
                    W.Write(bits(2))
                    W.Write(0)
                Case "datetime"
                    ' Days since 1900-01-01 and 1/300 seconds since midnight.
                    Dim d = CDate(value)
                    Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                    Dim days = (d.Date - New Date(1900, 1, 1)).Days + CInt(ticks \ 25920000)
                    W.Write(CByte(8))
                    W.Write(days)
                    W.Write(CUInt(ticks Mod 25920000))
                Case "smalldatetime"
                    ' Days since 1900-01-01 and minutes since midnight, rounded to the minute.
                    Dim d = CDate(value)
                    Dim minutes = CInt(Math.Round(d.TimeOfDay.TotalMinutes, MidpointRounding.AwayFromZero))
                    W.Write(CByte(4))
                    W.Write(CUShort((d.Date - New Date(1900, 1, 1)).Days + minutes \ 1440))
                    W.Write(CUShort(minutes Mod 1440))
                Case Else
                    Dim bytes = If(type = "varchar", Ansi, Encoding.Unicode).GetBytes(CStr(value))
                    W.Write(CUShort(bytes.Length))
                    W.Write(bytes)
            End Select
        Next
    End Sub
End Class
