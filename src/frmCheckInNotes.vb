Public Class frmCheckInNotes
    Public ChkInNotes As String = ""
    Public CheckedOutQty As String = ""
    Public CheckIn As Boolean = False
    Public CheckInQty As Integer

    Private Sub frmCheckInNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default instance is reused, so CheckIn is cleared on every showing and only Check In
        ' sets it.
        CheckIn = False
        txtChkInNotes.Text = ChkInNotes
        txtQtyOut.Text = CheckedOutQty
        If My.Settings.CheckInQtyEqualsQtyOut = True Then
            txtQtyIn.Text = CheckedOutQty
        Else
            txtQtyIn.Text = ""
        End If
        ' When quantities are off, the fields are either hidden or shown with Qty In disabled,
        ' as in frmCheckIn.
        If My.Settings.QuantityEnabled = False Then
            If My.Settings.HideDisabledFields = True Then
                txtQtyIn.Visible = False
                txtQtyOut.Visible = False
                Label1.Visible = False
                Label2.Visible = False
            Else
                txtQtyIn.Visible = True
                txtQtyOut.Visible = True
                txtQtyIn.Enabled = False
                Label1.Visible = True
                Label2.Visible = True
            End If
        Else
            txtQtyIn.Visible = True
            txtQtyOut.Visible = True
            txtQtyIn.Enabled = True
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub

    Private Sub btnCheckIn_Click(sender As Object, e As EventArgs) Handles btnCheckIn.Click
        ' Quantity rules apply only when QuantityEnabled is on: more than 0 and no more than is out.
        If My.Settings.QuantityEnabled = True Then
            Dim qty As Integer
            If Integer.TryParse(txtQtyIn.Text, qty) = False OrElse qty <= 0 Then
                MsgBox("Quantity must be greater than 0.", , "field left blank.")
                Exit Sub
            End If
            If qty > CInt(CheckedOutQty) Then
                MsgBox("Quantity in must be less than or equal to Quantity Out.", , "Can't check in more than is out.")
                Exit Sub
            End If
            CheckInQty = qty
        End If
        ChkInNotes = txtChkInNotes.Text
        CheckIn = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtQtyIn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtyIn.KeyPress
        ' Only digits and Backspace are accepted, so no sign or decimal point can be typed.
        If ("1234567890".Contains(e.KeyChar) = False AndAlso e.KeyChar <> ChrW(Keys.Back)) Then e.Handled = True
    End Sub
End Class
