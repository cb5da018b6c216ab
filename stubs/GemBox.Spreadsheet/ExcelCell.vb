' Stands in for GemBox.Spreadsheet's ExcelCell and cell styles; they are handed on to NPOI cells
' and styles when the ExcelFile is saved.
Public Class ExcelCell
    Friend Value As Object
    Private cellStyle As CellStyle

    Public ReadOnly Property Style As CellStyle
        Get
            If cellStyle Is Nothing Then cellStyle = New CellStyle
            Return cellStyle
        End Get
    End Property

    Friend ReadOnly Property HasStyle As Boolean
        Get
            Return cellStyle IsNot Nothing
        End Get
    End Property
End Class

Public Class CellStyle
    Public ReadOnly Property FillPattern As New FillPattern
    Public ReadOnly Property Font As New ExcelFont
End Class

Public Class FillPattern
    Friend IsSolid As Boolean
    Friend Color As Color

    Public Sub SetSolid(color As Color)
        IsSolid = True
        Me.Color = color
    End Sub
End Class

Public Class ExcelFont
    Public Const BoldWeight As Integer = 700

    Public Property Weight As Integer = 400
End Class
