''' <summary>
''' Lets the user choose which columns of frmCurrentlyCheckedout's grid show: loading ticks the
''' boxes from CurrentlyCheckedOutColumnsVisible, and Save applies and stores the choice.
''' </summary>
Public Class frmCurrentlyCheckedOut_Options
    ' The checkboxes' TabIndex 1-13 follows DataGridView1's column order; column 0 (Chk ID)
    ' has no checkbox and stays hidden.

    Private Sub frmCurrentlyCheckedOut_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sLoadChecks(GroupBox1, My.Settings.CurrentlyCheckedOutColumnsVisible)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim setColumns As Specialized.StringCollection = fSaveChecks(GroupBox1, frmCurrentlyCheckedout.DataGridView1)
        ' A Nothing result means no box was ticked, so the settings stay as they were and the form
        ' stays open.
        If setColumns IsNot Nothing Then
            My.Settings.CurrentlyCheckedOutColumnsVisible = setColumns
            My.Settings.Save()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
