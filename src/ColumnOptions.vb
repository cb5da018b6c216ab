''' <summary>
''' The column choice of the report option forms, as frmItems_Options makes it for the items:
''' one checkbox per grid column, whose TabIndex is the column's index, kept in a setting as
''' "visibility,TabIndex" entries.
''' </summary>
Module ColumnOptions
    Public Sub sLoadChecks(ByVal group As GroupBox, ByVal saved As Specialized.StringCollection)
        For Each chkBox As CheckBox In group.Controls
            ' With no saved list, every column is shown.
            chkBox.Checked = True
            If saved IsNot Nothing Then
                For Each entry As String In saved
                    Dim strArray As String() = entry.Split(","c)
                    If strArray(1) = chkBox.TabIndex Then chkBox.Checked = Boolean.Parse(strArray(0))
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows or hides the grid's columns as checked and returns the list to keep; Nothing, after
    ''' a message, when no column would stay visible.
    ''' </summary>
    Public Function fSaveChecks(ByVal group As GroupBox, ByVal grid As DataGridView) As Specialized.StringCollection
        If Not group.Controls.OfType(Of CheckBox).Any(Function(c) c.Checked) Then
            MsgBox("Please ensure at least one column is visible before saving.", MsgBoxStyle.OkOnly, "Must have at least 1 visible column")
            Return Nothing
        End If
        Dim setColumns As New Specialized.StringCollection
        For Each chkBox As CheckBox In group.Controls
            setColumns.Add(chkBox.Checked & "," & chkBox.TabIndex.ToString)
            grid.Columns(chkBox.TabIndex).Visible = chkBox.Checked
        Next
        Return setColumns
    End Function
End Module
