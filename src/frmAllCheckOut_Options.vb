''' <summary>
''' Lets the user choose which columns of frmAllCheckOutHistory's grid show: loading ticks the boxes
''' from AllCheckOutColumnsVisible, and Save applies them to the grid and stores them, keeping the
''' form open when no box is ticked.
''' </summary>
Public Class frmAllCheckOut_Options
    ' The checkboxes' TabIndex 0-14 follows DataGridView1's column order.

    Private Sub frmAllCheckOut_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sLoadChecks(GroupBox1, My.Settings.AllCheckOutColumnsVisible)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim setColumns As Specialized.StringCollection = fSaveChecks(GroupBox1, frmAllCheckOutHistory.DataGridView1)
        If setColumns IsNot Nothing Then
            My.Settings.AllCheckOutColumnsVisible = setColumns
            My.Settings.Save()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
