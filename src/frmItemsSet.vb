Imports System.Data.SqlClient

''' <summary>
''' Manage Items: the items list. frmItemsAdd, frmItemsEdit, frmRemoveQty, frmItems_Options and
''' frmImage are opened from here and read the grid's current row.
''' </summary>
Public Class frmItemsSet

    ''' <summary>
    ''' True while a type or barcode filter is applied; frmItemsEdit re-applies it after its refill.
    ''' </summary>
    Public Filtered As Boolean = False

    ''' <summary>
    ''' Tells frmImage to show the picture of this grid's current item.
    ''' </summary>
    Public FromItemSet As Boolean = False

    ' Keeps the filter handlers quiet while the designer and Load set up the controls.
    Private isLoading As Boolean = True

    Private Sub frmItemsSet_Load(sender As Object, e As EventArgs) Handles Me.Load
        isLoading = True
        txtBarcode.Text = ""
        cbxAllTypes.Checked = True

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

        Try
            ' The types table is filled first because cboTypes is bound to it.
            Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
            Me.InventoryItemsTableAdapter.Fill(Me.DataSet1.InventoryItems)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Mono leaves a bound combo unselected when its rows arrive after the binding.
        If cboTypes.SelectedIndex < 0 AndAlso cboTypes.Items.Count > 0 Then cboTypes.SelectedIndex = 0

        ' Column order/width and window bounds first, then the visibility chosen in Show/Hide
        ' Columns. Both run even when the fill failed, so closing never saves over them.
        LoadColumns()
        LoadColumnsVisible()

        isLoading = False
        sFilterItems()
    End Sub

    Private Sub frmItemsSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveColumnOrder()
    End Sub

    ' Saves order, width and visibility of columns, and the window bounds
    Private Sub SaveColumnOrder()
        Dim colList As New System.Collections.Specialized.StringCollection
        Dim columnIndex As Integer = 0

        For Each col As DataGridViewColumn In DataGridView1.Columns
            ' "displayIndex,width,visible,columnIndex", display index padded so the sort in
            ' LoadColumns follows display order.
            colList.Add(col.DisplayIndex.ToString("D2") & "," & col.Width.ToString _
                        & "," & col.Visible.ToString & "," & columnIndex.ToString)
            columnIndex += 1
        Next
        My.Settings.ItemsColumns = colList
        If WindowState = FormWindowState.Normal Then
            My.Settings.ItemsFormLocation = Me.Location
            My.Settings.ItemsFormSize = Me.Size
        Else
            My.Settings.ItemsFormLocation = Me.RestoreBounds.Location
            My.Settings.ItemsFormSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    ' Loads order, width and visibility of columns and the last window size and location
    Private Sub LoadColumns()
        Try
            Dim loc As Point = My.Settings.ItemsFormLocation
            Dim s As Size = My.Settings.ItemsFormSize
            ' Nothing on a first run: the NullReferenceException keeps the designer layout.
            Dim colList As System.Collections.Specialized.StringCollection = My.Settings.ItemsColumns
            Dim strArray(colList.Count - 1) As String
            colList.CopyTo(strArray, 0)
            Array.Sort(strArray)
            For i As Integer = 0 To strArray.Length - 1
                Dim temp As String() = strArray(i).Split(New Char() {","c})
                Dim colIndex As Integer = Integer.Parse(temp(3))
                Me.DataGridView1.Columns(colIndex).DisplayIndex = Short.Parse(temp(0))
                Me.DataGridView1.Columns(colIndex).Width = Short.Parse(temp(1))
                Me.DataGridView1.Columns(colIndex).Visible = Boolean.Parse(temp(2))
            Next
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = loc
            Me.Size = s
        Catch ex As NullReferenceException
        End Try
    End Sub

    ' Applies ItemsColumnsVisible as frmItems_Options writes it: "True|False,<column index>"
    Private Sub LoadColumnsVisible()
        Dim visibleList As System.Collections.Specialized.StringCollection = My.Settings.ItemsColumnsVisible
        If visibleList Is Nothing Then Exit Sub
        For Each entry As String In visibleList
            Dim temp As String() = entry.Split(","c)
            DataGridView1.Columns(Integer.Parse(temp(1))).Visible = Boolean.Parse(temp(0))
        Next
    End Sub

    ''' <summary>
    ''' Re-applies the current filter: the barcode text if any, else the selected type unless All
    ''' Types is ticked. frmRemoveQty repeats this rule.
    ''' </summary>
    Public Sub sFilterItems()
        Try
            If txtBarcode.Text = "" Then
                If Not cbxAllTypes.Checked Then
                    FilterByCBOTypes()
                Else
                    InventoryItemsBindingSource.Filter = ""
                    Filtered = False
                End If
            Else
                ' Single quotes are doubled so the text cannot end the filter's string literal, and
                ' [, * and % are bracketed so that they match themselves.
                InventoryItemsBindingSource.Filter = "Barcode LIKE '%" & txtBarcode.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
                Filtered = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the items of the type selected in cboTypes (SelectedValue = InvTypeID).
    ''' </summary>
    Public Sub FilterByCBOTypes()
        Dim TypeID As Integer = cboTypes.SelectedValue
        InventoryItemsBindingSource.Filter = "InvType = '" & TypeID & "'"
        Filtered = True
    End Sub

    Private Sub cbxAllTypes_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAllTypes.CheckedChanged
        cboTypes.Enabled = Not cbxAllTypes.Checked
        If Not isLoading Then sFilterItems()
    End Sub

    Private Sub cboTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTypes.SelectedIndexChanged
        If Not isLoading Then sFilterItems()
    End Sub

    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged
        If Not isLoading Then sFilterItems()
    End Sub

    ' The buttons that act on the current row are enabled only while the list has rows.
    Private Sub InventoryItemsBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles InventoryItemsBindingSource.ListChanged
        Dim hasItems As Boolean = InventoryItemsBindingSource.Count > 0
        btnEditSelected.Enabled = hasItems
        btnRemoveQty.Enabled = hasItems
        btnViewPicture.Enabled = hasItems
        btnDeleteSelected.Enabled = hasItems
    End Sub

    ' frmItemsAdd and frmItemsEdit set Enabled back to True when they close.
    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click
        Me.Enabled = False
        frmItemsAdd.ShowDialog()
    End Sub

    Private Sub btnEditSelected_Click(sender As Object, e As EventArgs) Handles btnEditSelected.Click
        Me.Enabled = False
        frmItemsEdit.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' Header double-clicks report index -1 and do not open the edit form.
        If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then
            Me.Enabled = False
            frmItemsEdit.ShowDialog()
        End If
    End Sub

    Private Sub btnRemoveQty_Click(sender As Object, e As EventArgs) Handles btnRemoveQty.Click
        frmRemoveQty.ShowDialog(Me)
    End Sub

    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        frmItems_Options.ShowDialog(Me)
    End Sub

    Private Sub btnViewPicture_Click(sender As Object, e As EventArgs) Handles btnViewPicture.Click
        FromItemSet = True
        frmImage.ShowDialog(Me)
        ' frmImage does not clear this flag, and it is checked before the other callers' flags.
        FromItemSet = False
    End Sub

    Private Sub btnDeleteSelected_Click(sender As Object, e As EventArgs) Handles btnDeleteSelected.Click
        sDeleteItem()
    End Sub

    ''' <summary>
    ''' Deletes the current item. An item with check out records is deleted only when
    ''' AllowDeleteCheckedOut is on, and its CheckOutInfo records are deleted with it.
    ''' </summary>
    Private Sub sDeleteItem()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim CurrentIndex As Integer = DataGridView1.CurrentRow.Index

        Try
            Dim ItemID As Integer = CInt(DataGridView1.Item("ItemID", CurrentIndex).Value)
            Dim HasRecords As Boolean = fHasCheckOutRecords(ItemID)

            If HasRecords And Not My.Settings.AllowDeleteCheckedOut Then
                MsgBox("You can not delete an item that has check out records." & vbNewLine & vbNewLine & _
                       "To allow this, tick ""Allow Delete of Items with Check Out Records"" in Show/Hide Columns.",
                       MsgBoxStyle.Exclamation,
                       "Sorry")
                Exit Sub
            End If

            Dim Question As String = "Are you sure you want to delete this inventory item?"
            If HasRecords Then
                Question = Question & vbNewLine & vbNewLine & "ALL check out history associated with this item will be deleted too."
            End If

            If MsgBox(Question, MsgBoxStyle.YesNo, "Delete this row?") = MsgBoxResult.Yes Then
                sDeleteFromDB(ItemID, HasRecords)

                Me.InventoryItemsTableAdapter.Fill(Me.DataSet1.InventoryItems)
                sFilterItems()

                If DataGridView1.Rows.Count > 0 Then
                    If CurrentIndex > DataGridView1.Rows.Count - 1 Then
                        CurrentIndex = DataGridView1.Rows.Count - 1
                    End If
                    DataGridView1.Rows(CurrentIndex).Selected = True
                    DataGridView1.CurrentCell = DataGridView1(DataGridView1.Columns.FirstVisibleColumn().Index, CurrentIndex)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function fHasCheckOutRecords(ByVal itemID As Integer) As Boolean
        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            conn.Open()

            Dim myCommand As New SqlCommand("Select ItemID From CheckOutInfo WHERE ItemID = @ItemID", conn)
            myCommand.Parameters.AddWithValue("@ItemID", itemID)
            Using myReader As SqlDataReader = myCommand.ExecuteReader
                Return myReader.HasRows
            End Using
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function

    Private Sub sDeleteFromDB(ByVal itemID As Integer, ByVal withHistory As Boolean)
        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            conn.Open()

            ' The check out records go first, so none is left pointing at a deleted item.
            If withHistory Then
                Dim historyCommand As New SqlCommand("DELETE FROM CheckOutInfo WHERE ItemID = @ItemID", conn)
                historyCommand.Parameters.AddWithValue("@ItemID", itemID)
                historyCommand.ExecuteNonQuery()
            End If

            Dim itemCommand As New SqlCommand("DELETE FROM InventoryItems WHERE InvItemID = @InvItemID", conn)
            itemCommand.Parameters.AddWithValue("@InvItemID", itemID)
            itemCommand.ExecuteNonQuery()
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

End Class
