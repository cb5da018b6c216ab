' Stands in for GemBox.Spreadsheet's ExcelWorksheet; its cells, styles, column widths and print
' options are handed on to an NPOI sheet when the ExcelFile is saved.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Public Class ExcelWorksheet
    Private ReadOnly name As String
    Friend ReadOnly CellMap As New Dictionary(Of Point, ExcelCell)
    Public ReadOnly Property Cells As New CellRange(Me)
    Public ReadOnly Property Columns As New ExcelColumnCollection(Me)
    Public ReadOnly Property PrintOptions As New ExcelPrintOptions

    Friend Sub New(name As String)
        Me.name = name
    End Sub

    Friend Function GetCell(row As Integer, column As Integer) As ExcelCell
        Dim key As New Point(column, row)
        If Not CellMap.ContainsKey(key) Then CellMap(key) = New ExcelCell
        Return CellMap(key)
    End Function

    ''' <summary>
    ''' Always fills from row 0, column 0, with the header row first when ColumnHeaders is set.
    ''' GemBox's InsertDataTableOptions can also place the table at another start row and column,
    ''' which this stub cannot do.
    ''' </summary>
    Public Sub InsertDataTable(dataTable As DataTable, options As InsertDataTableOptions)
        Dim r As Integer = 0
        If options.ColumnHeaders Then
            For c As Integer = 0 To dataTable.Columns.Count - 1
                GetCell(0, c).Value = dataTable.Columns(c).ColumnName
            Next
            r = 1
        End If
        For Each dr As DataRow In dataTable.Rows
            For c As Integer = 0 To dataTable.Columns.Count - 1
                GetCell(r, c).Value = dr(c)
            Next
            r += 1
        Next
    End Sub

    Public Function CalculateMaxUsedColumns() As Integer
        Dim n As Integer = 0
        For Each key As Point In CellMap.Keys
            n = Math.Max(n, key.X + 1)
        Next
        Return n
    End Function

    Friend Sub WriteTo(book As IWorkbook)
        Dim sheet As ISheet = book.CreateSheet(name)
        Dim styles As New Dictionary(Of String, ICellStyle)
        For Each kv In CellMap
            Dim row As IRow = If(sheet.GetRow(kv.Key.Y), sheet.CreateRow(kv.Key.Y))
            Dim cell As ICell = row.CreateCell(kv.Key.X)
            Dim v As Object = kv.Value.Value
            If TypeOf v Is String Then
                cell.SetCellValue(CStr(v))
            ElseIf v IsNot Nothing AndAlso Not IsDBNull(v) Then
                ' A Date value is not numeric here, so it is written as the text of its ToString.
                ' GemBox writes DateTime values as date cells instead.
                If IsNumeric(v) Then cell.SetCellValue(CDbl(v)) Else cell.SetCellValue(v.ToString())
            End If
            If kv.Value.HasStyle Then cell.CellStyle = GetStyle(book, styles, kv.Value.Style)
        Next
        For Each kv In Columns.Widths
            sheet.SetColumnWidth(kv.Key, kv.Value)
        Next
        sheet.IsPrintGridlines = PrintOptions.PrintGridlines
        sheet.PrintSetup.Landscape = Not PrintOptions.Portrait
        sheet.SetMargin(MarginType.TopMargin, PrintOptions.TopMargin)
        sheet.SetMargin(MarginType.BottomMargin, PrintOptions.BottomMargin)
        sheet.SetMargin(MarginType.LeftMargin, PrintOptions.LeftMargin)
        sheet.SetMargin(MarginType.RightMargin, PrintOptions.RightMargin)
    End Sub

    ' One NPOI style per distinct fill and weight, as a workbook holds a limited number of styles.
    Private Function GetStyle(book As IWorkbook, styles As Dictionary(Of String, ICellStyle), s As CellStyle) As ICellStyle
        Dim key As String = s.FillPattern.Color.ToArgb() & "/" & s.FillPattern.IsSolid & "/" & s.Font.Weight
        If styles.ContainsKey(key) Then Return styles(key)
        Dim st As ICellStyle = book.CreateCellStyle()
        Dim font As IFont = book.CreateFont()
        font.FontName = book.GetFontAt(0).FontName
        font.FontHeightInPoints = book.GetFontAt(0).FontHeightInPoints
        font.Boldweight = CShort(s.Font.Weight)
        st.SetFont(font)
        If s.FillPattern.IsSolid Then
            Dim c As Color = s.FillPattern.Color
            st.FillPattern = NPOI.SS.UserModel.FillPattern.SolidForeground
            If TypeOf book Is HSSFWorkbook Then
                Dim palette As HSSFPalette = CType(book, HSSFWorkbook).GetCustomPalette()
                Dim hc = palette.FindColor(c.R, c.G, c.B)
                If hc Is Nothing Then
                    ' Custom palette slots are taken from the top down, one per new colour.
                    Dim index As Short = CShort(&H3F - styles.Count)
                    palette.SetColorAtIndex(index, c.R, c.G, c.B)
                    hc = palette.GetColor(index)
                End If
                st.FillForegroundColor = hc.Indexed
            Else
                CType(st, XSSFCellStyle).SetFillForegroundColor(New XSSFColor(New Byte() {255, c.R, c.G, c.B}))
            End If
        End If
        styles(key) = st
        Return st
    End Function
End Class

Public Class CellRange
    Private ReadOnly sheet As ExcelWorksheet

    Friend Sub New(sheet As ExcelWorksheet)
        Me.sheet = sheet
    End Sub

    Default Public ReadOnly Property Item(row As Integer, column As Integer) As ExcelCell
        Get
            Return sheet.GetCell(row, column)
        End Get
    End Property
End Class

Public Class ExcelColumnCollection
    Friend ReadOnly Sheet As ExcelWorksheet
    Friend ReadOnly Widths As New Dictionary(Of Integer, Integer)

    Friend Sub New(sheet As ExcelWorksheet)
        Me.Sheet = sheet
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As ExcelColumn
        Get
            Return New ExcelColumn(Me, index)
        End Get
    End Property
End Class

Public Class ExcelColumn
    Private ReadOnly owner As ExcelColumnCollection
    Private ReadOnly index As Integer

    Friend Sub New(owner As ExcelColumnCollection, index As Integer)
        Me.owner = owner
        Me.index = index
    End Sub

    ' Fits the column to its current content: the longest text plus two characters, in the
    ' 1/256-character units NPOI takes, at most Excel's 255 characters.
    Public Sub AutoFit()
        Dim longest As Integer = 0
        For Each kv In owner.Sheet.CellMap
            If kv.Key.X = index AndAlso kv.Value.Value IsNot Nothing Then longest = Math.Max(longest, kv.Value.Value.ToString().Length)
        Next
        owner.Widths(index) = Math.Min(longest + 2, 255) * 256
    End Sub
End Class

Public Class ExcelPrintOptions
    Public Property PrintGridlines As Boolean
    Public Property Portrait As Boolean = True
    Public Property TopMargin As Double = 0.75
    Public Property BottomMargin As Double = 0.75
    Public Property LeftMargin As Double = 0.7
    Public Property RightMargin As Double = 0.7
End Class
