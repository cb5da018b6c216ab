' Records the check-out of inventory items. On load it fills the check-out records, the items
' (ordered by name) and the types into DataSet1. The user then picks an item in one of two ways:
' by type plus a name filter, or by barcode. Several handlers rewrite
' InventoryItemsBindingSource.Filter, and every filter they build keeps only rows with CheckedOut
' = FALSE. Each selection copies the chosen row into form-level fields, which sAddCheckOutItem
' then reads to insert the check-out record. It also lowers the stored quantity and marks the item
' checked out once none is left.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text

Public Class frmCheckOut
    ''' <summary>
    ''' Fields copied from the selected InventoryItems row. They are rewritten by FilterByCBOTypes,
    ''' sFillItemInfo and sFillDataFromBarcode, and are read when the check-out is saved.
    ''' </summary>
    Dim TypeHasItems As Boolean = False
    Dim ItemID As Integer = 0
    Dim InventoryTypeID As Integer = 0
    Dim InventoryTypeName As String = ""
    Dim ItemName As String = ""
    Dim ItemDescription As String = ""
    Dim Barcode As String = ""
    Dim ItemCost As Decimal = 0.0
    Dim CheckedOut As Boolean = False
    Dim PermCheckOut As Boolean
    ''' <summary>
    ''' Available quantity of the selected row, compared with the quantity typed in before saving.
    ''' </summary>
    Dim Qty As Integer = -1
    ''' <summary>
    ''' Raised at the end of Load so that only the first Activated event afterwards resets the entry
    ''' fields.
    ''' </summary>
    Dim isLoading As Boolean
    ''' <summary>
    ''' Public flag, raised before the image dialog opens and never cleared in this form.
    ''' </summary>
    Public FromCheckOut As Boolean = False
    ''' <summary>
    ''' While True, sFillItemInfo leaves focus where it is, so typing in the name filter is not
    ''' interrupted.
    ''' </summary>
    Public ItemSearching As Boolean = False

    Private Sub frmCheckOut_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            txtFilter.Text = ""
            txtChkOutNotes.Text = ""
            ' A filter kept from an earlier opening may not fit the new rows (with no types it
            ' compares InvType with ''); FilterByCBOTypes sets it again below.
            InventoryItemsBindingSource.RemoveFilter()
            ' The items must be filled before FilterByCBOTypes, because it selects from
            ' DataSet1.InventoryItems.
            Me.CheckOutInfoTableAdapter.Fill(Me.DataSet1.CheckOutInfo)
            Me.InventoryItemsTableAdapter.FillOrderByName(Me.DataSet1.InventoryItems)
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
            FilterByCBOTypes()
            lblType.Visible = True
            cboTypes.Enabled = True
            cboTypes.Visible = True
            GroupBox1.Enabled = True
            btnClearBarcodeFilter.Visible = False
            btnClearBarcodeFilter.Enabled = False
            sFillImageBox(cboItems.SelectedValue)
            isLoading = True
            ' A Contains choice already made is kept. Otherwise Begins is checked, and its
            ' CheckedChanged handler applies the name filter.
            If Not radFilterContains.Checked Then
                radFilterBegins.Checked = True
            End If
            ' The Integer count is converted to text for the label.
            lblFilterCount.Text = (InventoryItemsBindingSource.Count)
            ' When quantities are off, HideDisabledFields decides between hiding the quantity
            ' fields and showing them with Qty Out disabled.
            If My.Settings.QuantityEnabled = False Then
                If My.Settings.HideDisabledFields = True Then
                    txtQtyOut.Visible = False
                    txtQtyAvail.Visible = False
                    Label4.Visible = False
                    Label8.Visible = False
                Else
                    txtQtyOut.Visible = True
                    txtQtyAvail.Visible = True
                    txtQtyOut.Enabled = False
                    Label4.Visible = True
                    Label8.Visible = True
                End If

            Else
                txtQtyOut.Visible = True
                txtQtyAvail.Visible = True
                txtQtyOut.Enabled = True
                Label4.Visible = True
                Label8.Visible = True

            End If
            ' Hiding the barcode row moves Panel1 up from y 47 to y 20, so the form height drops
            ' from 530 to 513 to match.
            If My.Settings.BarcodesEnabled Then
                txtBarcode.Enabled = True
                lblBarcode.Enabled = True
                btnGo.Enabled = True

                btnGo.Visible = True
                txtBarcode.Visible = True
                lblBarcode.Visible = True

                Panel1.Location = New Point(0, 47)
                Me.Height = 530

            Else
                If My.Settings.HideDisabledFields = True Then
                    txtBarcode.Visible = False
                    lblBarcode.Visible = False
                    btnGo.Visible = False
                    Panel1.Location = New Point(0, 20)
                    Me.Height = 513
                Else
                    txtBarcode.Visible = True
                    lblBarcode.Visible = True
                    btnGo.Visible = True
                    Panel1.Location = New Point(0, 47)
                    Me.Height = 530

                End If

                txtBarcode.Enabled = False
                lblBarcode.Enabled = False
                btnGo.Enabled = False

            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' A SelectedValue of Nothing converts to id 0 here. When the thumbnail exists and images are
    ''' enabled, the form widens from 340 to 540 to show it.
    ''' </summary>
    Private Sub sFillImageBox(id As Integer)
        If IO.File.Exists(frmMain.CurrentFolder & "\data\images\thumbs\th_" & id & ".jpg") And My.Settings.ImagesEnabled Then
            Me.Width = 540
            PictureBox1.Visible = True
            lblClickThumb.Visible = True
            Dim b As Bitmap = Nothing
            ' The image is copied into a new Bitmap and the original is disposed at End Using.
            ' Image.FromFile keeps the file open while the image lives, so the copy lets the file
            ' go.
            Using bmp As Bitmap = Image.FromFile((frmMain.CurrentFolder & "\data\images\thumbs\th_" & id & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar))
                b = New Bitmap(bmp)
            End Using
            ' The previous thumbnail is disposed before being replaced, so each selection does not
            ' leave an image undisposed.
            PictureBox1.Image?.Dispose()
            PictureBox1.Image = b


        Else
            PictureBox1.Visible = False
            lblClickThumb.Visible = False
            Me.Width = 340

        End If

    End Sub

    Private Sub frmCheckOut_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If isLoading = True Then
            txtBarcode.Text = ""
            ' Runs on the first activation after Load only. Later activations, such as returning
            ' from the image dialog, keep what the user has typed.
            txtCheckOutTo.Text = My.Settings.DefaultCheckedOutTo
            txtQtyOut.Text = "1"
            txtQtyAvail.Enabled = False
            txtBarcode.Focus()
            isLoading = False
        End If
    End Sub

    Private Sub btnGo_Click(sender As Object, e As EventArgs) Handles btnGo.Click
        txtFilter.Text = ""
        ' The name filter is cleared first because its TextChanged handler would otherwise rewrite
        ' the item filter after the barcode lookup.
        sFillDataFromBarcode()
        sFillImageBox(cboItems.SelectedValue)

    End Sub
    Private Sub sFillDataFromBarcode()
        Dim dr As DataRow()
        Try

            ' The barcode is escaped, so LIKE holds no wildcard and acts as an exact match. Only
            ' rows not yet checked out are found.
            dr = Me.DataSet1.InventoryItems.Select("Barcode LIKE '" & EscapeLikeValue(txtBarcode.Text) & "' AND CheckedOut = FALSE")
            ' An upper bound above -1 means at least one row matched.
            If (dr.GetUpperBound(0) > -1) Then

                Dim LB As Integer = dr.GetLowerBound(0)

                ' The type is set first because changing the type refilters the item list, which
                ' would replace the barcode filter below.
                cboTypes.SelectedValue = dr(LB)(1)

                ' Several free items share this barcode. The item list is narrowed to them, and
                ' the type controls are hidden and disabled so a type change cannot replace that
                ' filter until btnClearBarcodeFilter restores them.
                If dr.Length > 1 Then
                    InventoryItemsBindingSource.Filter = "Barcode LIKE '" & EscapeLikeValue(txtBarcode.Text) & "' AND CheckedOut = FALSE"

                    ' The alert flag lives on frmMain, so answering No silences it beyond this
                    ' form.
                    If frmMain.ShowMultiBarcodeFoundAlert = True Then
                        If (MsgBox(dr.Length & " items found with this barcode. Please ensure you are checking in the correct item." & vbCrLf & vbCrLf & "The Items dropdown has been filtered with results with the barcode '" & txtBarcode.Text & "'" & vbCrLf & vbCrLf & "Do you want to continue to see this message?", vbYesNo, "Multiple items with barcode found") = vbNo) Then
                            frmMain.ShowMultiBarcodeFoundAlert = False
                        End If

                    End If

                    lblType.Visible = False
                    cboTypes.Enabled = False
                    cboTypes.Visible = False
                    GroupBox1.Enabled = False
                    btnClearBarcodeFilter.Visible = True
                    btnClearBarcodeFilter.Enabled = True

                End If

                ' Selecting the item raises cboItems.SelectedIndexChanged, and sFillItemInfo fills
                ' the fields from it. The lines below then set them again from the barcode row.
                cboItems.SelectedValue = dr(LB)(0)
                ' Columns are read by position: 0 ID, 1 type, 2 name, 3 description, 5 checked
                ' out, 6 barcode, 7 cost, 8 permanent flag, 11 quantity, 13 serial number.
                ' Reordering the table's columns would break every such read in this form.
                txtDesc.Text = dr(LB)(3)
                txtQtyAvail.Text = dr(LB)(11)

                ' A serial number is optional. DBNull would fail conversion to text, so it becomes
                ' an empty string.
                If IsDBNull(dr(LB)(13)) = False Then
                    txtSerialNumber.Text = dr(LB)(13)

                Else
                    txtSerialNumber.Text = ""

                End If

                ItemID = dr(LB)(0)
                InventoryTypeID = dr(LB)(1)
                ItemName = dr(LB)(2)
                ItemDescription = dr(LB)(3)
                Barcode = dr(LB)(6)
                CheckedOut = dr(LB)(5)
                ItemCost = dr(LB)(7)
                Qty = dr(LB)(11)


                sGetTypeNameFromID(InventoryTypeID)

                btnCheckOut.Enabled = True

                txtCheckOutTo.Focus()
                ' From here Enter saves the check-out. Typing in the barcode box switches Enter
                ' back to btnGo.
                Me.AcceptButton = btnCheckOut

            Else
                MsgBox("Item not found from barcode or the item is already checked out." & vbCrLf & vbCrLf & "Please check your barcode or select a different item.", MsgBoxStyle.OkOnly, "Barcode not found.")

                btnCheckOut.Enabled = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cboTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTypes.SelectedIndexChanged

        FilterByCBOTypes()

    End Sub
    Private Sub FilterByCBOTypes()
        Dim dr As DataRow() 'Define a DataRow object for the query results.

        Try

            ' The selected type ID is quoted in the expression because InvType is compared with a
            ' string literal. For example, type 3 gives InvType = '3' AND CheckedOut = FALSE.
            Dim index As Integer = cboTypes.SelectedValue
            InventoryItemsBindingSource.Filter = "InvType = '" & index & "' AND CheckedOut = FALSE"
            ' The same expression is run on the table to get a default row, which covers a type
            ' with no free items as well.
            dr = Me.DataSet1.InventoryItems.Select("InvType = '" & index & "' AND CheckedOut = FALSE")

            If dr.GetUpperBound(0) > -1 Then ' to prevent crash if type has no catagory

                Dim LB As Integer = dr.GetLowerBound(0)
                txtDesc.Text = dr(LB)(3)
                txtQtyAvail.Text = dr(LB)(11)
                If IsDBNull(dr(LB)(13)) = False Then
                    txtSerialNumber.Text = dr(LB)(13)

                Else
                    txtSerialNumber.Text = ""

                End If

                ItemID = dr(LB)(0)
                InventoryTypeID = dr(LB)(1)
                ItemName = dr(LB)(2)
                ItemDescription = dr(LB)(3)
                Barcode = dr(LB)(6)
                ItemCost = dr(LB)(7)
                PermCheckOut = dr(LB)(8)
                Qty = dr(LB)(11)

            Else
                txtDesc.Text = ""
                btnCheckOut.Enabled = False

            End If
            ' Clearing the text raises txtFilter.TextChanged, which reapplies the type filter with
            ' an empty name pattern. The guard skips that extra refilter when the box is already
            ' empty.
            If txtFilter.Text.Length > 0 Then
                txtFilter.Text = ""
            End If
            ' The fields are then taken again from whatever item the combo shows after
            ' refiltering.
            sFillItemInfo()

            sFillImageBox(cboItems.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub btnCheckOut_Click(sender As Object, e As EventArgs) Handles btnCheckOut.Click
        If My.Settings.QuantityEnabled Then
            ' txtQtyOut accepts only digits, so only an empty box or "0" is rejected as zero.
            If txtQtyOut.Text <> "" And txtQtyOut.Text <> "0" Then
                ' The text is converted to a number for the comparison. For example, "7" against
                ' an available Qty of 5 stops the save.
                If txtQtyOut.Text > Qty Then
                    MsgBox("Quantity checked out cannot exceed Quantity Available.", vbOKOnly, "Reduce Quantity Out...")
                    Exit Sub
                End If
            Else
                MsgBox("Quantity must be greater than 0.", vbOKOnly, "field left blank.")
                Exit Sub

            End If
        End If


        If Trim(txtCheckOutTo.Text) = "" Then
            MsgBox("Please enter a ""Checked out to"" name.", vbOKOnly, "field left blank.")
            Exit Sub
        End If

        ' Nothing more happens when saving failed, and the error has already been shown.
        If Not sAddCheckOutItem() Then Exit Sub

        ' With quick check-in the form stays open for the next item. Otherwise it closes after one
        ' save.
        If cbxQuickCheckIn.Checked Then
            MsgBox("Item Checked Out.", vbOKOnly, "Item Checked Out")


            'Updates the SQL list
            Me.CheckOutInfoTableAdapter.Fill(Me.DataSet1.CheckOutInfo)
            Me.InventoryItemsTableAdapter.FillOrderByName(Me.DataSet1.InventoryItems)
            ' Refiltering after the refill drops the item once it is marked checked out, and
            ' reselects the type's first free item.
            FilterByCBOTypes() 'refreshes the checked out item from cboitems dropdown

            sFillImageBox(cboItems.SelectedValue)
            lblFilterCount.Text = (InventoryItemsBindingSource.Count)

            If My.Settings.BarcodesEnabled Then
                txtBarcode.Text = ""
                txtBarcode.Focus()
            End If
        Else
            Me.Close()
        End If


    End Sub


    ''' <summary>
    ''' False when the check-out could not be recorded; the error has then been shown.
    ''' </summary>
    Private Function sAddCheckOutItem() As Boolean
        Try


            Dim checkOutQty As Integer
            If My.Settings.QuantityEnabled = True Then
                ' The text has already been validated as a non-zero number within Qty by the
                ' caller.
                checkOutQty = txtQtyOut.Text
            Else
                checkOutQty = 1
            End If

            'Add to checked out list
            Me.CheckOutInfoTableAdapter.Insert(cboItems.SelectedValue, txtCheckOutTo.Text, DatePicker.Value, Nothing, ItemName, ItemDescription, InventoryTypeName, ItemCost, txtChkOutNotes.Text, Nothing, checkOutQty)

            ' The new quantity is derived from the database, not from the cached Qty. For example,
            ' a stored 5 minus 2 out writes 3.
            Me.InventoryItemsTableAdapter.UpdateQtyByID(InventoryItemsTableAdapter.SumQtyByID(ItemID) - checkOutQty, ItemID)

            'Updates the SQL list
            Me.InventoryItemsTableAdapter.FillOrderByName(Me.DataSet1.InventoryItems)


            ' The quantity is read again after the update. At 0 the item is flagged checked out,
            ' so every filter here stops listing it.
            If InventoryItemsTableAdapter.SumQtyByID(ItemID) = 0 Then
                Me.InventoryItemsTableAdapter.UpdateCheckedOutStatus(True, ItemID)

            End If
            ' Set only after every step has succeeded. On an exception the function returns its
            ' default, False.
            sAddCheckOutItem = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    Private Sub cboItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboItems.SelectedIndexChanged
        sFillItemInfo()

    End Sub
    Private Sub sFillItemInfo()
        Dim dr As DataRow()
        Try

            Dim index As Integer = cboItems.SelectedValue
            ' The item is looked up by its ID in the filled table. If no row matches, the loop
            ' does nothing and the fields keep their previous values.
            dr = Me.DataSet1.InventoryItems.Select("InvItemID = " & index)

            For i = 0 To dr.GetUpperBound(0)
                CheckedOut = dr(i)(5)

                ' A row already checked out clears the description and disables saving instead of
                ' loading its values.
                If CheckedOut = False Then

                    txtDesc.Text = dr(i)(3)
                    txtQtyAvail.Text = dr(i)(11)
                    If IsDBNull(dr(i)(13)) = False Then
                        txtSerialNumber.Text = dr(i)(13)

                    Else
                        txtSerialNumber.Text = ""

                    End If

                    If ItemSearching = False Then

                        txtCheckOutTo.Focus()
                    End If


                    ItemID = dr(i)(0)
                    InventoryTypeID = dr(i)(1)
                    ItemName = dr(i)(2)
                    ItemDescription = dr(i)(3)
                    Barcode = dr(i)(6)
                    ItemCost = dr(i)(7)
                    PermCheckOut = dr(i)(8)
                    Qty = dr(i)(11)

                    ' Every selection queries the database for the type name that is stored with
                    ' the check-out record.
                    sGetTypeNameFromID(InventoryTypeID)

                    btnCheckOut.Enabled = True

                Else
                    txtDesc.Text = ""
                    btnCheckOut.Enabled = False

                End If
            Next
            sFillImageBox(cboItems.SelectedValue)


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    Private Sub sGetTypeNameFromID(id As Integer)


        Dim Conn As New SqlConnection

        Try
            With Conn
                ' Multiple active result sets are enabled on top of the saved connection string.
                .ConnectionString = (My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True")
                .Open()
            End With

            Dim myCommand As New SqlCommand("Select InvTypeName FROM InventoryTypes WHERE InvTypeID = @InvTypeID", Conn)
            ' The ID is sent as a parameter, not joined into the SQL text.
            myCommand.Parameters.AddWithValue("@InvTypeID", id)
            Dim SQLReader = myCommand.ExecuteReader
            If SQLReader.HasRows Then
                ' With several rows the last name wins. With none, InventoryTypeName keeps its
                ' previous value.
                While SQLReader.Read

                    InventoryTypeName = SQLReader("InvTypeName")

                End While
            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            ' In Finally, the connection is closed whether or not the query failed.
            Conn.Close()

        End Try
    End Sub


    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged
        ' When a barcode is typed or scanned, Enter runs the lookup instead of the save.
        Me.AcceptButton = btnGo
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try

            FromCheckOut = True
            frmImage.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        sItemFilter()
    End Sub
    Private Sub sItemFilter()

        If radFilterContains.Checked Then
            ' The type and checked-out conditions are kept and a name pattern is added. For
            ' example, "ab" gives '%ab%' for contains and 'ab%' for begins.
            InventoryItemsBindingSource.Filter = "InvType = '" & cboTypes.SelectedValue & "' AND CheckedOut = FALSE AND InvItemName LIKE '%" & EscapeLikeValue(txtFilter.Text) & "%'"

        ElseIf radFilterBegins.Checked Then
            InventoryItemsBindingSource.Filter = "InvType = '" & cboTypes.SelectedValue & "' AND CheckedOut = FALSE AND InvItemName LIKE '" & EscapeLikeValue(txtFilter.Text) & "%'"

        End If

        ' An alignment of 0 adds no padding, so this is just the count.
        lblFilterCount.Text = String.Format("{0,0}", InventoryItemsBindingSource.Count)

        If InventoryItemsBindingSource.Count > 0 Then
            ' ItemSearching is raised only around sFillItemInfo, so focus stays in the filter box
            ' while the user types.
            ItemSearching = True
            sFillItemInfo()
            ItemSearching = False
            sFillImageBox(cboItems.SelectedValue)
            btnCheckOut.Enabled = True
        Else
            txtDesc.Text = ""
            btnCheckOut.Enabled = False

        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtFilter.Text = ""
    End Sub

    Private Sub radFilterContains_CheckedChanged(sender As Object, e As EventArgs) Handles radFilterContains.CheckedChanged
        ' CheckedChanged also fires on the radio being unchecked. The Checked test makes only the
        ' newly chosen mode apply its filter.
        If radFilterContains.Checked Then
            InventoryItemsBindingSource.Filter = "InvType = '" & cboTypes.SelectedValue & "' AND CheckedOut = FALSE AND InvItemName LIKE '%" & EscapeLikeValue(txtFilter.Text) & "%'"

            lblFilterCount.Text = String.Format("{0,0}", InventoryItemsBindingSource.Count)
            sFillImageBox(cboItems.SelectedValue)

            If InventoryItemsBindingSource.Count = 0 Then
                btnCheckOut.Enabled = False
            Else
                btnCheckOut.Enabled = True

            End If
        End If
    End Sub

    Private Sub radFilterBegins_CheckedChanged(sender As Object, e As EventArgs) Handles radFilterBegins.CheckedChanged
        If radFilterBegins.Checked Then
            InventoryItemsBindingSource.Filter = "InvType = '" & cboTypes.SelectedValue & "' AND CheckedOut = FALSE AND InvItemName LIKE '" & EscapeLikeValue(txtFilter.Text) & "%'"
            lblFilterCount.Text = String.Format("{0,0}", InventoryItemsBindingSource.Count)
            sFillImageBox(cboItems.SelectedValue)
            If InventoryItemsBindingSource.Count = 0 Then
                btnCheckOut.Enabled = False
            Else
                btnCheckOut.Enabled = True

            End If

        End If
    End Sub

    ''' <summary>
    ''' Undoes the barcode lock from sFillDataFromBarcode and rebuilds the list from the selected
    ''' type.
    ''' </summary>
    Private Sub btnClearBarcodeFilter_Click(sender As Object, e As EventArgs) Handles btnClearBarcodeFilter.Click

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
    Private Sub BindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles InventoryTypesBindingSource.ListChanged, InventoryItemsBindingSource.ListChanged
        ' The sender tells which combo to correct. Both binding sources share this handler.
        Dim cbo As ComboBox = If(sender Is InventoryTypesBindingSource, cboTypes, cboItems)
        ' SelectedIndex is set only when it differs from the position. Each assignment raises the
        ' combo's SelectedIndexChanged and reloads the selection.
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso cbo.SelectedIndex <> DirectCast(sender, BindingSource).Position Then cbo.SelectedIndex = DirectCast(sender, BindingSource).Position
    End Sub

    Private Sub txtQtyOut_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtyOut.KeyPress
        ' Only digit keys and Backspace are let through to the box.
        If Not "1234567890".Contains(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Prepares text for a LIKE literal in a DataTable expression. For example, A%1' becomes
    ''' A[%]1''.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As StringBuilder = New StringBuilder(value.Length)
        For i As Integer = 0 To value.Length - 1
            Dim c As Char = value(i)
            Select Case c
                ' In a DataColumn expression, * and % are wildcards and brackets quote. Wrapping
                ' each in brackets makes it match itself.
                Case "]"c, "["c, "%"c, "*"c
                    sb.Append("[").Append(c).Append("]")
                    Exit Select
                Case "'"c
                    ' Doubling the single quote keeps it from ending the quoted pattern.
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
