' Copies a DataGridView's visible columns into a DataTable and writes it to an Excel workbook
' through GemBox.Spreadsheet. Export drives the flow: it removes any existing file at the target
' path, calls DataGridViewToDataTable, inserts the table with headers into one worksheet, styles
' it and saves. Helpers turn DBNull cell values into text and compare font names. Failures appear
' in message boxes rather than being raised, so callers learn of success only from Export's
' Boolean result.
Imports GemBox.Spreadsheet
Imports Microsoft


Class ExcelExporter
    ''' <summary>
    ''' Builds a worksheet from the grid's visible columns, saves it to Path and offers to open it.
    ''' Errors are shown in a message box instead of being thrown to the caller. Returns True once
    ''' the file is saved.
    ''' </summary>
    Friend Function Export(ByRef dgv As DataGridView, Path As String, AddAsterisks As Boolean) As Boolean
        Try
            GemBox.Spreadsheet.SpreadsheetInfo.SetLicense("YOUR-GEMBOX-LICENSE-KEY")
            Dim Workbook As ExcelFile = New ExcelFile()
            Dim Worksheet As ExcelWorksheet = Workbook.Worksheets.Add("Insert DataTable")

            ' The old file is deleted before saving. If that fails, for example because the file
            ' is open elsewhere, the message is shown and Exit Function leaves Export at its
            ' default False.
            If IO.File.Exists(Path) Then
                Try
                    IO.File.Delete(Path)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Function
                End Try
            End If

#Disable Warning BC42016

            ' Column names come from the grid's header texts, so with ColumnHeaders set below they
            ' become the worksheet's first row.
            Dim t As DataTable = DataGridViewToDataTable(dgv)

            Dim Options = New InsertDataTableOptions()

            Options.ColumnHeaders = True

            Worksheet.InsertDataTable(t, Options)

            With Worksheet
                ' CalculateMaxUsedColumns counts the columns the table filled, so for 4 columns i
                ' runs 0 to 3, auto-sizing each column and shading and bolding its header cell in
                ' row 0.
                For i As Integer = 0 To .CalculateMaxUsedColumns() - 1
                    .Columns(i).AutoFit()
                    .Cells(0, i).Style.FillPattern.SetSolid(Drawing.Color.WhiteSmoke)
                    .Cells(0, i).Style.Font.Weight = ExcelFont.BoldWeight
                Next
            End With

            Worksheet.PrintOptions.PrintGridlines = True
            Worksheet.PrintOptions.Portrait = False
            Worksheet.PrintOptions.BottomMargin = 0.25
            Worksheet.PrintOptions.RightMargin = 0.25
            Worksheet.PrintOptions.LeftMargin = 0.25
            Worksheet.PrintOptions.TopMargin = 0.25

            Workbook.Save(Path)
            ' The result is set right after saving, so a failure while opening the file below
            ' still leaves Export returning True.
            Export = True

            Dim result As Integer = MsgBox("File Saved Successfully" & vbNewLine & vbNewLine & "Would you like to open the file?", MsgBoxStyle.Information + vbYesNo, "Excel File Saved")
            If result = vbYes Then
                Try
                    Process.Start(Path)
                Catch ex As Exception
                    MsgBox("Error opening file...")
                End Try
            End If
        Catch ex2 As Exception
            MsgBox(ex2.Message)
        End Try
    End Function

    Private Sub releaseObject(ByVal obj As Object)
        ' The Finally block forces a garbage collection whether the COM release succeeded or
        ' threw, and any exception is swallowed.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Function FontExists(ByVal FontName As String) As Boolean
        Dim tmpFont As stdole.StdFont = New stdole.StdFont
        tmpFont.Name = FontName
        ' The font object is given the requested name and read back; only a case-insensitive match
        ' of the read-back name counts as existing.
        FontExists = StrComp(FontName, tmpFont.Name, vbTextCompare) = 0
    End Function

    Public Shared Function IfNullObj(ByVal o As Object, Optional ByVal DefaultValue As String = "") As String
        Dim returnvalue As String = ""
        ' DBNull yields DefaultValue. A Nothing argument makes ToString throw, and the catch then
        ' returns an empty string rather than DefaultValue, so IfNullObj(Nothing, "N/A") gives an
        ' empty string.
        Try
            If o Is DBNull.Value Then
                returnvalue = DefaultValue
            Else
                returnvalue = o.ToString
            End If
            Return returnvalue
        Catch
            Return returnvalue
        End Try
    End Function

    ''' <summary>
    ''' Builds an untyped DataTable of the visible columns holding each cell as text, with columns
    ''' in the grid's collection order rather than display order. Any exception, such as two visible
    ''' columns sharing a header text, makes it return Nothing.
    ''' </summary>
    Public Shared Function DataGridViewToDataTable(dtg As DataGridView, Optional ByVal DataTableName As String = "myDataTable") As DataTable
        Try

            Dim dt As DataTable = New DataTable(DataTableName)

            'Get List Visible DataGridViewColumn of DataGridView
            Dim Columns As List(Of System.Windows.Forms.DataGridViewColumn) = New List(Of System.Windows.Forms.DataGridViewColumn)

            For Each c As DataGridViewColumn In dtg.Columns
                If c.Visible Then Columns.Add(c)
            Next

            Columns = Columns.OrderBy(Function(c) c.DisplayIndex).ToList()

            Dim ColumnCount As Integer = dtg.ColumnCount - 1
            Dim VisibleColumnCount As Integer = 0

            For Each c As DataGridViewColumn In dtg.Columns
                If c.Visible Then VisibleColumnCount += 1
            Next

            For Each c As DataGridViewColumn In dtg.Columns
                If c.Visible Then
                    Dim dc As DataColumn = New DataColumn
                    dc.ColumnName = c.HeaderText
                    dt.Columns.Add(dc)
                End If
            Next

            For Each r As DataGridViewRow In dtg.Rows
                ' The empty row for adding rows holds no data.
                If r.IsNewRow Then Continue For

                Dim dr As DataRow = dt.NewRow()

                Dim i As Integer = 0
                Dim dK As Integer = 0

                ' i walks every grid column while dK advances only on visible ones, packing values
                ' leftward: with A visible, B hidden and C visible, A goes to dr(0), C goes to
                ' dr(1), and the loop stops when i reaches 3.
                Do
                    If dtg.Columns.Item(i).Visible Then
                        dr(dK) = IfNullObj(r.Cells(i).Value, "")
                        dK += 1
                    End If
                    i += 1
                Loop Until i > ColumnCount Or dK > VisibleColumnCount

                dt.Rows.Add(dr)

            Next

            Return dt

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Unlike DataGridViewToDataTable, columns follow DisplayIndex order, no row is skipped, and
    ''' raw cell values are assigned through ItemArray instead of converted text.
    ''' </summary>
    Public Shared Function DataGridViewToDataTable2(dtg As DataGridView, Optional ByVal DataTableName As String = "myDataTable") As DataTable
        Try

            Dim dt As DataTable = New DataTable(DataTableName)

            'Get List Visible DataGridViewColumn of DataGridView
            Dim Columns As List(Of System.Windows.Forms.DataGridViewColumn) = New List(Of System.Windows.Forms.DataGridViewColumn)

            For Each c As DataGridViewColumn In dtg.Columns
                If c.Visible Then Columns.Add(c)
            Next

            Columns = Columns.OrderBy(Function(c) c.DisplayIndex).ToList()

            For Each col In Columns
                Dim dc As DataColumn = New DataColumn
                dc.ColumnName = col.HeaderText
                dt.Columns.Add(dc)
            Next

            For Each row As DataGridViewRow In dtg.Rows

                Dim dr As DataRow = dt.NewRow
                dr.ItemArray = Columns.Select(Function(col) row.Cells(col.Index).Value).ToArray
                dt.Rows.Add(dr)

            Next

            Return dt

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


End Class
