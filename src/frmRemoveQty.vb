''' <summary>
''' Removes an entered amount from an inventory item's stock and logs the removal. Load takes the
''' item ID from the main form's current grid row. The first Activated then reads the item through
''' sGetIDInfo, looks up its type name and fills the labels. Save checks the amount against the
''' quantity on hand, inserts a history row and writes the reduced quantity. It then refills and
''' refilters the main form's grid before closing. The orig fields are set by sGetIDInfo and read by
''' Save.
''' </summary>
Public Class frmRemoveQty
    Public ItemID As Integer
    Dim CheckedOut As Boolean
    Dim origTypeID As Integer
    Dim origName As String
    Dim origDesc As String
    Dim origBarcode As String
    Dim origQty As Integer
    Dim origQtyOut As Integer
    Dim newQty As Integer
    Dim origAlertQty As Integer
    Dim origCost As String
    Dim origPermCheckOut As Boolean
    Dim OrigTypeName As String
    Dim isLoading As Boolean
    Private Sub frmRemoveQty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InventoryTypesTableAdapter.Fill(DataSet1.InventoryTypes)
        ItemID = CType(frmItemsSet.DataGridView1.Item("ItemID", frmItemsSet.DataGridView1.CurrentRow.Index).Value, Integer)
        ' Activated fires every time the form regains focus, so this flag lets its setup run only
        ' on the first activation.
        isLoading = True
    End Sub

    Private Sub frmRemoveQty_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If isLoading = True Then
            Try
                sGetIDInfo(ItemID)
                Dim itemTypeRow As DataSet1.InventoryTypesDataTable
                itemTypeRow = InventoryTypesTableAdapter.GetDataByID(origTypeID)
                ' If no type row matches, Item(0) throws, and the Catch below shows the message
                ' and closes the dialog.
                OrigTypeName = itemTypeRow.Item(0).InvTypeName
                TextBox2.Text = "Removed From Quantity"
                txtRemove.Text = ""
                btnSave.Enabled = False
                DateTimePicker1.Value = Now()
                Label3.Text = origName
                Label4.Text = origBarcode
                Label9.Text = origQty
                txtRemove.Focus()
                isLoading = False
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try
        End If
    End Sub
    Private Sub sGetIDInfo(ByVal ID As Integer)
        Dim CNDB As New SqlClient.SqlConnection
        Try
            CNDB.ConnectionString = My.Settings.InvManDB1ConnectionString1
            CNDB.Open()
            ' The subquery sums quantities from checkout rows that have not been checked in. With
            ' no such rows SUM returns NULL, which is read as 0 below.
            Dim CMDB As SqlClient.SqlCommand = New SqlClient.SqlCommand("Select *,(SELECT SUM(QtyCheckedOut) FROM CheckOutInfo WHERE ItemID = InventoryItems.InvItemID AND CheckedInDate IS NULL) AS QtyOut FROM InventoryItems WHERE InvItemID=@ID", CNDB)
            CMDB.Parameters.AddWithValue("@ID", ID)
            Dim SDR As Object = CMDB.ExecuteReader

            If SDR.HasRows Then
                ' If several rows matched, the values of the last one read would remain in the
                ' fields.
                Do While SDR.Read()
                    CheckedOut = SDR("CheckedOut")
                    origTypeID = SDR("InvType")
                    If Not IsDBNull(SDR("Quantity")) Then
                        ' A NULL quantity is treated as 1.
                        origQty = SDR("Quantity")
                    Else : origQty = 1
                    End If
                    If Not IsDBNull(SDR("QtyOut")) Then
                        origQtyOut = SDR("QtyOut")
                    Else : origQtyOut = 0
                    End If
                    origName = SDR("InvItemName")
                    origDesc = SDR("InvItemDescription")
                    origBarcode = SDR("Barcode")
                    origCost = SDR("InvItemCost")
                    origPermCheckOut = SDR("PermanentCheckOut")
                Loop
            End If


        Catch ex As Exception
            ' Handed on to Activated, which shows it and closes the dialog, so that no save is
            ' made with fields that were not read.
            Throw
        Finally
            If CNDB.State = ConnectionState.Open Then
                CNDB.Close()
            End If
        End Try
    End Sub

    Private Sub txtRemove_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRemove.KeyPress
        Const Pattern As String = "1234567890"
        ' Only digits and backspace are accepted. With MaxLength 8 the largest entry,
        ' 99999999, still fits in an Integer.
        If Not Pattern.Contains(e.KeyChar) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' An amount equal to the quantity on hand is allowed. A larger amount is refused, and
            ' the dialog stays open so it can be corrected.
            If CInt(txtRemove.Text) <= origQty Then
                ' Only the date part of the picker is stored. origCost is read as text and is
                ' converted to Decimal here.
                CheckOutInfoTableAdapter.InsertQtyAdd(ItemID, "", DateTimePicker1.Value.Date, origName, origDesc, OrigTypeName, TextBox2.Text, CInt(txtRemove.Text), CDec(origCost))
                ' Example: with 10 on hand and 3 entered, 7 is stored. Entering 10 stores 0 and
                ' also calls UpdateCheckedOutStatus with True.
                InventoryItemsTableAdapter.UpdateQtyAdd(False, CInt(origQty - CDbl(txtRemove.Text)), ItemID)
                If CInt(txtRemove.Text) = origQty Then
                    InventoryItemsTableAdapter.UpdateCheckedOutStatus(True, ItemID)
                End If
            Else
                MsgBox("Quantity removed cannot exceed Quantity on Hand.", MsgBoxStyle.OkOnly, "Reduce Qty Removed")
                Exit Sub
            End If
        Catch ex As Exception
            ' A failed save shows its message but still falls through, so the grid is refreshed
            ' and the dialog closes.
            MsgBox(ex.Message)
        End Try
        ' After refilling, the main form's own filter is reapplied: barcode text takes precedence,
        ' otherwise the type selection or no filter is used.
        frmItemsSet.InventoryItemsTableAdapter.Fill(frmItemsSet.DataSet1.InventoryItems)
        If frmItemsSet.txtBarcode.Text = "" Then
            If Not frmItemsSet.cbxAllTypes.Checked Then
                frmItemsSet.FilterByCBOTypes()
            Else : frmItemsSet.InventoryItemsBindingSource.Filter = ""
            End If
        Else
            ' Single quotes are doubled so the barcode text cannot end the filter's string
            ' literal, and [, * and % are bracketed so that they match themselves.
            frmItemsSet.InventoryItemsBindingSource.Filter = "Barcode LIKE '%" & frmItemsSet.txtBarcode.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        End If

        Try
            ' Reselects the current row and its first cell. Any error, for example when the filter
            ' leaves no current row, is ignored.
            Dim CurRowIndex As Integer = frmItemsSet.DataGridView1.CurrentRow.Index
            frmItemsSet.DataGridView1.Rows(CurRowIndex).Selected = True
            frmItemsSet.DataGridView1.CurrentCell = frmItemsSet.DataGridView1.Item(0, CurRowIndex)
        Catch ex As Exception
        End Try
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtRemove_TextChanged(sender As Object, e As EventArgs) Handles txtRemove.KeyPress, txtRemove.TextChanged
        ' This runs on both KeyPress and TextChanged. Save stays disabled while the box is empty,
        ' so the CInt calls in btnSave_Click never see empty text from typing.
        If sender.text.length > 0 Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If
    End Sub
End Class
