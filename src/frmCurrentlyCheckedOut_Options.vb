Public Class frmCurrentlyCheckedOut_Options

    Private Sub frmCurrentlyCheckedOut_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sLoadSettings()
    End Sub

    Private Sub sLoadSettings()
        Try
            Dim colCount As Specialized.StringCollection = My.Settings.CurrentlyCheckedOutColumnsVisible
            ' With no saved list the collection is Nothing and Count throws, skipping to the catch.
            Dim arr(colCount.Count - 1) As String
            colCount.CopyTo(arr, 0)

            For x As Integer = 0 To arr.Length - 1
                ' Each entry is "visibility,TabIndex", e.g. "True,3" sets the checkbox whose
                ' TabIndex is 3.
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
            ' With no saved list, every column is shown.
            For Each chkBox As CheckBox In GroupBox1.Controls
                chkBox.Checked = True
            Next
        End Try
    End Sub

    Private Function fSaveSettings() As Boolean
        Dim valueFound As Boolean = False

        ' If no column stays visible, nothing is saved and the dialog stays open.
        For Each chkBox As CheckBox In GroupBox1.Controls
            If chkBox.Checked Then
                valueFound = True
                Exit For
            End If
        Next

        If valueFound Then
            Dim setColumns As New Specialized.StringCollection
            For Each chkBox As CheckBox In GroupBox1.Controls
                setColumns.Add(String.Format("{0}", chkBox.Checked & "," & chkBox.TabIndex.ToString))
                ' TabIndex doubles as the grid column index, so TabIndex 1-13 must follow
                ' DataGridView1's column order. Column 0 (Chk ID) has no checkbox and stays hidden.
                frmCurrentlyCheckedout.DataGridView1.Columns(chkBox.TabIndex).Visible = chkBox.Checked
            Next

            My.Settings.CurrentlyCheckedOutColumnsVisible = setColumns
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
End Class
