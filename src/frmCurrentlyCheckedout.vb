' Lists checkout records that have no check-in date, loaded into DataSet1.CheckOutReportsInfo by
' FillByCheckedOut and shown in DataGridView1 through CheckOutReportsInfoBindingSource. The form
' restores column layout and window bounds from My.Settings on load and writes them back on
' closing, so LoadColumns and SaveColumnOrder must agree on one
' "DisplayIndex,Width,Visible,ordinal" string per column. Printing and preview share
' PrintDocument1: BeginPrint resets the class-level paging fields, then PrintPage runs once per
' page and reads and advances those same fields. Check-in and note edits open a modal dialog,
' write through table adapters, refill the table and reselect a row, while sCheckForItems keeps
' the menu items' enabled state matched to the selection.
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports System.Management
Imports System.Text
Imports GemBox.Spreadsheet


Public Class frmCurrentlyCheckedout

    ''' <summary>
    ''' Set True at the end of Load and read once by Activated, which resets the filter controls and
    ''' then clears it, so later activations keep whatever filter the user applied.
    ''' </summary>
    Private isLoading As Boolean
    ''' <summary>
    ''' Becomes True once the user accepts Page Setup; after that SetDefaultPageSettings no longer
    ''' overwrites the chosen margins and orientation.
    ''' </summary>
    Private myPageAlreadySetUp As Boolean = False
    Private strFormat As StringFormat
    ''' <summary>
    ''' Parallel to arrColumnWidths: one entry per visible column, holding its left x position on
    ''' the page. Both lists are filled only on the first page and reused on later pages, indexed by
    ''' the running iCount.
    ''' </summary>
    Private arrColumnLefts As New ArrayList
    Private arrColumnWidths As New ArrayList
    Private iCellHeight As Integer = 0
    Private iTotalWidth As Integer = 0
    ''' <summary>
    ''' Next grid row to print; it survives between PrintPage calls, so each page resumes at the row
    ''' that did not fit on the previous one.
    ''' </summary>
    Private iRow As Integer = 0
    ''' <summary>
    ''' True only until the first page break, so the column geometry is measured once per print run.
    ''' </summary>
    Private bFirstPage As Boolean = False
    ''' <summary>
    ''' When True, the next row drawn is preceded by the title, date and column header row.
    ''' </summary>
    Private bNewPage As Boolean = False
    ''' <summary>
    ''' Overwritten for each visible column while measuring, so it ends up holding the last visible
    ''' column's measured header height.
    ''' </summary>
    Private iHeaderHeight As Integer = 0

    Private Sub frmCurrentlyCheckedout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This fill sits outside the Try, so an error here is not reported by the message box
        ' below.
        Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)

        Try

            MenuStrip1.Renderer = New CustomMenuStripRenderer 'Sets the toolstrip menu icon margin color.
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True 'Allows the text on the DGV to wrap vertically if necessary
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells 'allows the dgv to adjust row height based on text wrap
            Me.ToolStripPrint.Image = My.Resources.Print
            Me.ToolStripPrintPreview.Image = My.Resources.PrintPreview
            Me.PageSetupToolStripMenuItem.Image = My.Resources.pageSetup
            Me.CheckItemInToolStripMenuItem.Image = My.Resources.CheckIn
            Me.CheckItemInContextMenuItem.Image = My.Resources.CheckIn
            Me.ToolStripClose.Image = My.Resources.Close
            Me.ExportToExcelToolStripMenuItem.Image = My.Resources.ExportExcel
            Me.EditCheckOutNotesToolStripMenuItem.Image = My.Resources.Edit
            Me.EditCheckOutDataToolStripMenuItem.Image = My.Resources.Edit
            ' Loads the records into the grid; the same call refills it after each check-in or
            ' notes edit.
            Me.CheckOutReportsInfoTableAdapter.FillByCheckedOut(Me.DataSet1.CheckOutReportsInfo)
            If frmMain.Registered = False Then
                Me.ExportToExcelToolStripMenuItem.Text = "&Export To Excel - Registered Users"
            Else
                Me.ExportToExcelToolStripMenuItem.Text = "&Export To Excel"
            End If
            ' Sets the menu items' enabled state for whatever cell is selected after the fill.
            Call sCheckForItems()
            ' Set before LoadColumns so the first Activated event, which follows Load, performs
            ' the one-time reset.
            isLoading = True
            LoadColumns() 'Sets the column width from the settings
            SetDefaultPageSettings()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmCurrentlyCheckedout_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus; the flag limits the reset to the
        ' first activation after loading.
        If isLoading = True Then
            cbxOut.Checked = False 'Default the Checked Out Between setting to off when form activated.
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
            txtBarcodeFilter.Text = ""
            txtCheckedOutToFilter.Text = ""
            cbxAllTypes.Checked = True
            cboTypes.Enabled = False
            ' Base filter that hides rows already checked in; btnClearFilter restores the same
            ' expression.
            Me.CheckOutReportsInfoBindingSource.Filter = "CheckedInDate is NULL"
            isLoading = False
        End If
    End Sub

    Private Sub frmCurrentlyCheckedOut_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SaveColumnOrder()
    End Sub

    ''' <summary>
    ''' Stores each column as "DisplayIndex,Width,Visible,ordinal", where ordinal is its position in
    ''' DataGridView1.Columns, for example "03,120,True,5".
    ''' </summary>
    Private Sub SaveColumnOrder()
        Dim StringC As New System.Collections.Specialized.StringCollection
        Dim DisplayColumn As DataGridViewColumn
        Dim i As Integer = 0

        For Each DisplayColumn In DataGridView1.Columns
            ' DisplayIndex is padded to two digits so LoadColumns' string sort follows numeric
            ' order: "02" sorts before "10", whereas "2" would sort after "10".
            StringC.Add(DisplayColumn.DisplayIndex.ToString("D2") & "," & _
                        DisplayColumn.Width.ToString & "," & _
                        DisplayColumn.Visible.ToString & "," & _
                        i.ToString)
            i = i + 1
        Next

        My.Settings.CurrentlyCheckedOutColumns = StringC
        ' When the form is minimized or maximized, RestoreBounds holds its normal bounds, so the
        ' next start reopens at a usable position and size.
        If Me.WindowState = FormWindowState.Normal Then
            'save location and size if the state is normal
            My.Settings.CurrentlyCheckedOutFormLocation = Me.Location
            My.Settings.CurrentlyCheckedOutFormSize = Me.Size
        Else
            'save the RestoreBounds if the form is minimized or maximized!
            My.Settings.CurrentlyCheckedOutFormLocation = Me.RestoreBounds.Location
            My.Settings.CurrentlyCheckedOutFormSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Reverses SaveColumnOrder. A NullReferenceException anywhere in the Try, such as from a
    ''' settings collection that is Nothing, is caught below, and the remaining steps are skipped.
    ''' </summary>
    Private Sub LoadColumns()

        Dim OldScreenLoc As New Point
        Dim OldSizeLoc As New Size
        Try

            OldScreenLoc = My.Settings.CurrentlyCheckedOutFormLocation
            OldSizeLoc = My.Settings.CurrentlyCheckedOutFormSize

            Dim col As System.Collections.Specialized.StringCollection = My.Settings.CurrentlyCheckedOutColumns
            Dim columnArray(col.Count - 1) As String
            col.CopyTo(columnArray, 0)
            ' Sorting on the padded display index applies the display indexes from lowest to
            ' highest.
            Array.Sort(columnArray)
            For i As Integer = 0 To columnArray.Length - 1
                ' s(0) is the display index, s(1) the width, s(2) the visibility and s(3) the
                ' column ordinal that picks the column.
                Dim s As String() = columnArray(i).Split(",".ToCharArray(0, 1))
                Dim index As Integer = Integer.Parse(s(3))
                DataGridView1.Columns(index).DisplayIndex = Short.Parse(s(0))
                DataGridView1.Columns(index).Width = Short.Parse(s(1))
                DataGridView1.Columns(index).Visible = Boolean.Parse(s(2))
            Next

            ' Manual start position is needed for the assigned Location to take effect instead of
            ' the default window placement.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = OldScreenLoc
            Me.Size = OldSizeLoc

        Catch ex As NullReferenceException


        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click

        Dim printD As New PrintDialog()
        printD.Document = PrintDocument1
        ' Printing runs BeginPrint once, then PrintPage for every page until HasMorePages is
        ' False.
        printD.UseEXDialog = True
        If DialogResult.OK = printD.ShowDialog() Then
            PrintDocument1.DocumentName = "Currently Checked Out Items"
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Resets every paging field, so each print or preview run starts again from row 0 with fresh
    ''' column geometry.
    ''' </summary>
    Private Sub printDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        Try
            strFormat = New StringFormat()
            strFormat.Alignment = StringAlignment.Near
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Trimming = StringTrimming.EllipsisCharacter

            arrColumnLefts.Clear()
            arrColumnWidths.Clear()
            iCellHeight = 0

            iRow = 0
            'Set the bFistPage to TRUE for starting the first page with table 
            bFirstPage = True
            'Set the bNewPage to TRUE for generating columns on the page
            bNewPage = True

            'Calculate the total width of the table
            iTotalWidth = 0
            ' Sum of the visible columns' screen widths; PrintPage scales each column by the
            ' margin width over this total.
            For Each dgvGridCol As DataGridViewColumn In DataGridView1.Columns
                If dgvGridCol.Visible Then
                    Me.iTotalWidth += dgvGridCol.Width
                End If
            Next

        Catch x As Exception
            MessageBox.Show(x.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try
            Dim iLeftMargin As Integer = e.MarginBounds.Left

            Dim iTopMargin As Integer = e.MarginBounds.Top
            Dim bMorePagesToPrint As Boolean = False
            Dim iTmpWidth As Integer = 0


            If bFirstPage Then

                ' Each visible column gets floor(Width × MarginBounds.Width / iTotalWidth). For
                ' example, columns of 100 and 300 pixels (total 400) on a landscape page with
                ' half-inch margins (1000 hundredths wide) become 250 and 750, placed at left 50
                ' and 300.
                For Each GridCol As DataGridViewColumn In DataGridView1.Columns
                    If GridCol.Visible Then
                        Dim fTmpColumnWidth As Double = GridCol.Width / iTotalWidth * iTotalWidth
                        iTmpWidth = Math.Floor(fTmpColumnWidth * (e.MarginBounds.Width / iTotalWidth))

                        ' The grid's style, which the columns inherit on .NET: Mono's column InheritedStyle has no font.
                        iHeaderHeight = e.Graphics.MeasureString(GridCol.HeaderText, DataGridView1.DefaultCellStyle.Font, iTmpWidth).Height + 11

                        'Save width and height of headers
                        arrColumnLefts.Add(iLeftMargin)
                        arrColumnWidths.Add(iTmpWidth)
                        iLeftMargin += iTmpWidth
                    End If
                Next
            End If
            'loop till all rows finish or page finsh
            While iRow <= DataGridView1.Rows.Count - 1

                Dim GridRow As DataGridViewRow = DataGridView1.Rows(iRow)
                'the current row is set as iCellHeight
                iCellHeight = GridRow.Height + 5
                Dim iCount As Integer = 0
                'Check the CurrentCellHeight fits the Page Height?
                If iTopMargin + iCellHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                    bNewPage = True
                    bFirstPage = False
                    bMorePagesToPrint = True
                    Exit While
                End If
                'print the Header cell only for first time
                If bNewPage Then
                    'Draw Header
                    e.Graphics.DrawString("Currently Checked Out Items", New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(DataGridView1.Font, FontStyle.Bold), _
                                          e.MarginBounds.Width).Height - 13)

                    'Draw Date
                    Dim strDate As String = DateTime.Now.ToLongDateString & " " & DateTime.Now.ToShortTimeString
                    ' The date is right-aligned: x is the left margin plus the margin width minus
                    ' the date's measured width.
                    e.Graphics.DrawString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), e.MarginBounds.Width).Width), e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(New Font(DataGridView1.Font, FontStyle.Bold), FontStyle.Bold), e.MarginBounds.Width).Height - 13)

                    'Draw Columns

                    'set default values
                    iTopMargin = e.MarginBounds.Top
                    For Each GridCol As DataGridViewColumn In DataGridView1.Columns
                        If GridCol.Visible Then
                            'print the header cell
                            e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight))

                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight))

                            e.Graphics.DrawString(GridCol.HeaderText, DataGridView1.DefaultCellStyle.Font, New SolidBrush(DataGridView1.DefaultCellStyle.ForeColor), New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight), strFormat)

                            iCount += 1
                        End If
                    Next
                    bNewPage = False
                    iTopMargin += iHeaderHeight
                End If
                iCount = 0
                'Write the cells contents:
                Dim cell As DataGridViewCell
                ' Only visible cells with a value are drawn, and iCount advances for each drawn
                ' cell to pick its column slot from the saved lists.
                For Each cell In GridRow.Cells

                    ' DBNull values are not Nothing, so they pass this test and draw as empty
                    ' text.
                    If Not cell.Value Is Nothing And cell.Visible Then


                        'write the cell content
                        e.Graphics.DrawString(cell.Value.ToString, cell.InheritedStyle.Font, New SolidBrush(cell.InheritedStyle.ForeColor), New RectangleF(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iCellHeight), strFormat)
                        'draw cell
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iCellHeight))
                        iCount += 1
                    End If
                Next

                iRow += 1
                iTopMargin += iCellHeight
            End While

            'If more lines exist, print another page:
            If bMorePagesToPrint Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ToolStripPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrintPreview.Click

        Dim printPrevDlg As New PrintPreviewDialog

        ' The preview reuses PrintDocument1, so its rendering also goes through BeginPrint and
        ' PrintPage.
        printPrevDlg.Document = PrintDocument1
        printPrevDlg.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        printPrevDlg.Text = "Print Preview for Currently Checked Out Items"
        printPrevDlg.WindowState = FormWindowState.Maximized
        printPrevDlg.ShowDialog()

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' Called first so the dialog opens on the document's current settings, including the
        ' half-inch landscape defaults before any setup has been accepted.
        SetDefaultPageSettings()
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then

                ' Accepted settings become the document defaults, and the flag keeps
                ' SetDefaultPageSettings from replacing them later.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                myPageAlreadySetUp = True

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)


        End Try
    End Sub
    Private Sub SetDefaultPageSettings()
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        If myPageAlreadySetUp = False Then
            With PrintDocument1.DefaultPageSettings
                'Margins are in 1/100 inches, so this sets left, right, top, and bottom margins to 1/2"
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                ' Landscape is set together with the margins, and only while no page setup has
                ' been accepted.
                .Landscape = True
            End With
        End If
    End Sub

    Private Sub ToolStripClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripClose.Click

        Me.Close()

    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ht As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)
            ' AndAlso binds tighter than OrElse, so the RowIndex ≥ 0 test applies only to the Cell
            ' case; a hit on a row header passes without it.
            If ht.Type = Windows.Forms.DataGridViewHitTestType.RowHeader OrElse ht.Type = Windows.Forms.DataGridViewHitTestType.Cell AndAlso ht.RowIndex >= 0 Then
                DataGridView1.ClearSelection()
                Me.DataGridView1.Rows(ht.RowIndex).Selected = True
                Dim firstVisibleColumn As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()

                ' Making the clicked row current is needed because sCheckForItems and the check-in
                ' code read CurrentRow.
                DataGridView1.CurrentCell = DataGridView1(firstVisibleColumn.Index, ht.RowIndex) ' item to set as current cell
                Call sCheckForItems()

                DataGridView1.ContextMenuStrip = ContextMenuStrip1
                DataGridView1.ContextMenuStrip.Show(DataGridView1, New Point(e.X, e.Y))

            End If
            ' Cleared on every right-click, so the menu appears only through the Show call above.
            Me.DataGridView1.ContextMenuStrip = Nothing
        End If

    End Sub

    Private Sub CheckItemInContextMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckItemInContextMenuItem.Click

        sCheckInStuff()

    End Sub

    Private Sub CheckItemInToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckItemInToolStripMenuItem.Click

        sCheckInStuff()

    End Sub
    Private Sub sCheckInStuff()
        ' Captured before the table is refilled, because the refill rebuilds the rows and the
        ' index is needed afterwards to reselect one.
        Dim idx As Integer = Me.DataGridView1.CurrentRow.Index

        Try
            Dim ChkInNotes As String = ""

            ' CStr on a DBNull value throws, so empty notes are passed to the dialog as "".
            If IsDBNull(DataGridView1.Item("dgvCheckInNotes", DataGridView1.CurrentRow.Index).Value) = False Then
                ChkInNotes = CStr(DataGridView1.Item("dgvCheckInNotes", DataGridView1.CurrentRow.Index).Value)
            End If
            ' Notes and quantity reach the dialog through properties set before ShowDialog, and
            ' the result comes back through its CheckIn property.
            frmCheckInNotes.ChkInNotes = ChkInNotes
            frmCheckInNotes.CheckedOutQty = CStr(DataGridView1.Item("QtyCheckedOut", DataGridView1.CurrentRow.Index).Value)

            frmCheckInNotes.ShowDialog(Me)
            If frmCheckInNotes.CheckIn = True Then
                Call sAddCheckInDate()
                Me.CheckOutReportsInfoTableAdapter.FillByCheckedOut(Me.DataSet1.CheckOutReportsInfo)

                Call sCheckForItems()

                'I need to change the selected item in the checked out Datagridview so it is in
                'sync with the currently checked out items data.
                If Me.DataGridView1.Rows.Count > 0 Then ' if there is at least one row
                    ' Moves the selection one row up (for example from 3 to 2), staying at 0 for
                    ' the first row.
                    If idx > 0 Then idx -= 1 'if the current index is greater than 0, subtract 1 from idx
                    Me.DataGridView1.Rows(idx).Selected = True ' set the selection to the idx, limiting the out of range error we were getting before.
                    Dim firstVisibleColumn As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                    DataGridView1.CurrentCell = DataGridView1(firstVisibleColumn.Index, idx) ' item to set as current cell

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Records a return for the current row. Without quantity tracking exactly 1 is returned. A
    ''' return equal to the quantity out stamps the check-in date; a smaller one keeps the record
    ''' open with the remaining quantity.
    ''' </summary>
    Private Sub sAddCheckInDate()


        Try
            Dim QtyChecked As Integer
            If My.Settings.QuantityEnabled = True Then
                QtyChecked = frmCheckInNotes.CheckInQty
            Else
                QtyChecked = 1
            End If


            ' QtyCheckedOut comes from the grid as an Object, so this comparison is evaluated with
            ' late binding.
            If QtyChecked = DataGridView1.Item("QtyCheckedOut", DataGridView1.CurrentRow.Index).Value Then

                Me.CheckOutInfoTableAdapter.CheckIn(Now.ToString, frmCheckInNotes.ChkInNotes, DataGridView1.Item("CheckOutID", DataGridView1.CurrentRow.Index).Value)
            Else 'If the checked in qty does not equal the checked out qty, update the out notes, subtract what came in from what was out, and update the qty 
                'just checked out.


                Dim updateOutNotes As String = CStr(QtyChecked) & " checked in on " & Now.ToString

                If frmCheckInNotes.ChkInNotes <> "" Then
                    updateOutNotes = updateOutNotes & vbCrLf & vbCrLf & frmCheckInNotes.ChkInNotes
                End If

                Me.CheckOutInfoTableAdapter.UpdateQtyOut(Me.DataGridView1.Item("QtyCheckedOut", Me.DataGridView1.CurrentRow.Index).Value - QtyChecked, updateOutNotes, Me.DataGridView1.Item("CheckOutID", Me.DataGridView1.CurrentRow.Index).Value)
            End If

            ' Adds the returned quantity to the item's stored quantity, for example 7 + 2 = 9;
            ' this runs for full and partial returns alike.
            Me.InventoryItemsTableAdapter.UpdateQtyByID(Me.InventoryItemsTableAdapter.SumQtyByID(Me.DataGridView1.Item("ItemID", Me.DataGridView1.CurrentRow.Index).Value) + QtyChecked, Me.DataGridView1.Item("ItemID", Me.DataGridView1.CurrentRow.Index).Value)
            ' Runs after both branches, so the item's checked-out flag is cleared on partial
            ' returns as well.
            Me.InventoryItemsTableAdapter.UpdateCheckedOutStatus(False, Me.DataGridView1.Item("ItemID", Me.DataGridView1.CurrentRow.Index).Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With any cell selected, both edit items are enabled, check-in is enabled only when
    ''' PermanentCheckOut is non-null and False, and export is enabled only for registered users.
    ''' With no selection, all five items are disabled. Exceptions are swallowed, leaving any states
    ''' already set in place.
    ''' </summary>
    Private Sub sCheckForItems()

        Try
            If Me.DataGridView1.SelectedCells.Count > 0 Then


                Me.EditCheckOutNotesToolStripMenuItem.Enabled = True
                Me.EditCheckOutDataToolStripMenuItem.Enabled = True
                ' AndAlso keeps the False comparison from running on a DBNull value.
                If IsDBNull(DataGridView1.Item("PermanentCheckOut", DataGridView1.CurrentRow.Index).Value) = False AndAlso DataGridView1.Item("PermanentCheckOut", DataGridView1.CurrentRow.Index).Value = False Then
                    CheckItemInContextMenuItem.Enabled = True
                    CheckItemInToolStripMenuItem.Enabled = True
                Else
                    CheckItemInContextMenuItem.Enabled = False
                    CheckItemInToolStripMenuItem.Enabled = False
                End If

                'This needs to turn off for non-registered users.
                If frmMain.Registered = False Then
                    ExportToExcelToolStripMenuItem.Enabled = False
                Else
                    ExportToExcelToolStripMenuItem.Enabled = True
                End If

            Else


                Me.EditCheckOutNotesToolStripMenuItem.Enabled = False
                Me.EditCheckOutDataToolStripMenuItem.Enabled = False
                Me.CheckItemInContextMenuItem.Enabled = False
                Me.CheckItemInToolStripMenuItem.Enabled = False
                Me.ExportToExcelToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        sCheckForItems()
    End Sub

    ''' <summary>
    ''' Starts Excel through late-bound COM and returns its major version as an integer, or 0 when
    ''' Excel cannot be created or read. The object is released in Finally, whether or not creation
    ''' succeeded.
    ''' </summary>
    Public Shared Function GetExcelVersion() As Integer
        Dim excelApp As Object = Nothing
        Dim version As Integer = 0
        Try
            excelApp = CreateObject("Excel.Application")
            version = CInt(excelApp.Version)
            Dim build As Integer = CInt(excelApp.Build)
        Catch ex As Exception

        Finally
            Try
                ' ReleaseComObject throws when excelApp is Nothing, which this inner Try absorbs.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            Catch ex As Exception
            End Try
            GC.Collect()
        End Try
        Return version
    End Function

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dgv As DataGridView = Me.DataGridView1

        Dim sfd As New SaveFileDialog()
        ' A version below 12, including the 0 returned when Excel cannot be started, selects the
        ' .xls filter, and anything from 12 up selects .xlsx.
        If GetExcelVersion() < 12 Then
            sfd.Filter = "Excel 2003|*.xls"
        ElseIf GetExcelVersion() >= 12 Then
            sfd.Filter = "Excel 2007+|*.xlsx"
        End If
        sfd.Title = "Save " & Me.Text & " in Excel"
        ' Suggested name is the form caption, an underscore and today's date in year-month-day
        ' order.
        sfd.FileName = Me.Text & "_" & Now.ToString("yyyy-MM-dd")
        If sfd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim exporter As New ExcelExporter() 'initialize class that implements the export
            Dim outcome = exporter.Export(dgv, sfd.FileName, False) 'export
        End If
        sfd.Dispose()
        sfd = Nothing
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub EditCheckOutNotesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditCheckOutNotesToolStripMenuItem.Click
        Call sEditCheckOutNotes()
    End Sub

    Private Sub EditCheckOutDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditCheckOutDataToolStripMenuItem.Click
        Call sEditCheckOutNotes()
    End Sub
    ''' <summary>
    ''' Reads the row's OutNotes (DBNull becomes ""), lets frmEditCheckOutNotes change them, and
    ''' when its Save property is True writes them by CheckOutID, refills the grid and reselects the
    ''' same index idx.
    ''' </summary>
    Private Sub sEditCheckOutNotes()
        Dim idx As Integer = Me.DataGridView1.CurrentRow.Index

        Try
            If IsDBNull(DataGridView1.Item("OutNotes", DataGridView1.CurrentRow.Index).Value) = False Then
                frmEditCheckOutNotes.ChkOutNotes = CStr(DataGridView1.Item("OutNotes", DataGridView1.CurrentRow.Index).Value)
            Else : frmEditCheckOutNotes.ChkOutNotes = ""
            End If

            frmEditCheckOutNotes.ShowDialog(Me)
            If frmEditCheckOutNotes.Save = True Then
                Me.CheckOutInfoTableAdapter.UpdateCheckOutNotes(frmEditCheckOutNotes.ChkOutNotes, Me.DataGridView1.Item("CheckOutID", Me.DataGridView1.CurrentRow.Index).Value)
                Me.CheckOutReportsInfoTableAdapter.FillByCheckedOut(Me.DataSet1.CheckOutReportsInfo)

                Call sCheckForItems()

                'I need to change the selected item in the checked out Datagridview so it is in
                'sync with the currently checked out items data.
                If Me.DataGridView1.Rows.Count > 0 Then ' if there is at least one row
                    Me.DataGridView1.Rows(idx).Selected = True ' set the selection to the idx, limiting the out of range error we were getting before.
                    Dim firstVisibleColumn As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                    DataGridView1.CurrentCell = DataGridView1(firstVisibleColumn.Index, idx) ' item to set as current cell

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsToolStripMenuItem.Click
        frmCurrentlyCheckedOut_Options.ShowDialog(Me)
    End Sub

    Private Sub cbxAllTypes_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxAllTypes.CheckedChanged
        ' sender is late-bound here; the type combo is usable only while "all types" is unchecked.
        If sender.Checked = True Then
            cboTypes.Enabled = False
        Else : cboTypes.Enabled = True
        End If
    End Sub




    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click

        ' A non-blank barcode assigns rather than appends, so the barcode term takes the place of
        ' this starting expression.
        Dim filterText As String = "CheckedInDate is NULL" 'Initialize the filter so all barcodes are not displayed unless user specifies.
        If Trim(txtBarcodeFilter.Text) <> "" Then 'If the user enters some text in the barcode filter, 
            ' Typed text is escaped for LIKE and wrapped in wildcards, so "ab%" becomes "Barcode
            ' LIKE '%ab[%]%'", which matches a literal percent sign.
            filterText = "Barcode LIKE '%" & Trim(EscapeLikeValue(txtBarcodeFilter.Text)) & "%'" 'modify the filter
        End If

        If Trim(txtCheckedOutToFilter.Text) <> "" Then 'If the user enters some text in the checked out to filter,
            ' Each later term is joined to any earlier one with AND.
            If filterText <> "" Then filterText = filterText & " AND "

            filterText = filterText & "CheckedOutTo LIKE '%" & Trim(EscapeLikeValue(txtCheckedOutToFilter.Text)) & "%'" 'modify the filter
        End If

        If cbxAllTypes.Checked = False Then
            If filterText <> "" Then filterText = filterText & " AND "

            filterText = filterText & "InvType = '" & cboTypes.SelectedValue & "'"
        End If
        ' Braces typed into the filters are doubled, so that String.Format below keeps them as text.
        filterText = filterText.Replace("{", "{{").Replace("}", "}}")
        If cbxOut.Checked = True Then
            ' The date range is put in front of the other terms, giving "(CheckedOutDate >= #{0}#
            ' AND CheckedOutDate <= #{1}#) AND ..." with the date formats kept.
            If filterText <> "" Then filterText = " AND " & filterText

            filterText = "(CheckedOutDate >= #{0:M/dd/yyyy}# AND CheckedOutDate <= #{1:M/dd/yyyy}#)" & filterText
        End If

        ' The invariant culture keeps the slashes of the date literals, which the filter reads that way.
        Me.CheckOutReportsInfoBindingSource.Filter = String.Format(Globalization.CultureInfo.InvariantCulture, filterText, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date.AddDays(1)) 'filter if user types letters

    End Sub

    Private Sub btnClearFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearFilter.Click
        ' There are no placeholders, so String.Format returns the base expression unchanged.
        Me.CheckOutReportsInfoBindingSource.Filter = String.Format("CheckedInDate is NULL")
    End Sub

    Private Sub cbxOut_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxOut.CheckedChanged
        If sender.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
        Else
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Paints a 1-based row number in each row header, zero-padded to the digit count of RowCount;
    ''' with 150 rows, row 7 shows "007".
    ''' </summary>
    Private Sub dataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        Using headerBrush As SolidBrush = New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)
            'get number string size
            Dim digitCount As Integer = DataGridView1.RowCount.ToString().Length
            'create a string builder with the size
            Dim rowNumber As StringBuilder = New StringBuilder(digitCount)
            'append num
            rowNumber.Append(e.RowIndex + 1)
            'add leading zeros
            While rowNumber.Length < digitCount
                ' Pads with leading zeros until the number has as many digits as RowCount.
                rowNumber.Insert(0, "0")
            End While
            'get width of string
            Dim sizef As SizeF = e.Graphics.MeasureString(rowNumber.ToString(), [Font])
            'only make the width bigger
            '20 is enough for 2 number
            If DataGridView1.RowHeadersWidth < CInt(sizef.Width + 20) Then
                ' The header width only grows, to the measured text width plus 20, and never
                ' shrinks. The text is measured with the form's Font but drawn with the grid's
                ' default font.
                DataGridView1.RowHeadersWidth = (CInt(sizef.Width + 20))
            End If
            'draw on the header cell
            e.Graphics.DrawString(rowNumber.ToString(), DataGridView1.DefaultCellStyle.Font, headerBrush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - sizef.Height) / 2))
        End Using
    End Sub


    'Function to handle when user enters '%,*,[,',or ] in filtering fields.
    Private Function EscapeLikeValue(ByVal value As String) As String
        ' In a DataColumn LIKE expression, wrapping ], [, % or * in brackets makes it literal, and
        ' doubling the quote keeps it inside the string literal. For example, "5' [x]*" becomes
        ' "5'' [[]x[]][*]".
        Dim sb As StringBuilder = New StringBuilder(value.Length)
        For i As Integer = 0 To value.Length - 1
            Dim c As [Char] = value(i)
            Select Case c
                Case "]"c, "["c, "%"c, "*"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

End Class
