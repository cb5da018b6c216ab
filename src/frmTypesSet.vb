' Manages the list of inventory types in a grid: it loads the types and items tables into
' DataSet1, lets the user add, edit or delete types through other forms, buttons and context
' menus, and prints, previews or exports the grid. Every delete path runs sDeleteType, which first
' refreshes TypeCount and TypeHasItems through two helpers, then refuses to remove the last type
' or a type still used by items. Printing shares form-level fields between BeginPrint, which
' resets them, and PrintPage, which lays out the columns once and then draws rows until a page is
' full, resuming at the saved row on the next page. When frmMain.Registered is False, types are
' capped at three and export is disabled.
Imports System.Drawing.Printing
Imports System.Text

Public Class frmTypesSet

    ''' <summary>
    ''' Columnheaderheight
    ''' </summary>
    Private iHeaderHeight As Integer = 0

    ''' <summary>
    ''' Number of rows in the loaded types table, set by sCountTypes just before sDeleteType tests
    ''' whether the selected type is the last one.
    ''' </summary>
    Dim TypeCount As Integer = 0
    ''' <summary>
    ''' True when at least one loaded item row refers to the selected type; sDeleteType sets it
    ''' through sGetAllItemsOfThisType before reading it.
    ''' </summary>
    Dim TypeHasItems As Boolean = False


    ''' <summary>
    ''' To load the tables of items and types and to set up the grid and the menus
    ''' </summary>
    Private Sub frmTypesSet_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            MenuStrip1.Renderer = New CustomMenuStripRenderer()

            ' Wrapping together with AllCells auto-sizing lets rows have different heights, so
            ' PrintPage reads each row's own height instead of using one fixed row height.
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ToolStripPrint.Image = My.Resources.Print
            ToolStripPrintPreview.Image = My.Resources.PrintPreview
            PageSetupToolStripMenuItem.Image = My.Resources.pageSetup
            DeleteRowToolStripMenuItem.Image = My.Resources.Delete
            DeleteItemToolStripMenuItem.Image = My.Resources.Delete
            ExportToExcelToolStripMenuItem.Image = My.Resources.ExportExcel
            EditSelectedToolStripMenuItem.Image = My.Resources.Edit
            EditItemToolStripMenuItem.Image = My.Resources.Edit
            ToolStripClose.Image = My.Resources.Close

            ' Panel1 stays fixed in size when the form is resized and cannot shrink below 40
            ' pixels.
            SplitContainer1.Panel1MinSize = 40
            SplitContainer1.FixedPanel = FixedPanel.Panel1

            'Special for unregistered version
            If frmMain.Registered = False Then
                ExportToExcelToolStripMenuItem.Enabled = False
                ExportToExcelToolStripMenuItem.Text = "&Export To Excel - Registered Users"
            Else
                ExportToExcelToolStripMenuItem.Enabled = True
                ExportToExcelToolStripMenuItem.Text = "&Export To Excel"
            End If

            ' The items table is loaded as well as the types table because sGetAllItemsOfThisType
            ' checks items in memory to decide whether a type can be deleted.
            Me.InventoryItemsTableAdapter.Fill(Me.DataSet1.InventoryItems)
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnAddNew_Click(sender As System.Object, e As System.EventArgs) Handles btnAddNew.Click

        If frmMain.Registered = False Then
            ' Counts every row in the types table, so with three types already present a fourth is
            ' refused and the add dialog never opens.
            If Me.DataSet1.InventoryTypes.Select.Length >= 3 Then
                MsgBox("Unregistered version has 3 type limit." & vbNewLine & vbNewLine & _
                       "To add unlimited types, please register this product.",,
                       "Maximum types reached.")
                Exit Sub
            End If
        End If

        ' The form is disabled before the add dialog opens modally; re-enabling it is not done in
        ' this handler.
        Me.Enabled = False
        frmTypesAdd.ShowDialog()

    End Sub

    Private Sub btnEditSelected_Click(sender As System.Object, e As System.EventArgs) Handles btnEditSelected.Click

        Me.Enabled = False
        frmTypesEdit.ShowDialog()
    End Sub

    Private Sub btnDeleteSelected_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteSelected.Click

        Call sDeleteType()

    End Sub


    ''' <summary>
    ''' Delete rules are checked in order: the last remaining type is refused first, then a type
    ''' with items, and only then is the user asked to confirm. Both flags are recomputed here, so
    ''' they are current whichever button or menu started the delete.
    ''' </summary>
    Private Sub sDeleteType()

        Try
            'Count how many different types are in the database
            Call sCountTypes()

            'Check if the type to be removed has any items in the inventory
            Call sGetAllItemsOfThisType()

            If TypeCount = 1 Then
                MsgBox("You can not delete the last inventory type.",
                       MsgBoxStyle.Exclamation,
                       "Sorry")
            ElseIf TypeHasItems Then
                MsgBox("You can not delete the an inventory type that has items." & vbNewLine & vbNewLine & _
                       "Please change the items' type before you delete this type.",
                       MsgBoxStyle.Exclamation,
                       "Sorry")
            Else
                If MsgBox("Are you sure you want to delete this inventory type?",
                          MsgBoxStyle.YesNo,
                          "Delete this row?") = MsgBoxResult.Yes Then
                    ' Uses the first selected grid row, so a row must be selected. Its first three
                    ' cell values go to the adapter's Delete, and the refill reloads the table so
                    ' the grid shows the result.
                    Me.InventoryTypesTableAdapter.Delete(DataGridView1.SelectedRows(0).Cells(0).Value, DataGridView1.SelectedRows(0).Cells(1).Value, DataGridView1.SelectedRows(0).Cells(2).Value)
                    Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)


                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub sCountTypes()

        ' Counts the rows held in DataSet1, which mirrors the database as of the last Fill.
        TypeCount = Me.DataSet1.InventoryTypes.Count

    End Sub

    Private Sub sGetAllItemsOfThisType()

        Try
            Dim arrItemsOfTheTypesDataRows() As DataRow
            ' Builds a filter expression from the selected row's first cell, the type key that
            ' items store in InvType. For a key of 4 the filter is "InvType = 4".
            arrItemsOfTheTypesDataRows = Me.DataSet1.InventoryItems.Select("InvType = " & DataGridView1.SelectedRows(0).Cells(0).Value)

            ' Select returns an empty array when nothing matches, and an empty array's upper bound
            ' is -1, so any bound of 0 or more means the type has items.
            If arrItemsOfTheTypesDataRows.GetUpperBound(0) > -1 Then
                TypeHasItems = True
            Else
                TypeHasItems = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        ' Clearing the flag is harmless, because sDeleteType recomputes it before testing it.
        TypeHasItems = False

    End Sub


    Private Sub DeleteRowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click

        Call sDeleteType()

    End Sub


    '!-------- All the code below is, used to print contents -------!

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click

        Dim dlgPrint As New PrintDialog
        dlgPrint.Document = PrintDocument1
        ' Asks for the extended print dialog style; the chosen printer settings go straight onto
        ' PrintDocument1 because it is the dialog's Document.
        dlgPrint.UseEXDialog = True

        If DialogResult.OK = dlgPrint.ShowDialog() Then
            PrintDocument1.DocumentName = "All Inventory Types"
            PrintDocument1.Print()
        End If

    End Sub


    ''' <summary>
    ''' Print state shared by BeginPrint and PrintPage across all pages of one run: the column
    ''' positions and widths measured on the first page, the current row height, the next grid row
    ''' to print and the first-page and new-page flags.
    ''' </summary>
    Dim strFormat As StringFormat
    Dim arrColumnLefts As New ArrayList
    Dim arrColumnWidths As New ArrayList
    Dim iCellHeight As Integer = 0
    Dim iTotalWidth As Integer = 0
    Dim iRow As Integer = 0
    Dim bFirstPage As Boolean = False
    Dim bNewPage As Boolean = False

    ''' <summary>
    ''' Runs at the start of every print or preview run. Both use PrintDocument1, so the row index
    ''' and column layout have to be reset here, or a second run would start past the last row.
    ''' </summary>
    Private Sub printDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        Try
            strFormat = New StringFormat()
            strFormat.Alignment = StringAlignment.Near
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Trimming = StringTrimming.EllipsisCharacter

            arrColumnLefts.Clear()
            arrColumnWidths.Clear()
            iCellHeight = 0
            iRow = 0
            bFirstPage = True
            bNewPage = True

            ' Calculating Total Widths
            iTotalWidth = 0
            ' The total of the on-screen column widths is used as the base for scaling the columns
            ' to the printable width.
            For Each PrintColumn As DataGridViewColumn In DataGridView1.Columns
                iTotalWidth += PrintColumn.Width
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try
            'Set the left margin 
            Dim iLeftMargin As Integer = e.MarginBounds.Left
            'Set the top margin 
            Dim iTopMargin As Integer = e.MarginBounds.Top
            'Whether more pages have to print or not 
            Dim bMorePagesToPrint As Boolean = False
            Dim iTmpWidth As Integer = 0

            Dim i As Integer = 0

            'For the First page to print set the cell width and header height  
            If bFirstPage Then
                For Each PrintColumn As DataGridViewColumn In DataGridView1.Columns
                    ' The formula reduces to column width times margin width divided by total
                    ' width. Columns of 100, 200 and 100 pixels (total 400) on a 600-unit margin
                    ' width print as 150, 300 and 150, so together they fill the margins exactly.
                    iTmpWidth = CInt(Math.Floor(CDbl(CDbl(PrintColumn.Width) / CDbl(iTotalWidth) * CDbl(iTotalWidth) _
                                                        * (CDbl(e.MarginBounds.Width) / CDbl(iTotalWidth)))))
                    ' Each column writes over this value, so the header height kept is the one
                    ' measured for the last column, plus 11 for padding. The columns have no
                    ' style of their own, and Mono's column InheritedStyle has no font.
                    iHeaderHeight = CInt(e.Graphics.MeasureString(PrintColumn.HeaderText,
                                                          DataGridView1.DefaultCellStyle.Font,
                                                          iTmpWidth).Height) + 11
                    ' Save left position and width of the columns 
                    arrColumnLefts.Add(iLeftMargin)
                    ' These lists are filled only on the first page and reused on later pages, so
                    ' every page prints the same column positions.
                    arrColumnWidths.Add(iTmpWidth)
                    ' Each column starts where the previous one ended, beginning at the left
                    ' margin.
                    iLeftMargin += iTmpWidth
                Next
            End If
            'Loop will run till the last row of the grid
            Do While iRow <= DataGridView1.Rows.Count - 1
                'Draw Columns And Rows

                Dim MyCurrentGridRow As DataGridViewRow = DataGridView1.Rows(iRow)
                ' Adds 5 units of spacing to the grid row's on-screen height.
                iCellHeight = MyCurrentGridRow.Height + 5

                'Check whether the current page settings allows more rows to print 
                If iTopMargin + iCellHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                    bNewPage = True
                    bFirstPage = False
                    bMorePagesToPrint = True
                    Exit Do
                Else
                    'If yes print the next data grid row
                    If bNewPage Then

                        'Draw Header 
                        e.Graphics.DrawString("All Inventory Types", New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(DataGridView1.Font, FontStyle.Bold), e.MarginBounds.Width).Height - 13)

                        'Draw Date
                        Dim strDate As String = Date.Now.ToLongDateString() + " " + Date.Now.ToShortTimeString()
                        ' The date and time are right-aligned by subtracting the measured text
                        ' width from the margin width, which places the text so that it ends at
                        ' the right margin.
                        e.Graphics.DrawString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), e.MarginBounds.Width).Width), e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(New Font(DataGridView1.Font, FontStyle.Bold), FontStyle.Bold), e.MarginBounds.Width).Height - 13)

                        'Draw Columns
                        iTopMargin = e.MarginBounds.Top
                        For Each PrintColumn As DataGridViewColumn In DataGridView1.Columns
                            ' Each header cell is filled light grey, then outlined in black, then
                            ' its text is drawn using the widths saved on the first page.
                            e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(arrColumnLefts(i), iTopMargin, CInt(arrColumnWidths(i)), iHeaderHeight))
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(i), iTopMargin, CInt(arrColumnWidths(i)), iHeaderHeight))
                            e.Graphics.DrawString(PrintColumn.HeaderText, DataGridView1.DefaultCellStyle.Font, New SolidBrush(DataGridView1.DefaultCellStyle.ForeColor), New RectangleF(CInt(arrColumnLefts(i)), iTopMargin, CType(arrColumnWidths(i), Int32), iHeaderHeight), strFormat)

                            i += 1
                        Next
                        ' The header is drawn once per page: this flag is set again only when a
                        ' page break happens.
                        bNewPage = False
                        iTopMargin += iHeaderHeight
                    End If

                    ' i is the column index and is reset for each row, so each cell lines up with
                    ' the saved left position and width of its column.
                    i = 0
                    'Draw Columns Contents
                    For Each Cel As System.Windows.Forms.DataGridViewCell In MyCurrentGridRow.Cells
                        ' A cell with no value gets no text, but its border is still drawn so the
                        ' grid stays complete.
                        If Not Cel.Value Is Nothing Then
                            e.Graphics.DrawString(Cel.Value.ToString(), Cel.InheritedStyle.Font, New SolidBrush(Cel.InheritedStyle.ForeColor), New RectangleF(CInt(arrColumnLefts(i)), iTopMargin, CType(arrColumnWidths(i), Int32), iCellHeight), strFormat)
                        End If
                        'Drawing cells borders 
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(i), iTopMargin, CInt(arrColumnWidths(i)), iCellHeight))
                        'To get the column right(left width) of the cell 
                        i += 1

                    Next
                End If

                'Increase the iTopMargin value by iCellHeight so the next row will print in the new line 
                'Increase the iRow value by 1 so the next row of the data grid row will get selected 
                iRow += 1
                ' The next row is drawn directly below this one.
                iTopMargin += iCellHeight
            Loop
            'Check whether more pages are to be printed or not 
            If bMorePagesToPrint Then
                ' Requesting another page makes the printing system call PrintPage again, and it
                ' continues from the iRow that was saved.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region "Print Preview..."

    'This button Is used to preview Document
    Private Sub ToolStripPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrintPreview.Click

        ' The preview uses the same PrintDocument1 and handlers as printing, so BeginPrint resets
        ' the state for the preview as well.
        Dim dlgPrintPreview As New PrintPreviewDialog()

        With dlgPrintPreview
            .Document = PrintDocument1
            ' Shows the running program's own icon on the preview window.
            .Icon = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
            .Text = "Print Preview for All Inventory Types"
            .WindowState = FormWindowState.Maximized

        End With

        dlgPrintPreview.ShowDialog()

    End Sub

