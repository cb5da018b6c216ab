' Stands in for GemBox.Spreadsheet's ExcelFile; Save hands the workbook on to NPOI, which writes
' a real .xls (HSSF) or .xlsx (XSSF) file by the path's extension.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Public Class ExcelFile
    Public ReadOnly Property Worksheets As New ExcelWorksheetCollection

    Public Sub Save(path As String)
        Dim book As IWorkbook
        If IO.Path.GetExtension(path).ToLower() = ".xls" Then
            book = New HSSFWorkbook()
        Else
            book = New XSSFWorkbook()
        End If
        For Each ws As ExcelWorksheet In Worksheets.Items
            ws.WriteTo(book)
        Next
        Using fs As New IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.Write)
            book.Write(fs)
        End Using
    End Sub
End Class

Public Class ExcelWorksheetCollection
    Friend ReadOnly Items As New List(Of ExcelWorksheet)

    Public Function Add(name As String) As ExcelWorksheet
        Dim ws As New ExcelWorksheet(name)
        Items.Add(ws)
        Return ws
    End Function
End Class
