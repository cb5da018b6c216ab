''' <summary>
''' Lets a user return checked-out inventory. The form lists open, non-permanent loans, which can be
''' narrowed by inventory type, by an item-name search or by a scanned barcode. It shows the chosen
''' loan's details and thumbnail, then records a full or partial return. Every selection path (type
''' combo, loan combo, name filter, barcode) reads one CheckOutReportsInfo row by column position
''' into the form's fields, copies them to the text boxes, and the check-in later uses those fields.
''' Changing the type combo refilters the loan list and changing the loan combo reloads the fields,
''' so the handlers call into one another, and FromBarcode stops the type handler from overwriting a
''' scanned row. Check-in validates the quantity and updates the loan and the item's stock through
''' the table adapters, then either closes the form or, in quick mode, refills every table and
''' starts over.
''' </summary>
Public Class frmCheckIn
    Dim TypeHasItems As Boolean = False
    Dim InventoryItemID As Integer = 0
    Dim InventoryTypeID As Integer = 0
    Dim ItemName As String = ""
    Dim InventoryTypeName As String = ""
    Dim ItemDescription As String = ""
    Dim Barcode As String = ""
    Dim ItemCost As Decimal = 0.0
    Dim CheckedOut As Boolean = False
    Dim CheckedOutTo As String = ""
    Dim CheckOutDate As Date = Now()
    ''' <summary>
    ''' Key of the loan row (column 0) now shown. sAddCheckInDate passes it to both the full and the
    ''' partial check-in update.
    ''' </summary>
    Dim CheckedOutID As Integer = 0
    Dim PermanentCheckOut As Boolean = False
    Dim InNotes As String = ""
    ''' <summary>
    ''' Quantity still out on the shown loan, read from column 14. Each row load replaces the -1
    ''' start value. btnCheckIn_Click refuses an amount above it, and sAddCheckInDate closes the
    ''' loan only when the amount equals it.
    ''' </summary>
    Dim Qty As Integer = -1
    ''' <summary>
    ''' Raised during Load and cleared by the first Activated event, so the reset in
    ''' frmCheckIn_Activated runs once per load and not each time the form regains focus.
    ''' </summary>
    Dim isLoading As Boolean
    Public FromCheckIn As Boolean = False
    ''' <summary>
    ''' True only while sFillDataFromBarcode sets the combos. FilterByCBOTypes reads it to skip
    ''' loading the type's first row.
    ''' </summary>
    Dim FromBarcode As Boolean = False
    Public ItemSearching As Boolean = False

    Private Sub frmCheckIn_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            txtFilter.Text = ""
            txtChkInNotes.Text = ""
            ' The tables are filled before filtering because FilterByCBOTypes selects from
            ' CheckOutReportsInfo and reads the type combo. The filters later still add
            ' CheckedInDate IS NULL and PermanentCheckOut = FALSE.
            Me.CheckOutReportsInfoTableAdapter.FillByCheckedOut(Me.DataSet1.CheckOutReportsInfo)
            Me.CheckOutInfoTableAdapter.Fill(Me.DataSet1.CheckOutInfo)
            Me.InventoryItemsTableAdapter.FillOrderByName(Me.DataSet1.InventoryItems)
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
            ' FromBarcode is False here, so this applies the type filter and also loads the first
            ' open loan of the selected type.
            Call FilterByCBOTypes()
            lblType.Visible = True
            cboTypes.Enabled = True
            cboTypes.Visible = True
            GroupBox1.Enabled = True
            btnClearBarcodeFilter.Visible = False
            btnClearBarcodeFilter.Enabled = False
            ' SelectedValue is converted to Integer on the way in, so an empty selection passes 0.
            Call sFillImageBox(cboCheckedOut.SelectedValue)
            ' Set once the data is in, so the first Activated event, which follows Load, clears
            ' the search boxes and quantity fields.
            isLoading = True
            ' Makes sure one radio is on. When Begins changes to checked,
            ' radFilterBegins_CheckedChanged reapplies the list filter with a starts-with name
            ' match.
            If radFilterContains.Checked = False Then
                radFilterBegins.Checked = True
            End If
            lblFilterCount.Text = CheckOutReportsInfoBindingSource.Count
            ' Three layouts. Quantity on shows an editable quantity-in box. Quantity off with
            ' HideDisabledFields hides both quantity boxes and their labels. Quantity off
            ' otherwise shows them with quantity-in disabled.
            If My.Settings.QuantityEnabled = False Then
                If My.Settings.HideDisabledFields = True Then
                    txtQtyIn.Visible = False
                    txtQtyAvail.Visible = False
                    Label4.Visible = False
                    Label8.Visible = False
                Else
                    txtQtyIn.Visible = True
                    txtQtyAvail.Visible = True
                    txtQtyIn.Enabled = False
                    Label4.Visible = True
                    Label8.Visible = True
                End If
            Else
                txtQtyIn.Visible = True
                txtQtyAvail.Visible = True
                txtQtyIn.Enabled = True
                Label4.Visible = True
                Label8.Visible = True
            End If
            ' When the barcode row is shown, Panel1 sits at y=57 in a 540-high form. Hiding the
            ' row moves Panel1 up to y=25 and sets the height to 517.
            If My.Settings.BarcodesEnabled = True Then
                txtBarcode.Enabled = True
                lblBarcode.Enabled = True
                btnGo.Enabled = True
                btnGo.Visible = True
                txtBarcode.Visible = True
                lblBarcode.Visible = True
                Panel1.Location = New Point(0, 57)
                Me.Height = 540
            Else
                If My.Settings.HideDisabledFields = True Then
                    txtBarcode.Visible = False
                    lblBarcode.Visible = False
                    btnGo.Visible = False
                    Panel1.Location = New Point(0, 25)
                    Me.Height = 517
                Else
                    txtBarcode.Visible = True
                    lblBarcode.Visible = True
                    btnGo.Visible = True
                    Panel1.Location = New Point(0, 57)
                    Me.Height = 540
                End If
                ' Disabled in both barcodes-off cases, so a barcode row left visible still cannot
                ' be used.
                txtBarcode.Enabled = False
                lblBarcode.Enabled = False
                btnGo.Enabled = False

            End If
        Catch ex As Exception
            ' A load failure shows only its message, and the form still opens with whatever was
            ' filled.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the thumbnail of the item behind a loan, or hides the picture and narrows the form. An
    ''' adapter query swaps the incoming loan ID for the item ID. If that query throws, the error is
    ''' dropped and the passed value is used as it is.
    ''' </summary>
    Private Sub sFillImageBox(ItemID As Integer)
        Try
            ' ** ItemID passed in is ChkOutID (from CheckOutReportsInfoTableAdapter) - need InvItemID
            ItemID = CheckOutReportsInfoTableAdapter.ItemIDByChkOutID(ItemID)
        Catch ex As Exception
        End Try
        ' Both the thumbnail file and the ImagesEnabled setting are needed; for item 42 the file
        ' is thumbs\th_42.jpg. Width 540 makes room for the picture, and 340 drops it.
        If System.IO.File.Exists(frmMain.CurrentFolder & "\data\images\thumbs\th_" & ItemID & ".jpg") = True And My.Settings.ImagesEnabled = True Then
            Me.Width = 540
            PictureBox1.Visible = True
            lblClickThumb.Visible = True
            Dim bmpTemp As Bitmap = Nothing
            ' The image is copied into a new Bitmap and the loaded one is disposed by Using,
            ' because an Image from FromFile keeps its file locked while it lives. Backslashes
            ' become the platform's separator first.
            Using bmpTempTT As Bitmap = DirectCast(System.Drawing.Image.FromFile((frmMain.CurrentFolder & "\data\images\thumbs\th_" & ItemID & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar)), Bitmap)
                bmpTemp = New Bitmap(bmpTempTT)
            End Using
            ' Disposes the previous thumbnail before replacing it, so repeated selections do not
            ' keep old bitmaps alive.
            PictureBox1.Image?.Dispose()
            PictureBox1.Image = bmpTemp
        Else
            PictureBox1.Visible = False
            lblClickThumb.Visible = False
            Me.Width = 340
        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation but acts only while isLoading is True.
    ''' </summary>
    Private Sub frmCheckIn_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If isLoading = True Then
            txtFilter.Text = ""
            txtBarcode.Text = ""
            ' With CheckInQtyEqualsQtyOut on, quantity-in keeps the value the row load copied from
            ' Qty.
            If My.Settings.CheckInQtyEqualsQtyOut = False Then
                txtQtyIn.Text = ""
            End If
            If CheckOutReportsInfoBindingSource.Count = 0 Then
                txtQtyAvail.Text = ""
            End If
            txtQtyAvail.Enabled = False
            If My.Settings.CheckInQtyEqualsQtyOut = False Then
                txtQtyIn.Text = ""
            End If
            ' Focus goes to the barcode box so a scanner can be used at once.
            txtBarcode.Focus()
            isLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing a non-empty name filter first fires sItemFilter, and then the barcode lookup
    ''' replaces both the filter and the fields.
    ''' </summary>
    Private Sub btnGo_Click(sender As System.Object, e As System.EventArgs) Handles btnGo.Click
        txtFilter.Text = ""
        Call sFillDataFromBarcode()
        Call sFillImageBox(cboCheckedOut.SelectedValue)
    End Sub

    ''' <summary>
    ''' EscapeLikeValue is applied and no wildcard is added, so the LIKE acts as an exact barcode
    ''' match, with quotes and wildcard characters taken literally.
    ''' </summary>
    Private Sub sFillDataFromBarcode()
        Try
            Dim iArray() As DataRow = DataSet1.CheckOutReportsInfo.Select("Barcode LIKE '" & EscapeLikeValue(txtBarcode.Text) & "'" & " AND PermanentCheckOut = FALSE" & " AND CheckedInDate IS NULL")
            If iArray.Length > 0 Then
                Dim iLowerBoundary As Integer = iArray.GetLowerBound(0)
                ' The type is set first, because changing it refilters the list, which would
                ' replace the barcode filter below. FromBarcode stays True while both combos are
                ' set, so FilterByCBOTypes still applies the type filter but skips loading the
                ' type's first row, which would replace the scanned row's fields.
                FromBarcode = True
                cboTypes.SelectedValue = iArray(iLowerBoundary).Item(11)
                ' When two or more loans share the barcode, the list is narrowed to them and the
                ' type combo and filter group are locked. The type filter cannot then replace this
                ' list until btnClearBarcodeFilter_Click restores them.
                If iArray.Length > 1 Then
                    CheckOutReportsInfoBindingSource.Filter = "Barcode LIKE '" & EscapeLikeValue(txtBarcode.Text) & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE"
                    ' Answering No turns the warning off through the shared flag on frmMain for
                    ' later scans.
                    If frmMain.ShowMultiBarcodeFoundAlert = True Then
                        Dim result As DialogResult = MsgBox(iArray.Length & " items found with this barcode. Please ensure you are checking in the correct item." & vbNewLine & vbNewLine & "The Items dropdown has been filtered with results with the barcode '" & txtBarcode.Text & "'" & vbNewLine & vbNewLine & "Do you want to continue to see this message?", vbYesNo, "Multiple items with barcode found")
                        If result = DialogResult.No Then frmMain.ShowMultiBarcodeFoundAlert = False
                    End If
                    lblType.Visible = False
                    cboTypes.Enabled = False
                    cboTypes.Visible = False
                    GroupBox1.Enabled = False
                    btnClearBarcodeFilter.Visible = True
                    btnClearBarcodeFilter.Enabled = True
                End If
                ' Columns are read by position: 0 loan ID, 1 item ID, 2 borrower, 3 check-out
                ' date, 5 name, 6 description, 7 type name, 8 cost, 9 permanent flag, 10 barcode,
                ' 11 type ID, 13 notes, 14 quantity out, 15 serial number. The same order is
                ' assumed by every row loader in this form.
                CheckedOutID = iArray(iLowerBoundary).Item(0)
                InventoryItemID = iArray(iLowerBoundary).Item(1)
                CheckedOutTo = iArray(iLowerBoundary).Item(2)
                CheckOutDate = iArray(iLowerBoundary).Item(3)
                ' ** Item 4 is CheckedInDate, despite the way the object is ordered (because it's a left join)
                ItemName = iArray(iLowerBoundary).Item(5)
                ItemDescription = iArray(iLowerBoundary).Item(6)
                InventoryTypeName = iArray(iLowerBoundary).Item(7)
                ItemCost = iArray(iLowerBoundary).Item(8)
                PermanentCheckOut = iArray(iLowerBoundary).Item(9)
                Barcode = iArray(iLowerBoundary).Item(10)
                InventoryTypeID = iArray(iLowerBoundary).Item(11)
                ' Only notes and serial number are tested with IsDBNull. A null in any other
                ' column raises an error that the Catch below shows.
                If IsDBNull(iArray(0).Item(13)) = False Then
                    InNotes = iArray(0).Item(13)
                Else
                    InNotes = ""
                End If
                Qty = iArray(iLowerBoundary).Item(14)
                If IsDBNull(iArray(iLowerBoundary).Item(15)) = False Then
                    txtSerialNumber.Text = iArray(iLowerBoundary).Item(15)
                Else
                    txtSerialNumber.Text = ""
                End If
                ' Selecting the loan fires sFillItemInfo, which re-reads the same row by its ID.
                cboCheckedOut.SelectedValue = CheckedOutID
                txtDesc.Text = ItemDescription
                txtCheckOutTo.Text = CheckedOutTo
                txtChkInNotes.Text = InNotes
                txtQtyAvail.Text = Qty
                If My.Settings.CheckInQtyEqualsQtyOut = True Then
                    txtQtyIn.Text = Qty
                End If
                ' FromBarcode is cleared only after this, so the whole selection sequence runs
                ' with the type handler's row load suppressed.
                Call sFillImageBox(cboCheckedOut.SelectedValue)
                FromBarcode = False
                btnCheckIn.Enabled = True
                ' Enter now checks in the scanned item. Typing in the barcode box switches it back
                ' to Go.
                Me.AcceptButton = btnCheckIn
            Else
                MsgBox("Item not found from barcode, is not checked out, or is marked as ""Permanent Check Out.""", , "Barcode not found or permanent checkout.")
                btnCheckIn.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cboTypes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTypes.SelectedIndexChanged
        Call FilterByCBOTypes()
        ' Shows how many open loans remain after the type filter.
        lblFilterCount.Text = CheckOutReportsInfoBindingSource.Count
    End Sub

    Private Sub FilterByCBOTypes()
        ' ** We want to fill the items list with all the items of the chosen type
        Try
            Dim TypeID As Integer = cboTypes.SelectedValue
            ' String.Format gets no arguments here, so the text is used as it stands. This filter
            ' replaces any name-search or barcode filter that was in force.
            CheckOutReportsInfoBindingSource.Filter = String.Format("InvType = '" & TypeID & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE")
            If FromBarcode = False Then
                ' The row comes from the table, not the binding source, so it is the first match
                ' in table order.
                Dim iArray() As DataRow = DataSet1.CheckOutReportsInfo.Select("InvType = '" & TypeID & "' AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE")
                If iArray.GetUpperBound(0) > -1 Then
                    Dim iUpperBoundary As Integer = iArray.GetUpperBound(0)
                    CheckedOutID = iArray(0).Item(0)
                    InventoryItemID = iArray(0).Item(1)
                    CheckedOutTo = iArray(0).Item(2)
                    CheckOutDate = iArray(0).Item(3)
                    ' ** Item 4 is CheckedInDate, despite the way the object is ordered (because it's a left join)
                    ItemName = iArray(0).Item(5)
                    ItemDescription = iArray(0).Item(6)
                    InventoryTypeName = iArray(0).Item(7)
                    ItemCost = iArray(0).Item(8)
                    PermanentCheckOut = iArray(0).Item(9)
                    Barcode = iArray(0).Item(10)
                    InventoryTypeID = iArray(0).Item(11)
                    If IsDBNull(iArray(0).Item(13)) = False Then
                        InNotes = iArray(0).Item(13)
                    Else
                        InNotes = ""
                    End If
                    Qty = iArray(0).Item(14)
                    If IsDBNull(iArray(0).Item(15)) = False Then
                        txtSerialNumber.Text = iArray(0).Item(15)
                    Else
                        txtSerialNumber.Text = ""
                    End If
                    cboTypes.SelectedValue = InventoryTypeID
                    ' Setting the loan combo fires sFillItemInfo for this loan.
                    cboCheckedOut.SelectedValue = CheckedOutID
                    txtDesc.Text = ItemDescription
                    txtCheckOutTo.Text = CheckedOutTo
                    txtChkInNotes.Text = InNotes
                    txtQtyAvail.Text = Qty
                    If My.Settings.CheckInQtyEqualsQtyOut = True Then
                        txtQtyIn.Text = Qty
                    End If
                    btnCheckIn.Enabled = True
                Else
                    txtDesc.Text = ""
                    txtCheckOutTo.Text = ""
                    btnCheckIn.Enabled = False
                End If
                ' Clearing a non-empty name filter fires sItemFilter, which filters by type name
                ' and selects again.
                If txtFilter.Text.Length > 0 Then
                    txtFilter.Text = ""
                End If
                ' Syncs the fields with whatever loan the combo shows after those changes.
                Call sFillItemInfo()
                Call sFillImageBox(cboCheckedOut.SelectedValue)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCheckIn_Click(sender As System.Object, e As System.EventArgs) Handles btnCheckIn.Click
        If My.Settings.QuantityEnabled = True Then
            ' An empty box or a literal 0 is refused. Example: with 5 out, 6 is refused and 3 goes
            ' on as a partial return.
            If txtQtyIn.Text <> "" And txtQtyIn.Text <> "0" Then
                If CDbl(txtQtyIn.Text) > Qty Then
                    MsgBox("Quantity in must be less than or equal to Qantity Out.", , "Can't check in more than is out.")
                    Exit Sub
                End If
            Else
                MsgBox("Quantity must be greater than 0.", , "field left blank.")
                Exit Sub
            End If
        End If
        ' A failed update has already shown its error, and the form stays open on the same loan.
        If Not sAddCheckInDate() Then Exit Sub
        ' ** sAddCheckInDate() deletes the item from the filter list (since it is no longer able to be checked out)
        If cbxQuickCheckIn.Checked = True Then
            MsgBox("Item Checked In.", , "Item Checked In")
            ' ** It not deleted from the filter list, refill all lists
            Me.CheckOutReportsInfoTableAdapter.FillByCheckedOut(Me.DataSet1.CheckOutReportsInfo)
            Me.CheckOutInfoTableAdapter.Fill(Me.DataSet1.CheckOutInfo)
            Me.InventoryItemsTableAdapter.FillOrderByName(Me.DataSet1.InventoryItems)
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
            Call FilterByCBOTypes()
            Call sFillImageBox(cboCheckedOut.SelectedValue)
            lblFilterCount.Text = CheckOutReportsInfoBindingSource.Count
            ' With barcodes on, the box is cleared and focused for the next scan.
            If My.Settings.BarcodesEnabled = True Then
                txtBarcode.Text = ""
                txtBarcode.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Records a full or partial return. Example: with 5 out, entering 2 writes a remaining
    ''' quantity of 3 and a note starting "2 checked in on", and leaves the loan open. Entering 5
    ''' sets the check-in date and notes instead. False when the update failed and its error was
    ''' shown.
    ''' </summary>
    Private Function sAddCheckInDate() As Boolean
        Try
            ' With quantities off, a check-in counts as one unit, so a loan whose Qty is 1 is
            ' closed outright.
            Dim CheckInQty As Integer
            If My.Settings.QuantityEnabled = True Then
                CheckInQty = CInt(txtQtyIn.Text)
            Else
                CheckInQty = 1
            End If
            ' An equal amount closes the loan with the picker's date and the notes. Anything less
            ' keeps the loan open with Qty - CheckInQty still out.
            If CheckInQty = Qty Then
                CheckOutInfoTableAdapter.CheckIn(DatePicker.Value, txtChkInNotes.Text, CheckedOutID)
            Else

                ' The partial note puts the returned amount and date first and any typed notes
                ' after a blank line.
                Dim UpdateNote As String = txtQtyIn.Text & " checked in on " & DatePicker.Value.ToString
                If txtChkInNotes.Text <> "" Then
                    UpdateNote &= vbNewLine & vbNewLine & txtChkInNotes.Text
                End If
                CheckOutInfoTableAdapter.UpdateQtyOut((Qty - CheckInQty), UpdateNote, CheckedOutID)
            End If
            ' ** We need to update the Inventory Items table to make item

            InventoryItemsTableAdapter.UpdateQtyByID((InventoryItemsTableAdapter.SumQtyByID(InventoryItemID) + CheckInQty), InventoryItemID)
            ' The stock line before this adds the returned amount to the quantity SumQtyByID
            ' reports; with 2 in stock and 3 back, it writes 5. The item is then marked not
            ' checked out, also after a partial return.
            InventoryItemsTableAdapter.UpdateCheckedOutStatus(False, InventoryItemID)
            ' The result is set only after every update succeeded. On an exception the function
            ' returns the default False.
            sAddCheckInDate = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Picking a loan in the combo reloads every field from that loan's row.
    ''' </summary>
    Private Sub cboCheckedOut_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCheckedOut.SelectedIndexChanged
        Call sFillItemInfo()
    End Sub
    ''' <summary>
    ''' Loads the fields for the loan selected in cboCheckedOut, found in the table by its ID under
    ''' the same open and non-permanent conditions as the list.
    ''' </summary>
    Private Sub sFillItemInfo()
        Try
            Dim iArray() As DataRow
            Dim CheckOutID As Integer
            ' When nothing is selected, SelectedValue converts to 0.
            CheckOutID = cboCheckedOut.SelectedValue
            iArray = DataSet1.CheckOutReportsInfo.Select("CheckOutID = " & CheckOutID & " AND PermanentCheckOut = FALSE" &
                                                         " AND CheckedInDate IS NULL")
            If iArray.GetUpperBound(0) > -1 Then
                Dim iUpperBoundary As Integer = iArray.GetUpperBound(0)
                CheckedOutID = iArray(0).Item(0)
                InventoryItemID = iArray(0).Item(1)
                CheckedOutTo = iArray(0).Item(2)
                CheckOutDate = iArray(0).Item(3)
                ' ** Item 4 is CheckedInDate, despite the way the object is ordered (because it's a left join)
                ItemName = iArray(0).Item(5)
                ItemDescription = iArray(0).Item(6)
                InventoryTypeName = iArray(0).Item(7)
                ItemCost = iArray(0).Item(8)
                PermanentCheckOut = iArray(0).Item(9)
                Barcode = iArray(0).Item(10)
                InventoryTypeID = iArray(0).Item(11)
                If IsDBNull(iArray(0).Item(13)) = False Then
                    InNotes = iArray(0).Item(13)
                Else
                    InNotes = ""
                End If
                Qty = iArray(0).Item(14)
                If IsDBNull(iArray(0).Item(15)) = False Then
                    txtSerialNumber.Text = iArray(0).Item(15)
                Else
                    txtSerialNumber.Text = ""
                End If
                ' When the loan's type differs from the combo's, this fires
                ' cboTypes_SelectedIndexChanged, and the type filter runs inside this call.
                cboTypes.SelectedValue = InventoryTypeID
                cboCheckedOut.SelectedValue = CheckedOutID
                txtDesc.Text = ItemDescription
                txtCheckOutTo.Text = CheckedOutTo
                txtChkInNotes.Text = InNotes
                txtQtyAvail.Text = Qty
                If My.Settings.CheckInQtyEqualsQtyOut = True Then
                    txtQtyIn.Text = Qty
                End If
                btnCheckIn.Enabled = True
            Else
                txtDesc.Text = ""
                txtCheckOutTo.Text = ""
                btnCheckIn.Enabled = False
            End If
            Call sFillImageBox(cboCheckedOut.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Any edit to the barcode makes Enter press Go instead of Check In.
    ''' </summary>
    Private Sub txtBarcode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBarcode.TextChanged
        Me.AcceptButton = btnGo
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Try
            ' FromCheckIn is set before the modal image dialog opens and is not reset here.
            FromCheckIn = True
            frmImage.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtFilter_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFilter.TextChanged
        Call sItemFilter()
    End Sub

    Private Sub sItemFilter()
        ' Filters by the type name shown in cboTypes, with single quotes doubled for the string
        ' literal, and by item name. Typing ab gives LIKE 'ab%' with Begins and LIKE '%ab%' with
        ' Contains. With neither radio checked, the filter is left unchanged.
        If radFilterContains.Checked = True Then
            CheckOutReportsInfoBindingSource.Filter = "ChkOutInvTypeName = '" & cboTypes.Text.Replace("'", "''") & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE" &
                                                                    " AND ChkOutInvItemName LIKE '%" & EscapeLikeValue(txtFilter.Text) & "%'"
        ElseIf radFilterBegins.Checked = True Then
            CheckOutReportsInfoBindingSource.Filter = "ChkOutInvTypeName = '" & cboTypes.Text.Replace("'", "''") & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE" &
                                                                " AND ChkOutInvItemName LIKE '" & EscapeLikeValue(txtFilter.Text) & "%'"
        End If
        ' The {0,0} format has width 0, so the count prints as a plain number.
        lblFilterCount.Text = String.Format("{0,0}", CheckOutReportsInfoBindingSource.Count)
        ' With matches, the fields load for the combo's current loan. With none, only the
        ' description is cleared and check-in is disabled.
        If CheckOutReportsInfoBindingSource.Count > 0 Then
            ItemSearching = True
            Call sFillItemInfo()
            ItemSearching = False
            Call sFillImageBox(cboCheckedOut.SelectedValue)
            btnCheckIn.Enabled = True
        Else
            txtDesc.Text = ""
            btnCheckIn.Enabled = False
        End If
    End Sub
    Private Sub radFilterContains_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFilterContains.CheckedChanged
        ' Both radio handlers fire when the choice switches, one for the button turning off. Each
        ' acts only when its own button is now checked, so the filter is set once.
        If radFilterContains.Checked = True Then
            CheckOutReportsInfoBindingSource.Filter = "ChkOutInvTypeName = '" & cboTypes.Text.Replace("'", "''") & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE" & _
                                                                " AND ChkOutInvItemName LIKE '%" & EscapeLikeValue(txtFilter.Text) & "%'"
            ' ** REF FOR THIS + NOTES: http://www.vbforums.com/showthread.php?568411-Handling-single-quotes-in-a-LIKE-filter-on-a-bindingsource
            lblFilterCount.Text = CheckOutReportsInfoBindingSource.Count
            Call sFillImageBox(cboCheckedOut.SelectedValue)
            If CheckOutReportsInfoBindingSource.Count = 0 Then
                btnCheckIn.Enabled = False
            Else
                btnCheckIn.Enabled = True
            End If
        End If
    End Sub

    Private Sub radFilterBegins_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFilterBegins.CheckedChanged
        ' Same as the Contains handler, but the wildcard sits only at the end, so names must start
        ' with the typed text.
        If radFilterBegins.Checked = True Then
            CheckOutReportsInfoBindingSource.Filter = "ChkOutInvTypeName = '" & cboTypes.Text.Replace("'", "''") & "'" & " AND CheckedInDate IS NULL AND PermanentCheckOut = FALSE" & _
                                                                " AND ChkOutInvItemName LIKE '" & EscapeLikeValue(txtFilter.Text) & "%'"
            ' ** REF FOR THIS + NOTES: http://www.vbforums.com/showthread.php?568411-Handling-single-quotes-in-a-LIKE-filter-on-a-bindingsource
            lblFilterCount.Text = CheckOutReportsInfoBindingSource.Count
            Call sFillImageBox(cboCheckedOut.SelectedValue)
            If CheckOutReportsInfoBindingSource.Count = 0 Then
                btnCheckIn.Enabled = False
            Else
                btnCheckIn.Enabled = True
            End If
        End If
    End Sub
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' Clearing the box fires sItemFilter, which then matches every open loan of the current
        ' type.
        txtFilter.Text = ""
    End Sub

    Private Sub btnClearBarcodeFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnClearBarcodeFilter.Click
        ' Undoes the barcode lock: shows and enables the type controls and filter group, hides
        ' this button and reapplies the plain type filter, which loads the type's first loan.
        lblType.Visible = True
        cboTypes.Enabled = True
        cboTypes.Visible = True
        GroupBox1.Enabled = True
        btnClearBarcodeFilter.Visible = False
        btnClearBarcodeFilter.Enabled = False
        FilterByCBOTypes()
    End Sub

    ' Mono's ComboBox drops its selection when its list is reset (a fill or a new filter) unless
    ' one row is left; it is put back on the list's current row, as .NET does.
    Private Sub BindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles InventoryTypesBindingSource.ListChanged, CheckOutReportsInfoBindingSource.ListChanged
        ' Picks the combo bound to the source that raised the event: cboTypes for
        ' InventoryTypesBindingSource, cboCheckedOut otherwise.
        Dim cbo As ComboBox = If(sender Is InventoryTypesBindingSource, cboTypes, cboCheckedOut)
        ' Only a Reset is handled, and the index is written only when it differs, so a combo
        ' already in place is not touched again.
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso cbo.SelectedIndex <> DirectCast(sender, BindingSource).Position Then cbo.SelectedIndex = DirectCast(sender, BindingSource).Position
    End Sub

    Private Sub txtQtyIn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyIn.KeyPress
        ' Only digit keys and Backspace reach the box, so typed input has no sign or decimal
        ' point. This checks keystrokes only, not pasted text.
        If ("1234567890".Contains(e.KeyChar) = False AndAlso e.KeyChar <> ChrW(Keys.Back)) Then e.Handled = True
    End Sub

    Private Function EscapeLikeValue(ByVal value As String) As String
        ' ** Reference for this function
        ' *  http://www.codeproject.com/Articles/11086/ADO-Filter-Escape-Function-Escape-Sequences-in-Filters
        Dim sb As New System.Text.StringBuilder(value.Length)
        ' Wraps the filter wildcards * and % and the brackets in brackets so each matches itself,
        ' and doubles single quotes. Example: O'Brien*50% becomes O''Brien[*]50[%]. Callers add
        ' their own % wildcards after escaping.
        For i As Integer = 0 To value.Length - 1
            Dim c As Char = value(i)
            Select Case c
                Case "*"c, "%"c, "["c, "]"c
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