#End Region

    '/********For Page Setup start********/ 
    Private myPageAlreadySetUp As Boolean = False

    Private Sub PageSetupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        Call SetDefaultPageSettings()

        Try
            ' After OK, the document takes the dialog's settings and the flag is set, so later
            ' calls to SetDefaultPageSettings no longer overwrite the user's margins and
            ' orientation.
            If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                myPageAlreadySetUp = True
            End If
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub SetDefaultPageSettings()

        ' The dialog is given the document's current settings before it opens, so it shows what
        ' printing will use.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings

        ' if not page is already set then set the default Page Settings 
        If Not myPageAlreadySetUp Then
            With PrintDocument1.DefaultPageSettings
                ' Page margins are measured in hundredths of an inch, so 50 is half an inch on
                ' each side, in portrait.
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                .Landscape = False
            End With
        End If

    End Sub
    '/********For Page Setup End********/ 

    Private Sub DataGridView1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        If (e.Button = MouseButtons.Right) Then

            ' Right mouse button

            Dim hti As System.Windows.Forms.DataGridView.HitTestInfo
            Dim rowIndex As Integer
            Dim columnIndex As Integer
            hti = DataGridView1.HitTest(e.X, e.Y)

            ' Reacts only to a right-click on a row header or on a data cell; clicks on column
            ' headers or on empty grid space do nothing.
            If hti.Type = DataGridViewHitTestType.RowHeader OrElse (hti.Type = DataGridViewHitTestType.Cell AndAlso hti.RowIndex >= 0) Then
                rowIndex = hti.RowIndex

                ' Clear selection

                DataGridView1.ClearSelection()

                ' Select row of just right-clicked cell

                DataGridView1.Rows(rowIndex).Selected = True

                ' Set focus to first visible cell in the row

                Dim col As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                ' The current cell moves to the row's first visible column, so the row that was
                ' right-clicked also becomes the grid's current row.
                columnIndex = col.Index

                DataGridView1.CurrentCell = DataGridView1(columnIndex, rowIndex)

                ' Set context menu and show

                DataGridView1.ContextMenuStrip = ContextMenuStrip1

                ' The menu opens at the mouse position, given in grid coordinates, and acts on the
                ' row just selected.
                DataGridView1.ContextMenuStrip.Show(DataGridView1, New Point(e.X, e.Y))

            End If

            'Reset the ContextMenu (not really required)

            DataGridView1.ContextMenuStrip = Nothing

        End If

    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        ' Negative indices mean a header was double-clicked, and that does not open the editor.
        If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then
            Me.Enabled = False
            frmTypesEdit.ShowDialog()
        End If

    End Sub

    Private Sub ToolStripClose_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClose.Click

        Me.Close()

    End Sub

    Private Sub EditItemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditItemToolStripMenuItem.Click

        Me.Enabled = False
        frmTypesEdit.ShowDialog()

    End Sub


    Private Sub DeleteItemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click

        Call sDeleteType()

    End Sub

    Private Sub EditSelectedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditSelectedToolStripMenuItem.Click

        Me.Enabled = False
        frmTypesEdit.ShowDialog()

    End Sub

    '    This function returns the version number of Excel.

    Shared Function GetExcelVersion() As Integer

        '  return zero if Excel not available
        Dim oExcelI As Object = Nothing
        ' iVersion stays 0 when the COM instance cannot be created or read, because the empty
        ' Catch keeps the starting value.
        Dim iVersion As Integer = 0
        Dim iBuild As Integer

        Try
            ' try to create a new instance of Excel
            oExcelI = CreateObject("Excel.Application")

            '  get the version of the Excel executable
            iVersion = oExcelI.Version
            ' Version and Build are read by late binding on an Object, and the assignment converts
            ' Version to an Integer.
            iBuild = oExcelI.Build

        Catch ex As Exception
        Finally
            ' release the referenced COM object
            Try
                ' Releasing can fail, for example when creation failed and the reference is
                ' Nothing, so that error is swallowed as well.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcelI)
            Catch
            End Try
            ' collect any memory used
            GC.Collect()
        End Try
        ' Each call starts a new spreadsheet-application instance through COM and then releases
        ' it.
        Return iVersion

    End Function

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        Dim grid As DataGridView = Me.DataGridView1
        Dim dlg = New SaveFileDialog()

        ' A result below 12, including 0 when the application is not available, gives the older
        ' .xls filter; 12 or more gives .xlsx. The second call is made only when the first returns
        ' 12 or more.
        If GetExcelVersion() < 12 Then
            dlg.Filter = "Excel 2003|*.xls"
        ElseIf GetExcelVersion() >= 12 Then
            dlg.Filter = "Excel 2007+|*.xlsx"
        End If

        dlg.Title = "Save " & Me.Text & " in Excel"
        ' The suggested file name is the form caption plus the current date in year-month-day
        ' form, which sorts by date.
        dlg.FileName = Me.Text & "_" & Now.ToString("yyyy-MM-dd")

        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

            Dim excelExporter = New ExcelExporter()
            ' The exporter writes the grid itself, in the order the user sees it on screen.
            Dim res = excelExporter.Export(grid, dlg.FileName, False)

        End If

        dlg.Dispose()
        dlg = Nothing


        ' The cursor is restored whether the user saved or cancelled, because both paths reach
        ' this line.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        Using b As SolidBrush = New SolidBrush(Me.DataGridView1.RowHeadersDefaultCellStyle.ForeColor)
            ' The number of digits in the total row count sets the label width. With 120 rows the
            ' length is 3, so the fifth row is labelled 005 and all labels have the same width.
            Dim len As Integer = Me.DataGridView1.RowCount.ToString().Length
            Dim sb As StringBuilder = New StringBuilder(len)
            Dim rowIdx As String = (e.RowIndex + 1).ToString()
            sb.Append(rowIdx)
            While (sb.Length < len)
                sb.Insert(0, "0")
            End While

            ' The label is measured in the form font but drawn in the grid's default font, so the
            ' measured size is only used for width and centering.
            Dim size As SizeF = e.Graphics.MeasureString(sb.ToString(), Me.Font)

            If Me.DataGridView1.RowHeadersWidth < CType(size.Width + 20, Integer) Then
                ' The row header is widened when a label plus 20 pixels of padding does not fit,
                ' and it is never made narrower.
                Me.DataGridView1.RowHeadersWidth = CType(size.Width + 20, Integer)
            End If

            ' The label is drawn 15 pixels in from the row's left edge and centered vertically by
            ' splitting the leftover height equally above and below.
            e.Graphics.DrawString(sb.ToString(), Me.DataGridView1.DefaultCellStyle.Font, b, CInt((e.RowBounds.Location.X + 15)), e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)

        End Using

    End Sub

End Class
