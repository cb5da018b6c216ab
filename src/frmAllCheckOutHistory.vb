Option Explicit On

Public Class frmAllCheckOutHistory
    Private myPageAlreadySetUp As Boolean = False
    Dim strFormat As StringFormat

    ' Array with the column right edge for each column.
    Dim arrColumnLefts As New ArrayList()
    Dim arrColumnWidths As New ArrayList()

    ' Used to store the height of each row for page-to-page printing.
    Dim iCellHeight As Integer = 0
    ' Stores the sum of the widths of all displayable columns of the grid.
    Dim iTotalWidth As Integer = 0
    ' Stores the current position of the row to be printed.
    Dim iRow As Integer = 0

    ' Specifies whether it's the first page of a multi-page print out or not.
    Dim bFirstPage As Boolean = False
    ' Specifies whether it's a new page of a multi-page print out or not.
    Dim bNewPage As Boolean = False
    ' Stores the height of the page header.
    Dim iHeaderHeight As Integer = 0
    Dim isLoading As Boolean

    ' This is where the fun happens, initial loading of everything and dealing with how it looks
    Private Sub frmAllCheckOutHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' First, fill table with population
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)

            ' Now do all their formatting

            ' Custom renderer - look at global functions to see how deep this rabbit hole goes
            MenuStrip1.Renderer = New CustomMenuStripRenderer

            ' Wrap words in DGV, change row height
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

            ' Add icons to menu items
            ToolStripPrint.Image = My.Resources.Print
            ToolStripPrintPreview.Image = My.Resources.PrintPreview
            ToolStripPageSetup.Image = My.Resources.pageSetup
            DeleteRecordToolStripMenuItem.Image = My.Resources.Delete
            DeleteItemToolStripMenuItem.Image = My.Resources.Delete
            ExportToExcelToolStripMenuItem.Image = My.Resources.ExportExcel
            EditCheckOutNotesToolStripMenuItem.Image = My.Resources.Edit
            EditCheckOutNotesToolStripMenuItem1.Image = My.Resources.Edit
            CheckItemInToolStripMenuItem.Image = My.Resources.CheckIn
            CheckItemInToolStripToolMenuItem.Image = My.Resources.CheckIn
            ToolStripClose.Image = My.Resources.Close

            ' Next, populate the data grid view
            Me.CheckOutReportsInfoTableAdapter.Fill(Me.DataSet1.CheckOutReportsInfo)

            ' Visibility of purchase registration information
            If frmMain.Registered.Equals(False) = True Then
                ExportToExcelToolStripMenuItem.Text = "&Export To Excel - Registered Users"
                lblRegister.Visible = True
                btnRegisterNow.Visible = True
                btnRegisterNow.Enabled = True
                ' Disabling the group box turns off every filter control for unregistered users.
                GroupBox1.Enabled = False
            Else
                ExportToExcelToolStripMenuItem.Text = "&Export To Excel"
                lblRegister.Visible = False
                btnRegisterNow.Visible = False
                btnRegisterNow.Enabled = False
                GroupBox1.Enabled = True
            End If

            ' First thing - check if there's anything in DGV
            sCheckForItems()
            ' Load column order/width/visibility
            LoadColumns()
            ' Next, set the default page settings for printing.
            SetDefaultPageSettings()

            ' If you don't do this, the form will flicker a few times
            isLoading = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ' Due to the activating screen on load, we have to reset these values. Spent a damn long time figuring that one out.
    Private Sub frmAllCheckOutHistory_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated first fires after Load. This block puts the filter panel back to "no filter"
        ' once, then clears the flag so later activations keep the user's filter entries.
        If isLoading Then
            cbxIn.Checked = False
            cbxOut.Checked = False
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
            DateTimePicker3.Enabled = False
            DateTimePicker4.Enabled = False
            txtBarcodeFilter.Text = ""
            txtCheckedOutToFilter.Text = ""
            ' Checking All Types also disables the type combo through its CheckedChanged handler.
            cbxAllTypes.Checked = True
            cboTypes.Enabled = False
            CheckOutReportsInfoBindingSource.Filter = ""
            isLoading = False
        End If
    End Sub

    ' Save the column order when closing
    Private Sub frmAllCheckOutHistory_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveColumnOrder()
    End Sub

    ' Saves order, width and visibility of columns to properties
    Private Sub SaveColumnOrder()
        Dim colList As New System.Collections.Specialized.StringCollection
        Dim columnIndex As Integer = 0

        For Each col As DataGridViewColumn In DataGridView1.Columns
            ' Each entry reads "displayIndex,width,visible,columnIndex", for example
            ' "03,70,True,2". The display index is padded to two digits so the plain string sort
            ' in LoadColumns orders entries by display index; "10" would otherwise sort before
            ' "2".
            colList.Add(col.DisplayIndex.ToString("D2") & "," & col.Width.ToString _
                        & "," & col.Visible.ToString & "," & columnIndex.ToString)
            columnIndex += 1
        Next
        My.Settings.AllCheckOutColumns = colList
        ' When the window is maximized or minimized, RestoreBounds holds the normal-state bounds,
        ' so the saved size and location are always usable ones.
        If WindowState = FormWindowState.Normal Then
            My.Settings.AllCheckOutFormLocation = Me.Location
            My.Settings.AllCheckOutFormSize = Me.Size
        Else
            My.Settings.AllCheckOutFormLocation = Me.RestoreBounds.Location
            My.Settings.AllCheckOutFormSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    ' Loads order, width and visibility of columns from properties - also loads last window size and location
    Private Sub LoadColumns()
        Try
            Dim loc As Point = My.Settings.AllCheckOutFormLocation
            Dim s As Size = My.Settings.AllCheckOutFormSize
            ' On a first run these settings are empty and colList is Nothing, which raises the
            ' NullReferenceException caught below. The form then keeps its designer layout.
            Dim colList As System.Collections.Specialized.StringCollection = My.Settings.AllCheckOutColumns
            Dim strArray(colList.Count - 1) As String
            colList.CopyTo(strArray, 0)
            ' Sorting by display index makes the DisplayIndex values get assigned in ascending
            ' order, so setting one column does not push an already placed column to a different
            ' slot.
            Array.Sort(strArray)
            For i As Integer = 0 To strArray.Length - 1
                Dim temp As String() = strArray(i).Split(New Char() {","c})
                ' The fourth field is the column's position in the Columns collection when the
                ' entry was saved, so the designer's column order must stay the same for saved
                ' settings to land on the right columns.
                Dim colIndex As Integer = Integer.Parse(temp(3))
                Me.DataGridView1.Columns(colIndex).DisplayIndex = Short.Parse(temp(0))
                Me.DataGridView1.Columns(colIndex).Width = Short.Parse(temp(1))
                Me.DataGridView1.Columns(colIndex).Visible = Boolean.Parse(temp(2))
            Next
            ' Manual start position is needed, or the CenterScreen setting from the designer would
            ' override the restored location.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = loc
            Me.Size = s
        Catch ex As NullReferenceException
            ' An Null exception will occur the first time the program runs, so catch it.
        End Try
    End Sub

    ' Button/menu strip button
    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        Dim prnDialog As New PrintDialog()
        prnDialog.Document = PrintDocument1
        prnDialog.UseEXDialog = True

        'Open the print dialog
        If DialogResult.OK = prnDialog.ShowDialog() Then
            PrintDocument1.DocumentName = "Check Out History"
            PrintDocument1.Print()
        End If
    End Sub

    ' Setup anything needed for the first page to be printed
    Private Sub printDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Try
            ' Create string formatting options (used for alignment in printing)
            strFormat = New StringFormat()
            strFormat.Alignment = StringAlignment.Near
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Trimming = StringTrimming.EllipsisCharacter

            ' BeginPrint runs before every print and every preview, so clearing the layout arrays
            ' and the row cursor here lets each run start again from the first row.
            arrColumnLefts.Clear()
            arrColumnWidths.Clear()
            iCellHeight = 0
            iRow = 0

            ' Set the boolean flag to show that it's the first page to be printed.
            bFirstPage = True
            bNewPage = True

            ' Calculate the total width of the grid (visible columns only).
            iTotalWidth = 0
            For Each dgvGridCol As DataGridViewColumn In DataGridView1.Columns
                If dgvGridCol.Visible Then
                    iTotalWidth += dgvGridCol.Width
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Everything done to each page after BeginPrint
    Private Sub printDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' For each page to print, set the cell height, the left and the top margin.
            Dim iLeftMargin As Integer = e.MarginBounds.Left
            Dim iTopMargin As Integer = e.MarginBounds.Top
            Dim bMorePagesToPrint As Boolean = False
            Dim iTmpWidth As Integer = 0

            ' For the first page to print, set the column widths.
            If bFirstPage Then
                ' Calculate the width of each column of the printout based on the relative width
                For Each GridCol As DataGridViewColumn In DataGridView1.Columns
                    If GridCol.Visible Then
                        Dim dblTmpWidth As Double
                        ' Dividing by iTotalWidth and multiplying by it again gives back the
                        ' column's own width. The proportional scaling happens on the next line.
                        dblTmpWidth = (GridCol.Width / iTotalWidth * iTotalWidth)
                        ' Each column gets its share of the printable width, rounded down so the
                        ' total never exceeds the margins. For example, width 70 out of a grid
                        ' total of 1300, on a printable width of 1000, gives floor(70 * 1000 /
                        ' 1300) = 53.
                        iTmpWidth = CInt(Math.Floor((dblTmpWidth * (e.MarginBounds.Width / iTotalWidth))))

                        ' This is reassigned for every visible column, so the header height kept
                        ' is the measured height of the last visible column's header text plus 11.
                        ' The grid's style, which the columns inherit on .NET: Mono's column InheritedStyle has no font.
                        iHeaderHeight = CInt(e.Graphics.MeasureString(GridCol.HeaderText, DataGridView1.DefaultCellStyle.Font, iTmpWidth).Height) + 11

                        ' Save width and height of headers
                        arrColumnLefts.Add(iLeftMargin)
                        arrColumnWidths.Add(iTmpWidth)
                        iLeftMargin += iTmpWidth
                    End If
                Next
            End If

            ' Loop until all rows in the grid are printed.
            Do While iRow <= DataGridView1.Rows.Count - 1
                Dim GridRow As DataGridViewRow = DataGridView1.Rows(iRow)

                ' Set the cell height (needs a bit of a buffer or it's not pretty).
                iCellHeight = GridRow.Height + 5
                Dim iCount As Integer = 0

                ' Check whether the current page settings allow more lines to print.
                If iTopMargin + iCellHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                    bNewPage = True
                    bFirstPage = False
                    bMorePagesToPrint = True
                    Exit Do
                Else
                    If bNewPage Then
                        ' Draw Header
                        e.Graphics.DrawString("Check Out History", New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(DataGridView1.Font, FontStyle.Bold), e.MarginBounds.Width).Height - 13)

                        ' The print timestamp is drawn right-aligned on the same line as the
                        ' title.
                        Dim strDate As String = Date.Now.ToLongDateString() + " " + Date.Now.ToShortTimeString()

                        ' Draw Date
                        e.Graphics.DrawString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(strDate, New Font(DataGridView1.Font, FontStyle.Bold), e.MarginBounds.Width).Width), e.MarginBounds.Top - e.Graphics.MeasureString("Customer Summary", New Font(New Font(DataGridView1.Font, FontStyle.Bold), FontStyle.Bold), e.MarginBounds.Width).Height - 13)

                        ' Draw Columns
                        iTopMargin = e.MarginBounds.Top
                        ' Both this loop and the row loop walk the Columns collection in
                        ' collection order, so positions come from arrColumnLefts and
                        ' arrColumnWidths in that same order, not in on-screen display order.
                        For Each GridCol As DataGridViewColumn In DataGridView1.Columns
                            If GridCol.Visible Then
                                e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(CType(arrColumnLefts(iCount), Integer), iTopMargin, CType(arrColumnWidths(iCount), Integer), iHeaderHeight))
                                e.Graphics.DrawRectangle(Pens.Black, New Rectangle(CType(arrColumnLefts(iCount), Integer), iTopMargin, CType(arrColumnWidths(iCount), Integer), iHeaderHeight))
                                e.Graphics.DrawString(GridCol.HeaderText, DataGridView1.DefaultCellStyle.Font, New SolidBrush(DataGridView1.DefaultCellStyle.ForeColor), New RectangleF(CType(arrColumnLefts(iCount), Integer), iTopMargin, CType(arrColumnWidths(iCount), Integer), iHeaderHeight), strFormat)
                                iCount += 1
                            End If
                        Next
                        bNewPage = False
                        iTopMargin += iHeaderHeight
                    End If
                    iCount = 0

                    ' Draw Rows
                    For Each Cel As DataGridViewCell In GridRow.Cells
                        If Cel.Value IsNot Nothing And Cel.Visible = True Then
                            Dim strDraw As String = Cel.Value.ToString()
                            e.Graphics.DrawString(strDraw, Cel.InheritedStyle.Font, New SolidBrush(Cel.InheritedStyle.ForeColor), New RectangleF(CType(arrColumnLefts(iCount), Integer), iTopMargin, CType(arrColumnWidths(iCount), Integer), iCellHeight), strFormat)
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(CType(arrColumnLefts(iCount), Integer), iTopMargin, CType(arrColumnWidths(iCount), Integer), iCellHeight))
                            iCount += 1
                        End If
                    Next
                End If

                ' Increment the row print counter and recalculate where the next line should go
                iRow += 1
                iTopMargin += iCellHeight
            Loop

            ' If more lines exist, print another page.
            If bMorePagesToPrint Then
                ' Setting HasMorePages to True makes the print system raise PrintPage again, and
                ' printing resumes from the saved iRow.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Previews the document similar to a standard print, then shows the preview dialog
    Private Sub ToolStripPrintPreview_Click(sender As Object, e As EventArgs) Handles ToolStripPrintPreview.Click
        Dim PrintPrvDialog As New PrintPreviewDialog
        PrintPrvDialog.Document = PrintDocument1
        PrintPrvDialog.Icon = Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        PrintPrvDialog.Text = "Print Preview for Check Out History"
        PrintPrvDialog.WindowState = FormWindowState.Maximized
        PrintPrvDialog.ShowDialog()
    End Sub

    ' Page setup menu button
    Private Sub ToolStripPageSetup_Click(sender As Object, e As EventArgs) Handles ToolStripPageSetup.Click
        ' Set the default page settings
        SetDefaultPageSettings()

        Try
            ' Show it!
            If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Storing the dialog's settings as the document defaults makes the next print and
                ' preview use them.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                myPageAlreadySetUp = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Setup orientation and margins
    Private Sub SetDefaultPageSettings()
        ' Set dialog control
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings

        ' These defaults apply only until the user confirms Page Setup once. After that, the
        ' chosen settings are kept. Margins are in hundredths of an inch, so 50 is half an inch.
        If Not myPageAlreadySetUp Then
            ' Set Margins
            With PrintDocument1.DefaultPageSettings
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                .Landscape = True
            End With
        End If
    End Sub

    ' Closing, simple
    Private Sub ToolStripClose_Click(sender As Object, e As EventArgs) Handles ToolStripClose.Click
        Me.Close()
    End Sub

    ' Deleting a row, menu and button activation
    Private Sub btnDeleteSelected_Click(sender As Object, e As EventArgs) Handles btnDeleteSelected.Click
        sDeleteRecord()
    End Sub

    ' Deleting a row, everything this activation does
    Private Sub sDeleteRecord()
        ' Initialize checkout ID and row index
        Dim CheckOutIDtoDelete As Integer
        Dim CurrentIndex As Integer = DataGridView1.CurrentRow.Index

        Try
            ' Can only delete checked in items. If item is clicked out, user must check in.
            If IsDBNull(DataGridView1.Item("DateIn", DataGridView1.CurrentRow.Index).Value) = False Then
                ' A non-checked in item will show as having a value of Nothing (not just null)
                If IsDBNull(DataGridView1.Item("PermanentCheckOut", DataGridView1.CurrentRow.Index).Value) = False Then
                    ' There's an option in a user's settings to be able to delete history, check here.
                    If DataGridView1.Item("PermanentCheckOut", DataGridView1.CurrentRow.Index).Value = False Then
                        Dim result As MsgBoxResult = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete this record.")
                        ' Grab DataGridView1's CheckOutID
                        CheckOutIDtoDelete = CInt(DataGridView1.Item("CheckOutID", DataGridView1.CurrentRow.Index).Value)
                        If result = vbYes Then
                            ' Mass yet simple - who needs recursion here to drop multiple fields (sounds sexy when put that way)
                            For Each dgvRw As DataGridViewRow In DataGridView1.SelectedRows
                                DataGridView1.Rows.RemoveAt(dgvRw.Index)
                            Next

                            ' Time to delete. Look up ID's name in table adapter for details
                            Me.CheckOutInfoTableAdapter.DeleteByID(CheckOutIDtoDelete)

                            ' Refresh dataset
                            Me.CheckOutReportsInfoTableAdapter.Fill(Me.DataSet1.CheckOutReportsInfo)

                            ' Update (perhaps activate) everything
                            sCheckForItems()

                            If DataGridView1.Rows.Count > 0 Then
                                ' After the refill, the previous row index is stepped back by one
                                ' so it stays inside the shorter list.
                                If CurrentIndex > 0 Then
                                    CurrentIndex = CurrentIndex - 1
                                End If
                                DataGridView1.Rows(CurrentIndex).Selected = True
                                Dim firstCol As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                                DataGridView1.CurrentCell = DataGridView1(firstCol.Index, CurrentIndex)
                            End If

                        End If
                    Else
                        MsgBox("Item is marked as permanent check out - you must clear this, and check the item in before you can delete this record")
                    End If
                Else
                    MsgBox("Item is marked as permanent check out - you must clear this, and check the item in before you can delete this record")
                End If
            Else
                MsgBox("Item must be checked in before deleting this record.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Activates buttons if rows are selected
    Private Sub sCheckForItems()
        ' Unregistered users return here, so the designer's enabled states for these menu items
        ' and buttons stay as they are.
        If frmMain.Registered.Equals(False) = True Then
            Exit Sub
        End If
        If DataGridView1.SelectedCells.Count > 0 Then
            ' Enable export to excel if there's anything in the list
            ExportToExcelToolStripMenuItem.Enabled = True
            ' Anything in the list can be deleted if the user is allowed to do so
            If My.Settings.AllowDeleteHistory = True Then
                btnDeleteSelected.Enabled = True
                DeleteRecordToolStripMenuItem.Enabled = True
                DeleteItemToolStripMenuItem.Enabled = True
            Else
                btnDeleteSelected.Enabled = False
                DeleteRecordToolStripMenuItem.Enabled = False
                DeleteItemToolStripMenuItem.Enabled = False
            End If
            ' Now... If a user can delete, or if the item can be checked in, let's look
            sDeletableOrCheckInAvail()
        Else
            ' Ensure everything becomes visible/invisible/inactive
            CheckItemInToolStripToolMenuItem.Enabled = False
            EditCheckOutNotesToolStripMenuItem1.Enabled = False
            ExportToExcelToolStripMenuItem.Enabled = False
            btnDeleteSelected.Enabled = False
            DeleteRecordToolStripMenuItem.Enabled = False
            DeleteItemToolStripMenuItem.Enabled = False
        End If
    End Sub

    ' Simple... Do you really want more control?
    Private Sub btnRegisterNow_Click(sender As Object, e As EventArgs) Handles btnRegisterNow.Click
        frmMain.RegisterNowPushed = True
        frmRegisterProduct.ShowDialog()
    End Sub

    ' Deleting from the menu bar directly
    Private Sub DeleteRecordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRecordToolStripMenuItem.Click
        sDeleteRecord()
    End Sub

    ' Being able to select a row via right click
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim ht As DataGridView.HitTestInfo
            ht = Me.DataGridView1.HitTest(e.X, e.Y)
            ' Hits on row headers and data cells both select a row, while column headers and empty
            ' space are ignored.
            If ht.Type = DataGridViewHitTestType.RowHeader OrElse _
               (ht.Type = DataGridViewHitTestType.Cell AndAlso ht.RowIndex >= 0) Then
                DataGridView1.ClearSelection()
                DataGridView1.Rows(ht.RowIndex).Selected = True
                Dim firstCol As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                DataGridView1.CurrentCell = DataGridView1(firstCol.Index, ht.RowIndex)
                ' Check what menu items should be accessible based on selected index
                sDeletableOrCheckInAvail()
                ' The context menu is attached only long enough to show it, then detached on the
                ' next line, so right-clicking outside a row never opens it.
                Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
                Me.DataGridView1.ContextMenuStrip.Show(DataGridView1, New Point(e.X, e.Y))
            End If
            DataGridView1.ContextMenuStrip = Nothing
        End If
    End Sub

    ' Being able to delete from the right click shortcut menu
    Private Sub DeleteItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteItemToolStripMenuItem.Click
        sDeleteRecord()
    End Sub

    ' Being able to check in from the right click shortcut menu
    Private Sub CheckItemInToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckItemInToolStripMenuItem.Click
        sCheckInStuff()
    End Sub

    ' Time to check something in!
    Private Sub sCheckInStuff()
        ' Initialize row index
        Dim CurrentIndex As Integer = DataGridView1.CurrentRow.Index

        Try
            ' Check if we have any existing notes and make sure the item is checked out to begin with
            Dim ChkInNotes As String = ""
            If IsDBNull(DataGridView1.Item("dgvCheckInNotes", DataGridView1.CurrentRow.Index).Value) = False Then
                ChkInNotes = CStr(DataGridView1.Item("dgvCheckInNotes", DataGridView1.CurrentRow.Index).Value)
            End If

            ' Populate notes/show dialogue
            frmCheckInNotes.ChkInNotes = ChkInNotes
            frmCheckInNotes.CheckedOutQty = CStr(DataGridView1.Item("QtyCheckedOut", DataGridView1.CurrentRow.Index).Value)
            frmCheckInNotes.ShowDialog(Me)

            ' Check if checking in item
            If frmCheckInNotes.CheckIn = True Then
                Me.Cursor = Cursors.WaitCursor

                ' Check in the item! Start with the required date
                sAddCheckInDate()

                ' Refresh dataset
                Me.CheckOutReportsInfoTableAdapter.Fill(Me.DataSet1.CheckOutReportsInfo)

                ' Reselect appropriate row and scroll to first visible cell
                DataGridView1.Rows(CurrentIndex).Selected = True
                Dim firstCol As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                DataGridView1.CurrentCell = DataGridView1(firstCol.Index, CurrentIndex)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Check in date and anything else needed
    Private Sub sAddCheckInDate()
        Try
            Dim CheckInQty As Integer
            If My.Settings.QuantityEnabled = True Then
                CheckInQty = frmCheckInNotes.CheckInQty
            Else
                ' Without quantity tracking, every check-in counts as exactly one unit.
                CheckInQty = 1
            End If

            ' If user's checking in all items - updates a bit differently than if they're checking in part (and only part) of the items
            If CheckInQty = DataGridView1.Item("QtyCheckedOut", DataGridView1.CurrentRow.Index).Value Then
                ' The check in date for the item is added using CheckIn function under CheckOutInfo table adapter
                Me.CheckOutInfoTableAdapter.CheckIn(Date.Now.ToString, frmCheckInNotes.ChkInNotes, CInt(DataGridView1.Item("CheckOutID", DataGridView1.CurrentRow.Index).Value))
            Else
                ' Partially checking in, so update the notes too
                Dim CheckInNotes As String = CStr(CheckInQty) + " checked in on " + Date.Now.ToString
                If frmCheckInNotes.ChkInNotes <> "" Then
                    ' User notes follow the generated quantity line, separated by one blank line.
                    CheckInNotes = CheckInNotes + vbCrLf + vbCrLf + frmCheckInNotes.ChkInNotes
                End If

                ' Update the in date, mark it as not checked out, we reduce the QtyCheckedOut field by CheckInQty
                Me.CheckOutInfoTableAdapter.UpdateQtyOut(DataGridView1.Item("QtyCheckedOut", DataGridView1.CurrentRow.Index).Value - (CheckInQty), CheckInNotes, CInt(DataGridView1.Item("CheckOutID", DataGridView1.CurrentRow.Index).Value))
            End If

            ' Update inventory
            Me.InventoryItemsTableAdapter.UpdateQtyByID(Me.InventoryItemsTableAdapter.SumQtyByID(CInt(DataGridView1.Item("ItemID", DataGridView1.CurrentRow.Index).Value)) + (CheckInQty), CInt(DataGridView1.Item("ItemID", DataGridView1.CurrentRow.Index).Value))

            ' Update items check out status
            Me.InventoryItemsTableAdapter.UpdateCheckedOutStatus(False, CInt(DataGridView1.Item("ItemID", DataGridView1.CurrentRow.Index).Value))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Checking in from the Edit menu
    Private Sub CheckItemInToolStripToolMenuItem_Click(sender As Object, e As EventArgs) Handles CheckItemInToolStripToolMenuItem.Click
        sCheckInStuff()
    End Sub

    ' Keeping track of selected row in Check Out Info
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        sDeletableOrCheckInAvail()
    End Sub

    Private Sub sDeletableOrCheckInAvail()
        Try
            If DataGridView1.SelectedCells.Count > 0 Then
                ' An open record (no DateIn) can have its notes edited but cannot be deleted. It
                ' can be checked in only when it is not a permanent checkout.
                If IsDBNull(DataGridView1.Item("DateIn", DataGridView1.CurrentRow.Index).Value) = True Then
                    DeleteRecordToolStripMenuItem.Enabled = False
                    DeleteItemToolStripMenuItem.Enabled = False
                    btnDeleteSelected.Enabled = False
                    EditCheckOutNotesToolStripMenuItem1.Enabled = True
                    EditCheckOutNotesToolStripMenuItem.Enabled = True
                    If DataGridView1.Item("PermanentCheckOut", DataGridView1.CurrentRow.Index).Value = False Then
                        CheckItemInToolStripToolMenuItem.Enabled = True
                        CheckItemInToolStripMenuItem.Enabled = True
                    Else
                        CheckItemInToolStripToolMenuItem.Enabled = False
                        CheckItemInToolStripMenuItem.Enabled = False
                    End If
                Else
                    ' A closed record can only be deleted, and only when the AllowDeleteHistory
                    ' setting allows it.
                    If My.Settings.AllowDeleteHistory = True Then
                        DeleteRecordToolStripMenuItem.Enabled = True
                        DeleteItemToolStripMenuItem.Enabled = True
                        btnDeleteSelected.Enabled = True
                    Else
                        DeleteRecordToolStripMenuItem.Enabled = False
                        DeleteItemToolStripMenuItem.Enabled = False
                        btnDeleteSelected.Enabled = False
                    End If
                    EditCheckOutNotesToolStripMenuItem1.Enabled = False
                    EditCheckOutNotesToolStripMenuItem.Enabled = False
                    CheckItemInToolStripToolMenuItem.Enabled = False
                    CheckItemInToolStripMenuItem.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Microsoft references grew legs for a moment - got this code from the Net. Need it for exports.
    Public Shared Function GetExcelVersion() As Integer
        Dim oExcel As Object = Nothing
        Dim iVersion As Integer = 0

        Try
            'Start a new instance of Excel and get the version.
            oExcel = CreateObject("Excel.Application")
            iVersion = CType(oExcel.Version, Integer)
            Dim iBuild As Integer = CType(oExcel.Build, Integer)
        Catch
            ' If it fails, just return the initialized version value.
        Finally
            Try
                ' Release the com object.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)
            Catch
            End Try
            ' Releasing the COM object and forcing a collection lets the started Excel process
            ' exit.
            GC.Collect()
        End Try
        Return iVersion
    End Function

    ' Exporting to MS Excel
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim dgv As DataGridView = DataGridView1

        Dim bsave As New System.Windows.Forms.SaveFileDialog
        ' Major version 12 is Excel 2007, the first version to use the .xlsx format.
        If GetExcelVersion() < 12 Then
            bsave.Filter = "Excel 2003|*.xls"
        ElseIf GetExcelVersion() >= 12 Then
            bsave.Filter = "Excel 2007+|*.xlsx"
        End If
        bsave.Title = "Save " + Me.Text + " in Excel"
        ' The suggested file name is the window title plus the current date in yyyy-MM-dd form.
        bsave.FileName = Me.Text & "_" & Date.Now.ToString("yyyy-MM-dd")

        If bsave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'Export the DataGridView to excel
            Dim exporter As New ExcelExporter
            Dim exported = exporter.Export(dgv, bsave.FileName, False)
        End If
        bsave.Dispose()
        bsave = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub EditCheckOutNotesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditCheckOutNotesToolStripMenuItem1.Click
        sEditCheckOutNotes()
    End Sub

    Private Sub EditCheckOutNotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditCheckOutNotesToolStripMenuItem.Click
        sEditCheckOutNotes()
    End Sub

    Private Sub sEditCheckOutNotes()
        ' Row index
        Dim CurrentIndex As Integer = DataGridView1.CurrentRow.Index
        Try
            ' Check if we have any re-checkout notes and make sure the item is checked out to begin with
            If IsDBNull(DataGridView1.Item("OutNotes", DataGridView1.CurrentRow.Index).Value) = False Then
                frmEditCheckOutNotes.ChkOutNotes = CStr(DataGridView1.Item("OutNotes", DataGridView1.CurrentRow.Index).Value)
            Else
                frmEditCheckOutNotes.ChkOutNotes = ""
            End If
            frmEditCheckOutNotes.ShowDialog(Me)

            If frmEditCheckOutNotes.Save = True Then
                Me.Cursor = Cursors.WaitCursor
                Me.CheckOutInfoTableAdapter.UpdateCheckOutNotes(frmEditCheckOutNotes.ChkOutNotes, CInt(DataGridView1.Item("CheckOutID", DataGridView1.CurrentRow.Index).Value))

                ' Refresh dataset
                Me.CheckOutReportsInfoTableAdapter.Fill(Me.DataSet1.CheckOutReportsInfo)

                ' Reselect appropriate row and scroll to first visible cell
                DataGridView1.Rows(CurrentIndex).Selected = True
                Dim firstCol As DataGridViewColumn = DataGridView1.Columns.FirstVisibleColumn()
                DataGridView1.CurrentCell = DataGridView1(firstCol.Index, CurrentIndex)

                sDeletableOrCheckInAvail()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OptioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptioToolStripMenuItem.Click
        ' Just the settings frm, same as global
        frmAllCheckOut_Options.ShowDialog(Me)
    End Sub

    ' Enable date filtering for checked out to
    Private Sub cbxOut_CheckedChanged(sender As Object, e As EventArgs) Handles cbxOut.CheckedChanged
        ' sender is late-bound here, so this handler relies on only the checkbox event being wired
        ' to it.
        If sender.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
        Else
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        End If
    End Sub

    ' Enable date filtering for checked in
    Private Sub cbxIn_CheckedChanged(sender As Object, e As EventArgs) Handles cbxIn.CheckedChanged
        If sender.Checked = True Then
            DateTimePicker3.Enabled = True
            DateTimePicker4.Enabled = True
        Else
            DateTimePicker3.Enabled = False
            DateTimePicker4.Enabled = False
        End If
    End Sub

    Private Sub cbxAllTypes_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAllTypes.CheckedChanged
        If sender.Checked = True Then
            cboTypes.Enabled = False
        Else
            cboTypes.Enabled = True
        End If
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Wait a minute - this is awesome. Going literal.
        Dim Filter = String.Empty

        ' The all-mighty filters, with fun stuff here
        If Trim(txtBarcodeFilter.Text) <> "" Then
            ' EscapeLikeValue runs before the value is placed inside '%...%', so characters typed
            ' by the user match literally instead of acting as wildcards or ending the quoted
            ' string.
            Filter = "Barcode LIKE '%" & Trim(EscapeLikeValue(txtBarcodeFilter.Text)) & "%'"
        End If

        If Trim(txtCheckedOutToFilter.Text) <> "" Then
            If Filter <> "" Then
                Filter = Filter + " AND "
            End If
            Filter = Filter + "CheckedOutTo LIKE '%" & Trim(EscapeLikeValue(txtCheckedOutToFilter.Text)) & "%'"
        End If

        If cbxAllTypes.Checked = False Then
            If Filter <> "" Then
                Filter = Filter + " AND "
            End If
            ' The type is compared against the combo's SelectedValue, which is InvTypeID through
            ' ValueMember, not the displayed type name.
            Filter = Filter + "InvType = '" & cboTypes.SelectedValue & "'"
        End If

        ' Braces typed into the filters are doubled, so that String.Format below keeps them as text.
        Filter = Filter.Replace("{", "{{").Replace("}", "}}")

        ' Quite a bit of logic going on here regarding date filtering...
        Dim FilterByCheckedOutDates = String.Empty
        If cbxOut.Checked = True Then
            If Filter <> "" Then
                Filter = " AND " + Filter
            End If
            ' The date placeholders are filled later by String.Format with the picker values. The
            ' other filter terms are appended after the date clause, joined by the leading " AND "
            ' added just above.
            FilterByCheckedOutDates = "(CheckedOutDate >= #{0:M/dd/yyyy}# AND CheckedOutDate <= #{1:M/dd/yyyy}#)" + Filter
        End If

        Dim FilterByCheckedInDates = String.Empty
        If cbxIn.Checked = True Then
            If cbxOut.Checked = False Then
                If Filter <> "" Then
                    Filter = " AND " + Filter
                End If
                FilterByCheckedInDates = "(CheckedInDate IS NOT NULL AND CheckedInDate >= #{0:M/dd/yyyy}# AND CheckedInDate <= #{1:M/dd/yyyy}#)" + Filter
            Else
                If FilterByCheckedOutDates <> "" Then
                    FilterByCheckedOutDates = FilterByCheckedOutDates + " AND "
                End If
                ' When both date ranges are used, the in-date clause is appended to the out-date
                ' string, so one format string carries four placeholders. Indexes 0 and 1 are the
                ' out range and 2 and 3 are the in range, matching the argument order below.
                FilterByCheckedInDates = FilterByCheckedOutDates + "(CheckedInDate IS NOT NULL AND CheckedInDate >= #{2:M/dd/yyyy}# AND CheckedInDate <= #{3:M/dd/yyyy}#)"
            End If
        End If

        ' BindingSource Filter property allows for some dynamic filtering - guess it does give some sort of control, doesn't it?
        ' The invariant culture keeps the slashes of the date literals, which the filter reads that way.
        ' We replace any potentially passed field array list with the current date field checks, which may be zero
        If FilterByCheckedOutDates <> "" Then
            If FilterByCheckedInDates <> "" Then
                ' Each upper bound is the day after the second picker at midnight, so records
                ' stamped any time on the chosen end day still match.
                CheckOutReportsInfoBindingSource.Filter = String.Format(Globalization.CultureInfo.InvariantCulture, FilterByCheckedInDates, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date.Date.AddDays(1), DateTimePicker3.Value.Date, DateTimePicker4.Value.Date.Date.AddDays(1))
            Else
                CheckOutReportsInfoBindingSource.Filter = String.Format(Globalization.CultureInfo.InvariantCulture, FilterByCheckedOutDates, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date.Date.AddDays(1))
            End If
        ElseIf FilterByCheckedInDates <> "" Then
            CheckOutReportsInfoBindingSource.Filter = String.Format(Globalization.CultureInfo.InvariantCulture, FilterByCheckedInDates, DateTimePicker3.Value.Date, DateTimePicker4.Value.Date.Date.AddDays(1))
        Else
            CheckOutReportsInfoBindingSource.Filter = String.Format(Filter)
        End If
    End Sub

    Private Sub btnClearFilter_Click(sender As Object, e As EventArgs) Handles btnClearFilter.Click
        CheckOutReportsInfoBindingSource.Filter = String.Format("")
    End Sub

    ' Row numbers on dgv
    Private Sub dataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Using b As New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)
            ' Row numbers are zero-padded to the digit count of the total row count. For example,
            ' with 120 rows, row 7 is drawn as "007".
            Dim l As Integer = DataGridView1.RowCount.ToString().Length
            Dim sb As New System.Text.StringBuilder(l)
            sb.Append(e.RowIndex + 1)
            While sb.Length < l
                sb.Insert(0, "0")
            End While
            Dim z As SizeF = e.Graphics.MeasureString(sb.ToString(), Me.Font)
            ' The row header only ever widens, to the text width plus 20, so the numbers are never
            ' clipped.
            If DataGridView1.RowHeadersWidth < CInt((z.Width + 20)) Then
                DataGridView1.RowHeadersWidth = CInt((z.Width + 20))
            End If
            e.Graphics.DrawString(sb.ToString(), DataGridView1.DefaultCellStyle.Font, _
                b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + _
                ((e.RowBounds.Height - z.Height) / 2))
        End Using
    End Sub

    ' I totally cheated for this - thank you Microsoft
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder(value.Length)
        For i As Integer = 0 To value.Length - 1
            Dim c As Char = value(i)
            Select Case c
                ' In DataColumn expressions, "*" and "%" are wildcards and brackets are the escape
                ' form, so each of these characters is wrapped. For example, "50%" becomes
                ' "50[%]".
                Case "]"c, "["c, "%"c, "*"c
                    sb.Append("[").Append(c).Append("]")
                    Exit Select
                Case "'"c
                    ' A single quote is doubled so it stays inside the quoted LIKE string.
                    sb.Append("''")
                    Exit Select
                Case Else
                    sb.Append(c)
                    Exit Select
            End Select
        Next
        Return sb.ToString()
    End Function
End Class
