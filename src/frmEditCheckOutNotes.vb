Public Class frmEditCheckOutNotes
    Public ChkOutNotes As String = ""
    Public Save As Boolean = False

    Private Sub frmEditCheckOutNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default instance is reused, so Save is cleared on every showing and only Save sets it.
        Save = False
        txtChkOutNotes.Text = ChkOutNotes
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ChkOutNotes = txtChkOutNotes.Text
        Save = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
