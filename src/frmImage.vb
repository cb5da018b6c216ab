''' <summary>
''' Shows the stored JPEG for one item, taking the item ID from whichever calling form raised its
''' flag, then sizing the window to fit the picture. A later flag check overrides an earlier one,
''' and the Finally block resets the check-in, edit and check-out flags.
''' </summary>
Public Class frmImage
    Private Sub frmImage_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Dim intItemID As Integer
            If frmItemsSet.FromItemSet = True Then
                intItemID = frmItemsSet.DataGridView1("ItemID", frmItemsSet.DataGridView1.CurrentRow.Index).Value
            End If
            If frmItemsEdit.FromItemsEdit = True Then
                intItemID = frmItemsEdit.ItemID
            End If
            If frmCheckOut.FromCheckOut = True Then
                intItemID = CInt(frmCheckOut.cboItems.SelectedValue)
            End If
            If frmCheckIn.FromCheckIn = True Then

                ' If the lookup finds no ID, reading Value throws, and the Catch block shows the
                ' message.
                intItemID = CheckOutReportsInfoTableAdapter.ItemIDByChkOutID(CInt(frmCheckIn.cboCheckedOut.SelectedValue)).Value

            End If

            Dim strPath As String = frmMain.CurrentFolder & "\data\images\" & intItemID & ".jpg"
            If System.IO.File.Exists(strPath) Then
                Dim bmpImage As Bitmap = Nothing
                ' Copying into a new Bitmap lets Using dispose the file-backed source, so the JPEG
                ' is not held locked while it is displayed.
                Using bmpSource As Bitmap = CType(Image.FromFile(strPath.Replace("\"c, IO.Path.DirectorySeparatorChar)), Bitmap)
                    bmpImage = New Bitmap(bmpSource)
                End Using
                PictureBox1.Image = bmpImage
                Me.Height = bmpImage.Height + 40
                Me.Width = bmpImage.Width + 20
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            frmCheckIn.FromCheckIn = False
            frmItemsEdit.FromItemsEdit = False
            frmCheckOut.FromCheckOut = False
        End Try
    End Sub

    Private Sub Me_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the copy made at load.
        PictureBox1.Image?.Dispose()
        PictureBox1.Image = Nothing
    End Sub
End Class
