''' <summary>
''' Options dialog that shows and hides the item grid's columns and sets whether checked-out items
''' may be deleted. On first activation it restores the checkboxes from user settings. On Save it
''' requires at least one visible column, applies visibility to frmItemsSet's grid at once, persists
''' the settings and closes. The isLoading flag ties these steps together.
''' </summary>
Public Class frmItems_Options
    ''' <summary>
    ''' Stays True until settings are first restored, so the restore runs once and the delete
    ''' warning stays silent while it runs.
    ''' </summary>
    Private isLoading As Boolean = True

    Private Sub frmItems_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isLoading = True
    End Sub

    Private Sub frmItems_Options_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If isLoading Then
            sLoadSettings()
            isLoading = False
        End If
    End Sub
    Private Sub sLoadSettings()
        Try
            Dim visibleList As Specialized.StringCollection = My.Settings.ItemsColumnsVisible
            ' Reading Count throws NullReferenceException when the setting has never been saved;
            ' the Catch then checks every box.
            Dim arr(visibleList.Count - 1) As String
            visibleList.CopyTo(arr, 0)
            Array.Sort(arr)

            cbxAllowDeleteCheckedOut.Checked = My.Settings.AllowDeleteCheckedOut

            For x As Integer = 0 To arr.Length - 1
                ' Each entry looks like "False,2": the visibility flag, then the TabIndex of its
                ' checkbox.
                Dim strArray As String() = arr(x).Split(","c)

                Dim isVisible As Boolean = Boolean.Parse(strArray(0))
                For Each chkBox As CheckBox In GroupBox1.Controls
                    If strArray(1) = chkBox.TabIndex Then
                        chkBox.Checked = isVisible
                        Exit For
                    End If
                Next
            Next
        Catch ex As NullReferenceException
            For Each chkBox As CheckBox In GroupBox1.Controls
                chkBox.Checked = True
            Next
        End Try
    End Sub

    Private Function fSaveSettings() As Boolean
        Dim valueFound As Boolean = False

        For Each chkBox As CheckBox In GroupBox1.Controls
            If chkBox.Checked Then
                valueFound = True
                Exit For
            End If
        Next

        If valueFound Then
            Dim setColumns As New Specialized.StringCollection
            For Each chkBox As CheckBox In GroupBox1.Controls
                ' The TabIndex doubles as the grid column index, so checkbox tab order must match
                ' column order.
                setColumns.Add(chkBox.Checked & "," & chkBox.TabIndex.ToString)
                frmItemsSet.DataGridView1.Columns(chkBox.TabIndex).Visible = chkBox.Checked
            Next

            My.Settings.AllowDeleteCheckedOut = cbxAllowDeleteCheckedOut.Checked
            My.Settings.ItemsColumnsVisible = setColumns
            My.Settings.Save()
            Return True
        Else
            MsgBox("Please ensure at least one column is visible before saving.", MsgBoxStyle.OkOnly, "Must have at least 1 visible column")
            Return False
        End If
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If fSaveSettings() Then Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cbxAllowDeleteCheckedOut_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAllowDeleteCheckedOut.CheckedChanged
        ' Warns only on a user's change, not on the restored value.
        If Not isLoading And cbxAllowDeleteCheckedOut.Checked Then
            MsgBox("WARNING: Deleting items with check out history will remove ALL history associated with that item.", MsgBoxStyle.OkOnly, "WARNING!")
        End If
    End Sub
End Class
