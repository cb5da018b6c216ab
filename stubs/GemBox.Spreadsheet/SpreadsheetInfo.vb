' Stands in for GemBox.Spreadsheet's SpreadsheetInfo; the workbook work is handed on to NPOI.
' There is no licensing here: SetLicense only keeps the key it is given.
Public NotInheritable Class SpreadsheetInfo
    Private Shared licenseKey As String

    Public Shared Sub SetLicense(serialKey As String)
        licenseKey = serialKey
    End Sub
End Class
