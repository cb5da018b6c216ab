''' <summary>
''' Edits the name and description of the inventory type selected in frmTypesSet's grid. Loading
''' copies the ID, name and description from the selected row and keeps the originals, both to
''' detect unsaved changes and to pass to the table adapter's update. Save, and the Yes choice on
''' Cancel, require a non-blank name and call sSaveInventoryType, which writes through frmTypesSet's
''' adapter, refills its dataset and reselects the edited row. Every close re-enables frmTypesSet
''' through FormClosing.
''' </summary>
Public Class frmTypesEdit
    Dim TypeID As Integer
    Dim origName As String
    Dim origDesc As String

    Private Sub frmTypesEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Reads only the first selected row; with none selected the indexing throws, the
            ' message is shown and the fields stay blank.
            TypeID = frmTypesSet.DataGridView1.SelectedRows(0).Cells(0).Value
            origName = frmTypesSet.DataGridView1.SelectedRows(0).Cells(1).Value
            origDesc = frmTypesSet.DataGridView1.SelectedRows(0).Cells(2).Value
            txtName.Text = frmTypesSet.DataGridView1.SelectedRows(0).Cells(1).Value
            txtDescription.Text = frmTypesSet.DataGridView1.SelectedRows(0).Cells(2).Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If txtName.Text <> origName Or txtDescription.Text <> origDesc Then
            ' Yes saves and then closes, No closes and discards the edits, and Cancel leaves the
            ' form open.
            Dim scnChange As DialogResult = MsgBox("Inventory type has not been saved." & Environment.NewLine & Environment.NewLine & "Save now?", vbYesNoCancel, Title:="Item not saved")
            If scnChange = vbYes Then
                If txtName.Text = "" Then
                    MsgBox("Name can not be left blank.", vbOKOnly, "Please enter a name")
                    Exit Sub
                End If
                If Not sSaveInventoryType() Then Exit Sub
                frmTypesSet.Enabled = True
                Me.Close()
            ElseIf scnChange = vbNo Then
                frmTypesSet.Enabled = True
                Me.Close()
            End If
        Else
            frmTypesSet.Enabled = True
            Me.Close()
        End If
    End Sub
    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmTypesSet.Enabled = True
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtName.Text = "" Then
            MsgBox("Name can not be left blank.", vbOKOnly, "Please enter a name")
        Else
            If Not sSaveInventoryType() Then Exit Sub
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' False when the type could not be updated; the error has then been shown.
    ''' </summary>
    Private Function sSaveInventoryType() As Boolean
        Try
            ' The row index is captured before Fill reloads the table, so the same grid position
            ' can be selected again afterwards.
            Dim iCurRow As Integer = frmTypesSet.DataGridView1.CurrentRow.Index
            ' Passes the new name and description, then the values loaded when the form opened,
            ' with TypeID in both key positions.
            frmTypesSet.InventoryTypesTableAdapter.Update(txtName.Text, txtDescription.Text, TypeID, origName, origDesc, TypeID)
            ' Success is set before the refresh, so an error while refilling or reselecting is
            ' shown but the function still returns True.
            sSaveInventoryType = True
            frmTypesSet.InventoryTypesTableAdapter.Fill(frmTypesSet.DataSet1.InventoryTypes)
            frmTypesSet.DataGridView1.Rows.Item(iCurRow).Selected = True
            Dim targetColumn As DataGridViewColumn = frmTypesSet.DataGridView1.Columns.FirstVisibleColumn()
            frmTypesSet.DataGridView1.CurrentCell = frmTypesSet.DataGridView1(targetColumn.Index, iCurRow)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
