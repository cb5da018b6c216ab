' Edits one inventory item chosen in frmItemsSet's grid. On load, the item's database row is read
' into the orig fields and copied into the controls, and the layout is adjusted to the
' enabled-field settings. On save, the barcode and serial number are checked for uniqueness.
' sSaveItem may then copy a changed name, description, type and cost onto the item's check-out
' records, writes the item with UpdateQuery, and refreshes and reselects the parent grid. Last,
' the image is either deleted or resized into a full image and a thumbnail under the image folder.
' The orig fields are the shared state that the change check and the uniqueness checks compare
' against, so they must be loaded before any save.
Imports System.Data.SqlClient
Imports System.IO

Public Class frmItemsEdit
    ''' <summary>
    ''' Taken from the ItemID column of frmItemsSet's current grid row on load; every query, update
    ''' and image file name in this form is keyed by it.
    ''' </summary>
    Public ItemID As Int32

    ''' <summary>
    ''' Read from the item row on load, then recomputed in sSaveItem from the new quantity before
    ''' being written back: True when the quantity is zero, False otherwise.
    ''' </summary>
    Private CheckedOut As Boolean

    ''' <summary>
    ''' Snapshot of the item as loaded by sGetIDInfo; fFieldsThatMatterChanged and the uniqueness
    ''' checks compare the edited controls against these values.
    ''' </summary>
    Private origTypeID As Int32
    Private origName As String
    Private origDesc As String
    Private origBarcode As String
    ''' <summary>
    ''' Set by sCheckForBarcode and sCheckForSerial and read right after by btnSave_Click; both are
    ''' reset at the start of every save attempt.
    ''' </summary>
    Private BarcodeUsed As Boolean = False
    Private SerialNumberUsed As Boolean = False
    Private origQty As Int32
    Private origQtyOut As Int32
    Private newQty As Int32
    Private origCost As String
    Private origPermCheckOut As Boolean
    Private origSerialNumber As String
    Private origModelNumber As String
    Private origLocation As String

    ''' <summary>
    ''' Filled by sGetTypeNameFromID and consumed by sUpdateCheckOutData, so the lookup has to run
    ''' first.
    ''' </summary>
    Private newTypeName As String
    ''' <summary>
    ''' Cost to store, chosen in sSaveItem before fFieldsThatMatterChanged runs, since that
    ''' comparison reads it.
    ''' </summary>
    Private newCost As String

    ''' <summary>
    ''' Public flag set when the thumbnail is clicked, just before frmImage is shown; this form
    ''' never sets it back to False.
    ''' </summary>
    Public FromItemsEdit As Boolean = False

    ''' <summary>
    ''' Order matters here: sGetIDInfo fills the orig fields before the controls copy them, and the
    ''' types list is filled before SelectedValue is set so the combo box can find origTypeID among
    ''' its items. Any exception, including a grid with no current row, is shown in a message box
    ''' and leaves the form partly filled.
    ''' </summary>
    Private Sub frmItemsEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ItemID = frmItemsSet.DataGridView1.Item("ItemID", frmItemsSet.DataGridView1.CurrentRow.Index).Value

            sGetIDInfo(ItemID)

            sFillImageBox(ItemID)

            InventoryTypesTableAdapter.Fill(DataSet1.InventoryTypes)
            cboTypes.SelectedValue = origTypeID
            txtName.Text = origName
            txtDescription.Text = origDesc
            txtBarcode.Text = origBarcode
            ' Appending the currency symbol changes the label's width; sMoveItems later positions
            ' the label from that width.
            lblCost.Text = "Cost: " & My.Settings.CurrencySymbol
            txtImagePath.Text = ""

            txtQty.Text = origQty
            txtQtyOut.Text = origQtyOut

            txtSerialNumber.Text = origSerialNumber
            txtModelNumber.Text = origModelNumber
            txtLocation.Text = origLocation

            ' With cost disabled the box stays empty and sSaveItem falls back to origCost, so the
            ' stored cost is kept.
            If My.Settings.CostEnabled Then
                txtItemCost.Text = origCost
            End If

            cbxPermCheckOut.Checked = origPermCheckOut

            ' Layout runs last, after the cost label text is set, because the label's position
            ' depends on its width.
            sMoveItems()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets every movable control to a base layout, then walks the optional fields from top to
    ''' bottom. A disabled field is either left visible but greyed out or, with HideDisabledFields,
    ''' hidden while everything below it moves up and the form shrinks by the same amount. Each
    ''' block moves only controls below its own row, so the shifts add up: with barcode and location
    ''' both hidden, lblCost goes from Y 222 to 199 to 176 and the form from 402 to 356.
    ''' </summary>
    Private Sub sMoveItems()
        cbxPermCheckOut.Location = New Point(5, 194)
        ' Keeps the label's right edge at X 117 whatever its width: a width of 43 gives X 74, a
        ' width of 55 gives X 62.
        lblCost.Location = New Point(74 - (lblCost.Width - 43), 222)
        txtItemCost.Location = New Point(123, 217)
        pnlQty.Location = New Point(0, 243)
        pnlImage.Location = New Point(0, 268)
        pnlButtons.Location = New Point(0, 315)
        txtBarcode.Location = New Point(123, 142)
        lblBarcode.Location = New Point(67, 145)
        lblSerialNumber.Location = New Point(41, 119)
        txtSerialNumber.Location = New Point(123, 116)
        txtSerialNumber.Width = 121
        lblLocation.Location = New Point(66, 171)
        txtLocation.Location = New Point(123, 168)
        lblModelNumber.Location = New Point(251, 119)
        txtModelNumber.Location = New Point(331, 116)
        txtModelNumber.Width = 121
        Me.Height = 402

        ' Pixels to shift the controls lying below the field being hidden; each block sets it
        ' again before use.
        Dim moveUpPx As Int32 = 0

        If My.Settings.SerialNumbersEnabled Then
            txtSerialNumber.Enabled = True
            lblSerialNumber.Enabled = True
            txtSerialNumber.Visible = True
            lblSerialNumber.Visible = True
        Else
            ' When serial numbers are hidden but model numbers are on, the model number takes over
            ' the serial row at full width, so nothing moves; only with both off does the row
            ' vanish and everything below rise by 23.
            If My.Settings.HideDisabledFields Then
                If My.Settings.ModelNumberEnabled = False Then
                    moveUpPx = 23
                Else
                    moveUpPx = 0
                    lblModelNumber.Location = New Point(38, 119)
                    txtModelNumber.Location = New Point(123, 116)
                    txtModelNumber.Width = 329
                End If
                txtSerialNumber.Visible = False
                lblSerialNumber.Visible = False
                lblBarcode.Location = New Point(lblBarcode.Location.X, lblBarcode.Location.Y - moveUpPx)
                txtBarcode.Location = New Point(txtBarcode.Location.X, txtBarcode.Location.Y - moveUpPx)
                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - moveUpPx)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - moveUpPx)
                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - moveUpPx)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - moveUpPx)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - moveUpPx)
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                txtSerialNumber.Visible = True
                lblSerialNumber.Visible = True
            End If
            txtSerialNumber.Enabled = False
            lblSerialNumber.Enabled = False
        End If

        If My.Settings.ModelNumberEnabled Then
            txtModelNumber.Enabled = True
            lblModelNumber.Enabled = True
            txtModelNumber.Visible = True
            lblModelNumber.Visible = True
        Else
            ' Both branches leave moveUpPx at 0: when serial numbers are also off, the shared row
            ' was already removed by the serial block, and otherwise the serial box keeps the row
            ' and is widened to 329.
            If My.Settings.HideDisabledFields Then
                If My.Settings.SerialNumbersEnabled = False Then
                    moveUpPx = 0
                Else
                    moveUpPx = 0
                    lblModelNumber.Location = New Point(38, 119)
                    txtModelNumber.Location = New Point(123, 116)
                    txtSerialNumber.Width = 329
                End If
                txtModelNumber.Visible = False
                lblModelNumber.Visible = False
                lblBarcode.Location = New Point(lblBarcode.Location.X, lblBarcode.Location.Y - moveUpPx)
                txtBarcode.Location = New Point(txtBarcode.Location.X, txtBarcode.Location.Y - moveUpPx)
                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - moveUpPx)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - moveUpPx)
                cbxPermCheckOut.Location = New Point(cbxPermCheckOut.Location.X, cbxPermCheckOut.Location.Y - moveUpPx)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - moveUpPx)
                txtItemCost.Location = New Point(txtItemCost.Location.X, txtItemCost.Location.Y - moveUpPx)
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                txtModelNumber.Visible = True
                lblModelNumber.Visible = True
            End If
            txtModelNumber.Enabled = False
            lblModelNumber.Enabled = False
        End If

        If My.Settings.BarcodesEnabled Then
            txtBarcode.Enabled = True
            lblBarcode.Enabled = True
            txtBarcode.Visible = True
            lblBarcode.Visible = True
        Else
            ' Barcode, location, permanent check out, cost and quantity each occupy a 23 px row,
            ' so hiding one moves only the rows beneath it.
            If My.Settings.HideDisabledFields Then
                moveUpPx = 23
                txtBarcode.Visible = False
                lblBarcode.Visible = False
                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - moveUpPx)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - moveUpPx)
                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - moveUpPx)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - moveUpPx)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - moveUpPx)
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                txtBarcode.Visible = True
                lblBarcode.Visible = True
            End If
            txtBarcode.Enabled = False
            lblBarcode.Enabled = False
        End If

        If My.Settings.LocationEnabled Then
            txtLocation.Enabled = True
            lblLocation.Enabled = True
            txtLocation.Visible = True
            lblLocation.Visible = True
        Else
            If My.Settings.HideDisabledFields Then
                moveUpPx = 23
                txtLocation.Visible = False
                lblLocation.Visible = False
                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - moveUpPx)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - moveUpPx)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - moveUpPx)
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                txtLocation.Visible = True
                lblLocation.Visible = True
            End If
            txtLocation.Enabled = False
            lblLocation.Enabled = False
        End If

        If My.Settings.PermCheckoutEnabled Then
            cbxPermCheckOut.Visible = True
            cbxPermCheckOut.Enabled = True
        Else
            If My.Settings.HideDisabledFields Then
                moveUpPx = 23
                cbxPermCheckOut.Visible = False
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - moveUpPx)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - moveUpPx)
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                cbxPermCheckOut.Visible = True
            End If
            cbxPermCheckOut.Enabled = False
        End If

        If My.Settings.CostEnabled Then
            txtItemCost.Enabled = True
            lblCost.Enabled = True
            txtItemCost.Visible = True
            lblCost.Visible = True
        Else
            If My.Settings.HideDisabledFields Then
                moveUpPx = 23
                txtItemCost.Visible = False
                lblCost.Visible = False
                pnlQty.Location = New Point(pnlQty.Location.X, pnlQty.Location.Y - moveUpPx)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                txtItemCost.Visible = True
                lblCost.Visible = True
            End If
            txtItemCost.Enabled = False
            lblCost.Enabled = False
        End If

        If My.Settings.QuantityEnabled Then
            pnlQty.Enabled = True
            txtQty.Enabled = True
            lblQty.Enabled = True
            txtQty.Visible = True
            lblQty.Visible = True
        Else
            If My.Settings.HideDisabledFields Then
                moveUpPx = 23
                pnlQty.Visible = False
                txtQty.Visible = False
                lblQty.Visible = False
                pnlImage.Location = New Point(0, pnlImage.Location.Y - moveUpPx)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                pnlQty.Visible = True
                txtQty.Visible = True
                lblQty.Visible = True
            End If
            pnlQty.Enabled = False
            txtQty.Enabled = False
            lblQty.Enabled = False
        End If

        If My.Settings.ImagesEnabled Then
            pnlImage.Enabled = True
            pnlImage.Visible = True
            txtImagePath.Enabled = True
            btnBrowseImage.Enabled = True
            lblImage.Enabled = True
            txtImagePath.Visible = True
            btnBrowseImage.Visible = True
            lblImage.Visible = True
        Else
            If My.Settings.HideDisabledFields Then
                ' The image panel is taller than the other rows, so hiding it removes 50 px rather
                ' than 23.
                moveUpPx = 50
                pnlImage.Visible = False
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - moveUpPx)
                Me.Height -= moveUpPx
            Else
                pnlImage.Visible = True
            End If
            pnlImage.Enabled = False
            txtImagePath.Enabled = False
            btnBrowseImage.Enabled = False
            lblImage.Enabled = False
        End If
    End Sub

    Private Sub Me_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the thumbnail copy made in sFillImageBox so its bitmap resources are released
        ' when the form closes.
        PictureBox1.Image?.Dispose()
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Shows the item's thumbnail when ImagePath is set and thumbs\th_&lt;id&gt;.jpg exists,
    ''' widening the form from 470 to 673 px to make room for it; without a thumbnail the
    ''' remove-image option stays disabled and unticked.
    ''' </summary>
    Private Sub sFillImageBox(id As Int32)
        Try

            PictureBox1.Visible = False
            lblClickThumb.Visible = False
            cbxRemoveImage.Checked = False
            cbxRemoveImage.Enabled = False
            Me.Width = 470
            lblImage.Enabled = True
            txtImagePath.Enabled = True
            btnBrowseImage.Enabled = True

            If My.Settings.ImagePath <> "" AndAlso System.IO.File.Exists(My.Settings.ImagePath & "\thumbs\th_" & id & ".jpg") Then
                Me.Width = 673
                PictureBox1.Visible = True
                lblClickThumb.Visible = True
                cbxRemoveImage.Enabled = True
                Dim newImage As Bitmap = Nothing

                ' The file is loaded, copied into a new Bitmap and disposed at once.
                ' Image.FromFile keeps the file locked while its image lives, so showing only the
                ' copy leaves the thumbnail free for sSaveImage to overwrite or sDeleteImage to
                ' remove. Backslashes are swapped for the platform's directory separator.
                Using img As Bitmap = Image.FromFile((My.Settings.ImagePath & "\thumbs\th_" & id & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar))
                    newImage = New Bitmap(img)
                End Using

                PictureBox1.Image = newImage

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path (Save, Cancel or the window's close button), so frmItemsSet is
        ' always enabled again.
        frmItemsSet.Enabled = True
    End Sub

    ''' <summary>
    ''' Flags are cleared first so a rejected earlier attempt cannot block this one, and each check
    ''' runs only when its uniqueness setting is on. Nothing is saved if either value is taken; both
    ''' messages can then appear in turn, with focus ending on the serial number box.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        BarcodeUsed = False
        SerialNumberUsed = False
        If My.Settings.ForceUniqueBarcodes Then
            sCheckForBarcode()
        End If

        If My.Settings.ForceUniqueSerial Then
            sCheckForSerial()
        End If

        If Not BarcodeUsed AndAlso Not SerialNumberUsed Then
            ' A failed update leaves the form open with the edits and the image files untouched.
            If Not sSaveItem() Then Exit Sub

            ' When the box is ticked the stored image files are deleted; otherwise sSaveImage acts
            ' only if a new image path was chosen.
            If cbxRemoveImage.Checked Then
                sDeleteImage()
            Else
                sSaveImage()
            End If

            Me.Close()
        Else
            If BarcodeUsed Then
                MsgBox("Barcode already used." & vbNewLine & vbNewLine & "Please use a different barcode.", MsgBoxStyle.OkOnly, "Barcode already used.")
                txtBarcode.Focus()
            End If

            If SerialNumberUsed Then
                MsgBox("Serial Number already used." & vbNewLine & vbNewLine & "Please use a different Serial Number.", MsgBoxStyle.OkOnly, "Serial Number already used.")
                txtSerialNumber.Focus()
            End If
        End If


    End Sub

    ''' <summary>
    ''' True once the item is updated. When the update fails, the error is shown and False is
    ''' returned, so that the form stays open with the edits.
    ''' </summary>
    Private Function sSaveItem() As Boolean

        ' Captured before the grid is refilled, which rebuilds its rows, so the edited row can be
        ' selected again afterwards.
        Dim origRow As Int32 = frmItemsSet.DataGridView1.CurrentRow.Index


        Try


            ' An empty cost box is stored as zero; assigning the Double 0.0 to Text puts "0" in
            ' the box.
            If txtItemCost.Text = "" Then
                txtItemCost.Text = 0.0
            End If

            If My.Settings.CostEnabled Then
                newCost = txtItemCost.Text
            Else
                newCost = origCost
            End If

            ' ItemUpdatePrompt decides whether check-out records get the new name, description,
            ' type name and cost. "NeverUpdate" skips this block, "AlwaysUpdate" updates without
            ' asking, and any other value asks the user. The block acts only when the item has at
            ' least one check-out record and one of the compared fields changed.
            If My.Settings.ItemUpdatePrompt <> "NeverUpdate" Then
                Dim itemHasCheckOut As Boolean = fHasCheckOutRecords(ItemID)
                Dim fieldsThatMatterChanged As Boolean = fFieldsThatMatterChanged()

                If itemHasCheckOut And fieldsThatMatterChanged Then
                    If My.Settings.ItemUpdatePrompt = "AlwaysUpdate" Then
                        ' The type name is looked up first because sUpdateCheckOutData writes
                        ' newTypeName, not the type ID.
                        sGetTypeNameFromID(cboTypes.SelectedValue)
                        sUpdateCheckOutData(ItemID)
                    Else
                        If MsgBox("This Item has check out records." & Environment.NewLine & Environment.NewLine & "Do you want to update the Check out records with the new information?", MsgBoxStyle.YesNo, "Update Check Out records for this item?") = MsgBoxResult.Yes Then
                            sGetTypeNameFromID(cboTypes.SelectedValue)
                            sUpdateCheckOutData(ItemID)
                        End If
                    End If
                End If
            End If

            Dim newQty As Int32

            ' An empty or non-numeric quantity is saved as 0, and so is a number too large for
            ' Int32, since the conversion throws and the inner Catch supplies 0.
            If txtQty.Text = "" Then
                newQty = 0
            Else
                Try
                    newQty = txtQty.Text
                Catch ex As Exception
                    newQty = 0
                End Try
            End If

            ' An item with no quantity left is flagged as checked out: 0 gives True, 3 gives
            ' False.
            CheckedOut = True

            If newQty > 0 Then
                CheckedOut = False
            End If

            ' The function returns True only after UpdateQuery has run without throwing; a later
            ' failure while refreshing the grid shows a message, but the result stays True.
            frmItemsSet.InventoryItemsTableAdapter.UpdateQuery(cboTypes.SelectedValue, txtName.Text, txtDescription.Text, txtBarcode.Text, CheckedOut, newCost, cbxPermCheckOut.Checked, newQty, txtSerialNumber.Text, txtModelNumber.Text, txtLocation.Text, ItemID)
            sSaveItem = True
            ' Refills the parent list from the database and reapplies its filter if one is active,
            ' so the grid shows the saved values.
            frmItemsSet.InventoryItemsTableAdapter.Fill(frmItemsSet.DataSet1.InventoryItems)

            If frmItemsSet.Filtered Then
                frmItemsSet.sFilterItems()
            End If

            ' If the type changed and the list shows only one type, the edited item drops out of
            ' the refilled list, so the row above its old index is selected (the first row stays).
            If cboTypes.SelectedValue <> origTypeID And frmItemsSet.cbxAllTypes.Checked = False And frmItemsSet.DataGridView1.Rows.Count > 1 And origRow > 0 Then
                frmItemsSet.DataGridView1.Rows(origRow - 1).Selected = True
                frmItemsSet.DataGridView1.CurrentCell = frmItemsSet.DataGridView1(frmItemsSet.DataGridView1.Columns.FirstVisibleColumn().Index, origRow - 1)
            Else
                ' Otherwise the edited row stays at its old index and is selected again, with the
                ' first visible column as the current cell.
                If frmItemsSet.DataGridView1.Rows.Count > 0 Then
                    frmItemsSet.DataGridView1.Rows(origRow).Selected = True
                    frmItemsSet.DataGridView1.CurrentCell = frmItemsSet.DataGridView1(frmItemsSet.DataGridView1.Columns.FirstVisibleColumn().Index, origRow)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restricts cost input to digits, one decimal point and at most two decimals. The rules apply
    ''' only when no text is selected, so a key typed over a selection is always accepted.
    ''' </summary>
    Private Sub txtItemCost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtItemCost.KeyPress
        Dim key As Int32 = Asc(e.KeyChar)
        Dim decimalLoc As Int32 = txtItemCost.Text.LastIndexOf("."c)
        Dim cursorLoc As Int32 = txtItemCost.SelectionStart

        If txtItemCost.SelectionLength = 0 Then

            If (key < 48 OrElse key > 57) Then
                If key <> 8 And key <> 46 And key <> 127 Then '46 = '.'
                    ' Not numbers 0..9, not backspace, Delete key, or . so don't do anything
                    e.Handled = True
                ElseIf key = 46 AndAlso decimalLoc <> -1 Then
                    ' A second decimal point is refused.
                    e.Handled = True
                End If
            Else
                ' A digit after the point is refused once two decimals exist: in "12.34" the point
                ' is at 2 and the length 5 exceeds 4, while "12.3" still accepts one more. Digits
                ' before the point are always accepted.
                If txtItemCost.Text.LastIndexOf("."c) <> -1 AndAlso cursorLoc > decimalLoc AndAlso txtItemCost.TextLength > txtItemCost.Text.LastIndexOf("."c) + 2 Then
                    e.Handled = True
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the item's row together with the quantity currently out. That quantity sums
    ''' QtyCheckedOut over its check-out records with no CheckedInDate; SUM yields NULL when there
    ''' are none, which becomes 0. A NULL quantity is taken as 1, and a NULL serial, model or
    ''' location as an empty string. If no row matches, the orig fields keep their previous values.
    ''' </summary>
    Private Sub sGetIDInfo(ByVal ID As Int32)
        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            conn.Open()
            Dim myCommand As New SqlCommand("Select *,(SELECT SUM(QtyCheckedOut) FROM CheckOutInfo WHERE ItemID = InventoryItems.InvItemID AND CheckedInDate IS NULL) AS QtyOut FROM InventoryItems WHERE InvItemID=@InvItemID", conn)
            myCommand.Parameters.AddWithValue("@InvItemID", ID)
            Dim myReader = myCommand.ExecuteReader
            If myReader.HasRows Then
                While myReader.Read
                    CheckedOut = myReader("CheckedOut")
                    origTypeID = myReader("InvType")

                    If Not IsDBNull(myReader("Quantity")) Then
                        origQty = myReader("Quantity")
                    Else
                        origQty = 1
                    End If

                    If Not IsDBNull(myReader("QtyOut")) Then
                        origQtyOut = myReader("QtyOut")
                    Else
                        origQtyOut = 0
                    End If

                    origName = myReader("InvItemName")
                    origDesc = myReader("InvItemDescription")
                    origBarcode = myReader("Barcode")
                    origCost = myReader("InvItemCost")
                    origPermCheckOut = myReader("PermanentCheckOut")
                    If Not IsDBNull(myReader("SerialNumber")) Then
                        origSerialNumber = myReader("SerialNumber")
                    Else
                        origSerialNumber = ""
                    End If

                    If Not IsDBNull(myReader("ModelNumber")) Then
                        origModelNumber = myReader("ModelNumber")
                    Else
                        origModelNumber = ""
                    End If


                    If Not IsDBNull(myReader("Location")) Then
                        origLocation = myReader("Location")
                    Else
                        origLocation = ""
                    End If


                End While
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the copied item details on every CheckOutInfo row of the item, whether still out or
    ''' checked in. It uses the edited name and description plus newTypeName and newCost prepared by
    ''' sSaveItem. Errors are shown here and caught, so sSaveItem still goes on to update the item.
    ''' </summary>
    Private Sub sUpdateCheckOutData(ByVal itemID As Int32)

        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open()

            Dim myCommand As New SqlCommand("UPDATE CheckOutInfo SET ChkOutInvItemName=@InvItemName, ChkOutInvItemDescription=@InvItemDescription, ChkOutInvTypeName=@InventoryTypeName, ChkOutInvItemCost=@InventoryItemCost WHERE ItemID = @ItemID", conn)

            With myCommand.Parameters
                .Add(New SqlParameter("@InvItemName", txtName.Text))
                .Add(New SqlParameter("@InvItemDescription", txtDescription.Text))
                .Add(New SqlParameter("@InventoryTypeName", newTypeName))
                .Add(New SqlParameter("@InventoryItemCost", newCost))
                .AddWithValue("@ItemID", itemID)
            End With
            myCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Stores the type's name in newTypeName; if the ID matches no row, newTypeName keeps whatever
    ''' it held before.
    ''' </summary>
    Private Sub sGetTypeNameFromID(ByVal typeID As Int32)
        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open()
            Dim myCommand As New SqlCommand("Select InvTypeName From InventoryTypes WHERE InvTypeID = @InvTypeID", conn)
            myCommand.Parameters.AddWithValue("@InvTypeID", typeID)
            Dim myReader = myCommand.ExecuteReader
            If myReader.HasRows Then
                While myReader.Read
                    newTypeName = myReader("InvTypeName")

                End While
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' True when any check-out record exists for the item, returned or not, since CheckedInDate is
    ''' not tested.
    ''' </summary>
    Private Function fHasCheckOutRecords(ByVal itemID As Int32) As Boolean
        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1

            conn.Open()

            Dim myCommand As New SqlCommand("Select ItemID From CheckOutInfo WHERE ItemID = @ItemID", conn)
            myCommand.Parameters.AddWithValue("@ItemID", itemID)
            Dim myReader = myCommand.ExecuteReader


            If myReader.HasRows Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Compares type, name, description, barcode and cost with their loaded values. Quantity,
    ''' serial, model, location and permanent check out are not compared, so changing only those
    ''' never triggers a check-out update. newCost must already be set, because cost is compared
    ''' through it rather than through the text box.
    ''' </summary>
    Private Function fFieldsThatMatterChanged()
        If cboTypes.SelectedValue <> origTypeID Or txtName.Text <> origName Or txtDescription.Text <> origDesc Or txtBarcode.Text <> origBarcode Or newCost <> origCost Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Opens frmImage as a modal dialog over this form; an error while opening it is shown rather
    ''' than thrown.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try
            FromItemsEdit = True
            frmImage.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Skips the query for an empty or unchanged barcode, so an item can be saved with its own
    ''' barcode. Otherwise, any other item with the same barcode marks it as used, the item itself
    ''' being excluded by InvItemID.
    ''' </summary>
    Private Sub sCheckForBarcode()

        If txtBarcode.Text = "" Or txtBarcode.Text = origBarcode Then
            BarcodeUsed = False
            Exit Sub
        End If

        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1

            conn.Open()

            Dim myCommand As New SqlCommand("Select * FROM InventoryItems WHERE Barcode=@Barcode and InvItemID <> @InvItemID", conn)
            myCommand.Parameters.AddWithValue("@Barcode", txtBarcode.Text)
            myCommand.Parameters.AddWithValue("@InvItemID", ItemID)
            Dim myReader = myCommand.ExecuteReader

            If myReader.HasRows Then
                BarcodeUsed = True
            Else
                BarcodeUsed = False
            End If


        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as sCheckForBarcode, applied to the serial number.
    ''' </summary>
    Private Sub sCheckForSerial()
        If txtSerialNumber.Text = "" Or txtSerialNumber.Text = origSerialNumber Then
            SerialNumberUsed = False
            Exit Sub
        End If

        Dim conn As New SqlConnection

        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1

            conn.Open()

            Dim myCommand As New SqlCommand("Select * FROM InventoryItems WHERE SerialNumber=@SerialNumber and InvItemID <> @InvItemID", conn)
            myCommand.Parameters.AddWithValue("@SerialNumber", txtSerialNumber.Text)
            myCommand.Parameters.AddWithValue("@InvItemID", ItemID)
            Dim myReader = myCommand.ExecuteReader

            If myReader.HasRows Then
                SerialNumberUsed = True
            Else
                SerialNumberUsed = False
            End If


        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the chosen image twice, overwriting earlier files: as &lt;ItemID&gt;.jpg in
    ''' ImagePath, scaled so its longer side is at most 800 px, and as thumbs\th_&lt;ItemID&gt;.jpg,
    ''' at most 200 px. Does nothing when no image was chosen, and only warns when ImagePath is
    ''' unset or missing.
    ''' </summary>
    Private Sub sSaveImage()
        Try


            If txtImagePath.Text <> "" Then
                Try
                    If My.Settings.ImagePath <> "" Then
                        If System.IO.Directory.Exists(My.Settings.ImagePath) Then
                            ' The displayed thumbnail is cleared before the files are rewritten.
                            PictureBox1.Image = Nothing
                            Dim imagesFolder As String = My.Settings.ImagePath
                            Dim thumbsFolder As String = My.Settings.ImagePath & "\thumbs"

                            If Not Directory.Exists(imagesFolder) Then
                                System.IO.Directory.CreateDirectory(imagesFolder)
                            End If

                            If Not Directory.Exists(thumbsFolder) Then
                                System.IO.Directory.CreateDirectory(thumbsFolder)
                            End If
                            ' The source stays open through img until it is disposed after both
                            ' outputs are saved.
                            Dim img As New Bitmap(txtImagePath.Text)
                            'Resize the image from user's choice of no more than 800 pixels wide

                            '  Check size and determine whether to resize it
                            Dim strImageWidth As Integer = img.Width
                            Dim strImageHeight As Integer = img.Height

                            Dim newHeight As Integer
                            Dim newWidth As Integer

                            Dim newHeightTH As Integer
                            Dim newWidthTH As Integer

                            Dim scale As Decimal

                            ' The longer side sets the scale: a 1600 x 1200 image gets scale 0.75,
                            ' so 800 x 600 and a 200 x 150 thumbnail; a 600 x 1000 portrait gets
                            ' 0.6, so 480 x 800 and 120 x 200. A square image takes the portrait
                            ' branch with scale 1, and an image already within a limit keeps its
                            ' size for that output.
                            If strImageWidth > strImageHeight Then
                                scale = strImageHeight / strImageWidth

                                If strImageWidth > 800 Then
                                    newWidth = 800
                                    newHeight = newWidth * scale
                                Else
                                    newWidth = strImageWidth
                                    newHeight = strImageHeight
                                End If

                                If strImageWidth > 200 Then
                                    newWidthTH = 200
                                    newHeightTH = newWidthTH * scale
                                Else
                                    newWidthTH = strImageWidth
                                    newHeightTH = strImageHeight
                                End If

                            Else
                                scale = strImageWidth / strImageHeight

                                If strImageHeight > 800 Then
                                    newHeight = 800
                                    newWidth = newHeight * scale
                                Else
                                    newWidth = strImageWidth
                                    newHeight = strImageHeight
                                End If

                                If strImageHeight > 200 Then
                                    newHeightTH = 200
                                    newWidthTH = newHeightTH * scale
                                Else
                                    newWidthTH = strImageWidth
                                    newHeightTH = strImageHeight
                                End If

                            End If

                            Dim newerWidth As Int32 = Val(newWidth)    ' newWidth
                            Dim newerHeight As Int32 = Val(newHeight)   ' newHeight

                            Dim newerWidthTH As Int32 = Val(newWidthTH)
                            Dim newerHeightTH As Int32 = Val(newHeightTH)

                            Dim imgResized As New Bitmap(newerWidth, newerHeight)
                            Dim imgThumb As New Bitmap(newerWidthTH, newerHeightTH)

                            ' Both outputs are drawn from the original image, not from the resized
                            ' one, with bicubic interpolation over the whole source rectangle.
                            Dim imgGraphic As Graphics = Graphics.FromImage(imgResized)
                            imgGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            imgGraphic.DrawImage(img, New Rectangle(0, 0, newerWidth, newerHeight), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                            imgGraphic.Dispose()

                            ' Saved as JPEG whatever the source format, so a png or gif source
                            ' still becomes a .jpg file.
                            imgResized.Save((imagesFolder & "\" & ItemID & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

                            Dim imgGraphicTH As Graphics = Graphics.FromImage(imgThumb)
                            imgGraphicTH.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            imgGraphicTH.DrawImage(img, New Rectangle(0, 0, newerWidthTH, newerHeightTH), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                            imgGraphicTH.Dispose()

                            imgThumb.Save((thumbsFolder & "\" & "th_" & ItemID & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

                            img.Dispose()
                            imgResized.Dispose()
                            imgThumb.Dispose()

                        Else
                            MsgBox("Image Path could not be found - please check path in Options before saving images.")

                        End If

                    Else
                        MsgBox("Image Path not set - please check path in Options before saving images.")
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try
            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the full-size image and its thumbnail when present; a missing file is simply
    ''' skipped.
    ''' </summary>
    Private Sub sDeleteImage()
        Dim curFile As String = My.Settings.ImagePath & "\" & ItemID & ".jpg"
        Dim curTHFile As String = My.Settings.ImagePath & "\thumbs\" & "th_" & ItemID & ".jpg"

        Try
            If System.IO.File.Exists(curFile) Then
                System.IO.File.Delete(curFile)
            End If

            If System.IO.File.Exists(curTHFile) Then
                System.IO.File.Delete(curTHFile)
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only records the chosen path; the file itself is read when the item is saved.
    ''' </summary>
    Private Sub btnBrowseImage_Click(sender As Object, e As EventArgs) Handles btnBrowseImage.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = "Attach an image"
        openFileDialog1.Filter = "image (jpg, jpeg, png, bmp, gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            txtImagePath.Text = openFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Ticking removal disables choosing a new image, and btnSave_Click then deletes the stored
    ''' files instead of saving one.
    ''' </summary>
    Private Sub cbxRemoveImage_CheckedChanged(sender As Object, e As EventArgs) Handles cbxRemoveImage.CheckedChanged
        If cbxRemoveImage.Checked Then
            txtImagePath.Enabled = False
            btnBrowseImage.Enabled = False
        Else
            txtImagePath.Enabled = True
            btnBrowseImage.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits and backspace only; every other typed key, including '-' and '.', is dropped,
    ''' so typed quantities are whole and non-negative.
    ''' </summary>
    Private Sub txtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQty.KeyPress
        If Not "1234567890".Contains(CStr(e.KeyChar)) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub
End Class
