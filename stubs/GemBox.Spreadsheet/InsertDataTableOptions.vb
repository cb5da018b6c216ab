' Stands in for GemBox.Spreadsheet's InsertDataTableOptions; the workbook work is handed on to NPOI.
Public Class InsertDataTableOptions
    Public Property ColumnHeaders As Boolean
End Class
