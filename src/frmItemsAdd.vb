' Runs the dialog for adding one inventory item. It lays out the form from user settings and, for
' an unregistered copy, enforces an item limit. When the user saves, it optionally checks the
' database for duplicate barcodes and serial numbers, inserts the row, then writes a resized copy
' and a thumbnail of any chosen image. The checks fill shared flags that the save buttons read
' right away, and the insert stores the new row's ID, which the image step uses for its file
' names. So each save path must run the checks, then sSaveItem, then sSaveImage, in that order.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Management

Public Class frmItemsAdd

    ''' <summary>
    ''' Tracks whether the current entries have been stored. Every field's TextChanged handler sets
    ''' it back to False, and the save paths set it to True. btnCancel reads it to decide whether to
    ''' offer saving before the form closes.
    ''' </summary>
    Public SettingsSaved As Boolean = False
    ''' <summary>
    ''' Set by sCheckForBarcode and read by each save path just after the check runs. An empty
    ''' barcode counts as unused.
    ''' </summary>
    Dim BarcodeUsed As Boolean = False
    ''' <summary>
    ''' Set by sCheckForSerialNumber. An empty serial number counts as unused.
    ''' </summary>
    Dim SerialNumberUsed As Boolean = False
    ''' <summary>
    ''' The ID returned by the last successful insert. sSaveImage builds both image file names from
    ''' it, so it is only meaningful after sSaveItem has returned True.
    ''' </summary>
    Dim InsertedID As Integer = 0
    ''' <summary>
    ''' Set to True at the end of Load and cleared by the first Activated event. This keeps field
    ''' clearing to one pass per load.
    ''' </summary>
    Dim isLoading As Boolean
    Dim SelectedID As Integer = frmItemsSet.cboTypes.SelectedValue

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A False result means the unregistered item limit was hit, and in that case the form has
        ' already been closed.
        If fAllowItemAddDemo() Then
            ' Clears the previous serial result first. When serial uniqueness is not enforced, a
            ' stale True from an earlier check could otherwise block this save.
            SerialNumberUsed = False
            If My.Settings.ForceUniqueBarcodes Then
                sCheckForBarcode()
            End If

            If My.Settings.ForceUniqueSerial Then
                sCheckForSerialNumber()
            End If

            If BarcodeUsed = False AndAlso SerialNumberUsed = False Then   'barcode and serial number both unique
                ' When the insert fails, sSaveItem has already shown the error. Returning here
                ' keeps the dialog open with the user's entries intact and writes no image under a
                ' stale InsertedID.
                If Not sSaveItem() Then Exit Sub
                ' This must come after sSaveItem, because the image files are named from the
                ' InsertedID it just set.
                sSaveImage()
                ' Also done by Me_FormClosing. Setting it here re-enables the list form before
                ' Close runs.
                frmItemsSet.Enabled = True
                Me.Close()
                SettingsSaved = True
            Else
                ' Both checks can fail together. In that case each message is shown in turn, and
                ' focus ends on the serial number box.
                If BarcodeUsed Then     'barcode used before
                    MsgBox("Barcode already used." & vbNewLine & vbNewLine & "Please use a different barcode.", MsgBoxStyle.OkOnly, "Barcode already used.")
                    txtBarcode.Focus()
                End If
                If SerialNumberUsed Then    'serial number used before
                    MsgBox("Serial Number already used." & vbNewLine & vbNewLine & "Please use a different Serial Number.", MsgBoxStyle.OkOnly, "Serial Number already used.")
                    txtSerialNumber.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub btnSaveAddAnother_Click(sender As Object, e As EventArgs) Handles btnSaveAddAnother.Click
        If fAllowItemAddDemo() Then
            If My.Settings.ForceUniqueBarcodes Then
                sCheckForBarcode()
            End If
            If My.Settings.ForceUniqueSerial Then
                sCheckForSerialNumber()
            End If
            ' Unlike btnSave_Click, SerialNumberUsed is not cleared first here. The result of the
            ' last serial check remains in force when ForceUniqueSerial is off.
            If BarcodeUsed = False AndAlso SerialNumberUsed = False Then   'barcode and serial number both unique
                If Not sSaveItem() Then Exit Sub
                sSaveImage()

                ' Clears the per-item fields for a fresh entry. The type selection and txtQty keep
                ' their values, so several items of one type and quantity can be entered in a row.
                txtName.Text = ""
                txtDescription.Text = ""
                txtBarcode.Text = ""
                txtSerialNumber.Text = ""
                txtModelNumber.Text = ""
                txtLocation.Text = ""
                cbxPermCheckOut.Checked = False
                txtItemCost.Text = "0.00"
                txtImagePath.Text = ""
                ' Set after the clearing, because each cleared box raises TextChanged, whose
                ' handler sets SettingsSaved back to False.
                SettingsSaved = True
                txtName.Focus()
            Else
                If BarcodeUsed Then     'barcode used before
                    MsgBox("Barcode already used." & vbNewLine & vbNewLine & "Please use a different barcode.", MsgBoxStyle.OkOnly, "Barcode already used.")
                    txtBarcode.Focus()
                End If
                If SerialNumberUsed Then    'serial number used before
                    MsgBox("Serial Number already used." & vbNewLine & vbNewLine & "Please use a different Serial Number.", MsgBoxStyle.OkOnly, "Serial Number already used.")
                    txtSerialNumber.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at once for a registered copy. Otherwise it counts every row in InventoryItems
    ''' and refuses once there are 10 or more. For example, with 9 rows the add goes ahead and makes
    ''' 10, and the next attempt is refused.
    ''' </summary>
    Private Function fAllowItemAddDemo() As Boolean

        If Not frmMain.Registered Then
            Dim ItemCount As Integer = 0
            Dim cn As New SqlClient.SqlConnection
            Try
                ' The connection string from settings is extended so this connection allows
                ' multiple active result sets.
                cn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
                cn.Open()

                Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("Select COUNT(InvItemID) AS CountedItems FROM InventoryItems", cn)
                Dim sdr = command.ExecuteReader()

                ' COUNT returns exactly one row, so the loop reads one value.
                If sdr.HasRows Then
                    Do While sdr.Read()
                        ItemCount = sdr("CountedItems")
                    Loop
                End If
            Catch ex As Exception

            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
            If ItemCount >= 10 Then
                MsgBox("Unregistered version has 10 item limit." & vbNewLine & vbNewLine & "To add unlimited items, please register this product.", MsgBoxStyle.OkOnly, "Maximum items reached.")
                ' Closes this dialog before returning False, so none of the callers continue with
                ' the save. Me_FormClosing then re-enables the list form.
                Close()
                Return False
            End If
        End If

        Return True

    End Function

    Private Sub btnSaveAddSimilar_Click(sender As Object, e As EventArgs) Handles btnSaveAddSimilar.Click
        If fAllowItemAddDemo() Then
            If My.Settings.ForceUniqueBarcodes Then
                sCheckForBarcode()
            End If

            If My.Settings.ForceUniqueSerial Then
                sCheckForSerialNumber()
            End If

            ' The checks here use the same flags as the other save buttons. A True left over from
            ' a previous attempt is only replaced when the matching check runs.
            If BarcodeUsed = False AndAlso SerialNumberUsed = False Then   'barcode and serial number both unique
                If Not sSaveItem() Then Exit Sub
                sSaveImage()

                ' Each of these assignments leaves the value as it is. After the save every field
                ' keeps its content, including the serial number, model number, location and
                ' quantity, so only the differences need typing. When ForceUniqueBarcodes is on,
                ' the next save is refused until the barcode is changed.
                cboTypes.SelectedIndex = cboTypes.SelectedIndex
                txtName.Text = txtName.Text
                txtDescription.Text = txtDescription.Text
                txtBarcode.Text = txtBarcode.Text
                cbxPermCheckOut.Checked = cbxPermCheckOut.Checked
                txtItemCost.Text = txtItemCost.Text
                txtImagePath.Text = txtImagePath.Text
                ' Marks the just-stored entry as saved, so Cancel will not offer to save a
                ' duplicate unless a field is edited afterwards.
                SettingsSaved = True
                txtName.Focus()
            Else
                If BarcodeUsed Then     'barcode used before
                    MsgBox("Barcode already used." & vbNewLine & vbNewLine & "Please use a different barcode.", MsgBoxStyle.OkOnly, "Barcode already used.")
                    txtBarcode.Focus()
                End If
                If SerialNumberUsed Then    'serial number used before
                    MsgBox("Serial Number already used." & vbNewLine & vbNewLine & "Please use a different Serial Number.", MsgBoxStyle.OkOnly, "Serial Number already used.")
                    txtSerialNumber.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' True once the item is inserted. When the insert fails, the error is shown and False is
    ''' returned, so that the callers save no image and keep the dialog open.
    ''' </summary>
    Private Function sSaveItem() As Boolean

        ' Stays 0 when cost entry is disabled, so the row is stored with a zero cost.
        Dim ItemCost As Decimal
        Dim PermCheckout As Boolean
        Dim Qty As Integer

        Try
            ' Assigning the number 0.0 sets the text to its string form. This keeps the conversion
            ' below from failing on an empty box.
            If txtItemCost.Text = "" Then txtItemCost.Text = 0.0
            If My.Settings.CostEnabled Then
                ' Implicit conversion from the text. A value that cannot be parsed throws, which
                ' lands in the Catch, so the function returns False and nothing is inserted.
                ItemCost = txtItemCost.Text
            End If
            If My.Settings.PermCheckoutEnabled Then
                PermCheckout = cbxPermCheckOut.Checked
            Else
                PermCheckout = False
            End If
            ' An empty quantity is stored as 1. Non-digit keys are blocked by txtQty_KeyPress, so
            ' any other content is digits.
            If txtQty.Text = "" Then
                Qty = 1
            Else
                Qty = txtQty.Text
            End If

            ' The insert goes through the list form's table adapter, and the new row's ID is kept
            ' for sSaveImage. IsCheckedOut-style flag positions aside, the fifth argument is
            ' always False here.
            InsertedID = frmItemsSet.InventoryItemsTableAdapter.InsertReturnID(cboTypes.SelectedValue, txtName.Text, txtDescription.Text, txtBarcode.Text, False, ItemCost, PermCheckout, Qty, txtSerialNumber.Text, txtModelNumber.Text, txtLocation.Text)
            ' Setting the function name sets the return value. It is set right after the insert,
            ' so an exception in the refresh below shows a message but still returns True.
            sSaveItem = True
            ' Reloads the list form's items table and reapplies its filter, so the new item
            ' appears there at once.
            Call frmItemsSet.InventoryItemsTableAdapter.Fill(frmItemsSet.DataSet1.InventoryItems)

            frmItemsSet.sFilterItems()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub sCheckForBarcode11()
        If txtBarcode.Text = "" Then
            BarcodeUsed = False
            Exit Sub
        End If
        If CType(DataSet1.InventoryItems.Compute("COUNT(InvItemID)", "Barcode = '" & txtBarcode.Text.Replace("'", "''") & "'"), Integer) > 0 Then
            BarcodeUsed = True
        Else
            BarcodeUsed = False
        End If
    End Sub

    Private Sub sCheckForSerialNumber11()
        If txtSerialNumber.Text = "" Then
            SerialNumberUsed = False
            Exit Sub
        End If
        If CType(DataSet1.InventoryItems.Compute("COUNT(InvItemID)", "SerialNumber = '" & txtSerialNumber.Text.Replace("'", "''") & "'"), Integer) > 0 Then
            SerialNumberUsed = True
        Else
            SerialNumberUsed = False
        End If
    End Sub

    ''' <summary>
    ''' Asks the database, not the local dataset, whether any row already has this barcode, matching
    ''' it through a parameter. On a connection or query error the Catch leaves BarcodeUsed at its
    ''' previous value.
    ''' </summary>
    Private Sub sCheckForBarcode()
        If txtBarcode.Text = "" Then
            BarcodeUsed = False
            Exit Sub
        End If

        Dim cn As New SqlClient.SqlConnection
        Try
            cn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            cn.Open()

            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("Select * FROM InventoryItems WHERE Barcode=@Barcode", cn)
            command.Parameters.AddWithValue("@Barcode", txtBarcode.Text)
            Dim sdr = command.ExecuteReader()

            If sdr.HasRows Then
                BarcodeUsed = True
            Else
                BarcodeUsed = False
            End If
            ' Leaving from inside Try still runs Finally, so the connection is closed on this path
            ' as well.
            Exit Sub

        Catch ex As Exception

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Has the same structure as sCheckForBarcode, but for the SerialNumber column and the
    ''' SerialNumberUsed flag.
    ''' </summary>
    Private Sub sCheckForSerialNumber()
        If txtSerialNumber.Text = "" Then
            SerialNumberUsed = False
            Exit Sub
        End If

        Dim cn As New SqlClient.SqlConnection
        Try
            cn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            cn.Open()

            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("Select * FROM InventoryItems WHERE SerialNumber=@SerialNumber", cn)
            command.Parameters.AddWithValue("@SerialNumber", txtSerialNumber.Text)
            Dim sdr = command.ExecuteReader()

            If sdr.HasRows Then
                SerialNumberUsed = True
            Else
                SerialNumberUsed = False
            End If
            Exit Sub

        Catch ex As Exception

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Offers to save only when a name has been entered and the current entries are unsaved.
        ' With an empty name the dialog simply closes, even if other fields hold text.
        If txtName.Text <> "" And Not (SettingsSaved) Then      'only ask to save item if not saved... items that are saved will not be cleared, so can file access
            Dim msg As DialogResult = MsgBox("Inventory item has not been saved." & Environment.NewLine & Environment.NewLine & "Save now?", MsgBoxStyle.YesNoCancel, "Item not saved")
            ' Yes runs the same checks and save steps as btnSave_Click. No closes without saving.
            ' Cancel matches neither branch, so the dialog stays open.
            If msg = DialogResult.Yes Then
                If My.Settings.ForceUniqueBarcodes Then
                    sCheckForBarcode()
                End If
                If My.Settings.ForceUniqueSerial Then
                    sCheckForSerialNumber()
                End If
                If BarcodeUsed = False AndAlso SerialNumberUsed = False Then
                    If Not sSaveItem() Then Exit Sub
                    sSaveImage()
                    frmItemsSet.Enabled = True
                    ' Re-enables the list form's edit and delete buttons, since the list now holds
                    ' at least the item just stored.
                    frmItemsSet.btnEditSelected.Enabled = True
                    frmItemsSet.btnDeleteSelected.Enabled = True
                    Me.Close()
                    SettingsSaved = True
                Else
                    If BarcodeUsed Then MsgBox("Barcode already used." & vbNewLine & vbNewLine & "Please use a different barcode.", MsgBoxStyle.OkOnly, "Barcode already used.")
                    If SerialNumberUsed Then MsgBox("Serial Number already used." & vbNewLine & vbNewLine & "Please use a different Serial Number.", MsgBoxStyle.OkOnly, "Serial Number already used.")
                End If
            ElseIf msg = DialogResult.No Then
                frmItemsSet.Enabled = True
                Me.Close()
            End If
        Else    'nothing entered so just close form
            frmItemsSet.Enabled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs however the form closes, including through Close() in fAllowItemAddDemo. This makes
    ''' sure the list form is never left disabled.
    ''' </summary>
    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmItemsSet.Enabled = True
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        SettingsSaved = False
    End Sub

    ''' <summary>
    ''' Shares one handler across several boxes, so any change in them marks the entries unsaved.
    ''' The permanent-checkout box and the image path are not wired to any such handler, so changing
    ''' only those leaves SettingsSaved as it was.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, txtSerialNumber.TextChanged, txtModelNumber.TextChanged, txtLocation.TextChanged, txtItemCost.TextChanged, txtQty.TextChanged
        SettingsSaved = False
    End Sub

    Private Sub cboTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypes.SelectedIndexChanged
        SettingsSaved = False
    End Sub

    Private Sub txtBarcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged
        SettingsSaved = False
    End Sub

    Private Sub txtCheckOutTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SettingsSaved = False
    End Sub

    Private Sub frmItemsAdd_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Fills this form's own copy of the types and items tables. The types table feeds
            ' cboTypes.
            Call Me.InventoryTypesTableAdapter.Fill(Me.DataSet1.InventoryTypes)
            Call Me.InventoryItemsTableAdapter.Fill(Me.DataSet1.InventoryItems)

            ' Starts with the same type that is selected in the list form.
            cboTypes.SelectedValue = frmItemsSet.cboTypes.SelectedValue

            ' The fields themselves are cleared in the Activated handler, which runs after Load,
            ' when the form is first shown.
            isLoading = True
            lblCost.Text = "Cost: " & My.Settings.CurrencySymbol
            ' Called after lblCost gets its text, because sMoveItems positions the label using its
            ' current width.
            sMoveItems()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmItemsAdd_Activated(sender As Object, e As EventArgs) Handles Me.Activated       'set focus to first textbox on screen
        ' Activated fires every time the form regains focus, for example after the image browse
        ' dialog closes. The flag limits the clearing to the first activation, so entries typed
        ' before browsing survive.
        If isLoading Then
            txtName.Text = ""
            txtDescription.Text = ""
            txtBarcode.Text = ""
            txtSerialNumber.Text = ""
            txtModelNumber.Text = ""
            txtLocation.Text = ""
            cbxPermCheckOut.Checked = False
            txtItemCost.Text = "0.00"
            txtImagePath.Text = ""
            txtQty.Text = "1"

            txtName.Focus()
            isLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Puts every movable control back at its base position, then handles one optional field at a
    ''' time in a fixed order. A disabled field is either greyed out in place, or, when
    ''' HideDisabledFields is on, hidden. In that case the controls below it move up by VertMove and
    ''' the form shrinks by the same amount. Each block shifts only the controls listed below its
    ''' own field, so the order of the blocks matters.
    ''' </summary>
    Private Sub sMoveItems()
        'move items up if items are not enabled on add items

        cbxPermCheckOut.Location = New Point(5, 194)
        ' Right-aligns the cost label, whose text length depends on the currency symbol. A width
        ' of 43 gives x 74. A width of 53 gives x 64. Either way the right edge stays at 117, just
        ' left of txtItemCost at 123.
        Dim Differential As Integer = 74 - (lblCost.Width - 43)
        lblCost.Location = New Point(Differential, 220)
        txtItemCost.Location = New Point(123, 217)
        lblQty.Location = New Point(68, 246)
        txtQty.Location = New Point(123, 243)
        pnlImage.Location = New Point(0, 268)       'pnlImage is 44 pixels high
        pnlButtons.Location = New Point(0, 315)       'pnlButtons is 57 pixels high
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

        ' The base height for the full layout. Each hidden row takes 23 off it, and the hidden
        ' image panel takes 50. With the barcode and location both hidden, the form ends at 356.
        Height = 402
        Dim VertMove As Integer = 0
        If My.Settings.SerialNumbersEnabled Then
            txtSerialNumber.Enabled = True
            lblSerialNumber.Enabled = True
            txtSerialNumber.Visible = True
            lblSerialNumber.Visible = True
        Else
            ' Serial number and model number share one row. When the model number is also
            ' disabled, the whole row collapses by 23. Otherwise the model number takes over the
            ' row at the serial number's place, and its width of 329 ends at 452, the same right
            ' edge as the two-field layout (331 + 121).
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                If Not My.Settings.ModelNumberEnabled Then
                    VertMove = 23
                Else
                    VertMove = 0
                    lblModelNumber.Location = New Point(38, 119)
                    txtModelNumber.Location = New Point(123, 116)
                    txtModelNumber.Width = 329
                End If
                txtSerialNumber.Visible = False
                lblSerialNumber.Visible = False

                lblBarcode.Location = New Point(lblBarcode.Location.X, lblBarcode.Location.Y - VertMove)
                txtBarcode.Location = New Point(txtBarcode.Location.X, txtBarcode.Location.Y - VertMove)

                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - VertMove)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - VertMove)

                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - VertMove)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - VertMove)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - VertMove)
                lblQty.Location = New Point(71, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(126, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove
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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' VertMove is 0 in both branches, so this block shifts nothing. When serial
                ' numbers are also disabled, the shared row has already been collapsed by the
                ' block above, and it must not be collapsed a second time. Otherwise the serial
                ' number box is widened to 329 to fill the row.
                If Not My.Settings.SerialNumbersEnabled Then
                    VertMove = 0
                Else
                    VertMove = 0
                    lblModelNumber.Location = New Point(38, 119)
                    txtModelNumber.Location = New Point(123, 116)
                    txtSerialNumber.Width = 329
                End If
                txtModelNumber.Visible = False
                lblModelNumber.Visible = False

                lblBarcode.Location = New Point(lblBarcode.Location.X, lblBarcode.Location.Y - VertMove)
                txtBarcode.Location = New Point(txtBarcode.Location.X, txtBarcode.Location.Y - VertMove)

                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - VertMove)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - VertMove)

                cbxPermCheckOut.Location = New Point(cbxPermCheckOut.Location.X, cbxPermCheckOut.Location.Y - VertMove)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - VertMove)
                txtItemCost.Location = New Point(txtItemCost.Location.X, txtItemCost.Location.Y - VertMove)
                lblQty.Location = New Point(lblQty.Location.X, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(txtQty.Location.X, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove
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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' Everything below the barcode row, from the location down to the buttons, moves
                ' up by one row.
                VertMove = 23

                txtBarcode.Visible = False
                lblBarcode.Visible = False

                lblLocation.Location = New Point(lblLocation.Location.X, lblLocation.Location.Y - VertMove)
                txtLocation.Location = New Point(txtLocation.Location.X, txtLocation.Location.Y - VertMove)

                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - VertMove)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - VertMove)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - VertMove)
                lblQty.Location = New Point(71, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(126, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' The location row is the last before the permanent-checkout box, so only the
                ' controls from that box down move.
                VertMove = 23

                txtLocation.Visible = False
                lblLocation.Visible = False

                cbxPermCheckOut.Location = New Point(8, cbxPermCheckOut.Location.Y - VertMove)
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - VertMove)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - VertMove)
                lblQty.Location = New Point(71, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(126, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' Hiding the checkbox moves the cost and quantity rows, the image panel and the
                ' buttons up by one row.
                VertMove = 23
                cbxPermCheckOut.Visible = False
                lblCost.Location = New Point(lblCost.Location.X, lblCost.Location.Y - VertMove)
                txtItemCost.Location = New Point(126, txtItemCost.Location.Y - VertMove)
                lblQty.Location = New Point(71, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(126, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' Only the quantity row, the image panel and the buttons sit below the cost row,
                ' so only they move.
                VertMove = 23

                txtItemCost.Visible = False
                lblCost.Visible = False

                lblQty.Location = New Point(71, lblQty.Location.Y - VertMove)
                txtQty.Location = New Point(126, txtQty.Location.Y - VertMove)
                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

            Else
                txtItemCost.Visible = True
                lblCost.Visible = True
            End If
            txtItemCost.Enabled = False
            lblCost.Enabled = False
        End If

        If My.Settings.QuantityEnabled Then
            txtQty.Enabled = True
            lblQty.Enabled = True
            txtQty.Visible = True
            lblQty.Visible = True
        Else
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' Only the image panel and the buttons sit below the quantity row.
                VertMove = 23

                txtQty.Visible = False
                lblQty.Visible = False

                pnlImage.Location = New Point(0, pnlImage.Location.Y - VertMove)
                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

            Else
                txtQty.Visible = True
                lblQty.Visible = True
            End If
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
            If My.Settings.HideDisabledFields Then          'move the items up if field disabled
                ' The image panel takes 50 pixels of form height, so removing it moves the buttons
                ' up by 50 and shrinks the form by the same amount.
                VertMove = 50

                pnlImage.Visible = False

                pnlButtons.Location = New Point(0, pnlButtons.Location.Y - VertMove)
                Height = Height - VertMove

            Else
                pnlImage.Visible = True
            End If
            pnlImage.Enabled = False
            txtImagePath.Enabled = False
            btnBrowseImage.Enabled = False
            lblImage.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Without a selection, only digits, backspace (8), '.' (46) while there is none yet and 127
    ''' pass. Once two digits follow the last '.', further keys typed right of it are rejected:
    ''' "12.34" has length 5 &gt; 2 + 2.
    ''' </summary>
    Private Sub txtItemCost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtItemCost.KeyPress
        ' Character codes 48 to 57 are the digits '0' to '9', and 46 is '.'.
        Dim ch As Integer = Asc(e.KeyChar)
        Dim iDecimalPos As Integer = txtItemCost.Text.LastIndexOf("."c)
        Dim iSelStart As Integer = txtItemCost.SelectionStart

        ' When text is selected, no key is filtered, so typing over a selection is accepted as it
        ' is.
        If txtItemCost.SelectionLength = 0 Then
            If ch < 48 OrElse ch > 57 Then
                Select Case ch
                    Case 8, 46, 127
                        If ch = 46 AndAlso iDecimalPos <> -1 Then e.Handled = True
                    Case Else
                        e.Handled = True
                End Select
            ElseIf txtItemCost.Text.LastIndexOf("."c) <> -1 Then
                'Decimal point is present, so we need check if there are already 2 digits present
                If iSelStart > iDecimalPos Then
                    If txtItemCost.TextLength > txtItemCost.Text.LastIndexOf("."c) + 2 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Only digits and backspace can be typed. An empty box is still possible, and sSaveItem
        ' stores it as a quantity of 1.
        If Not ("1234567890").Contains(e.KeyChar) AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnBrowseImage_Click(sender As Object, e As EventArgs) Handles btnBrowseImage.Click
        Dim browseFile As New OpenFileDialog
        browseFile.Title = "Attach an image"
        browseFile.Filter = "image (jpg, jpeg, png, bmp, gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"

        If browseFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the path is stored here. The file is read later, when sSaveImage runs after a
            ' successful insert.
            txtImagePath.Text = browseFile.FileName
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without an image path. Otherwise it needs ImagePath to be set and to exist,
    ''' creates the thumbs subfolder if needed, then writes a display copy and a thumbnail, both as
    ''' JPEG. Any failure shows its message, but the item row already inserted stays.
    ''' </summary>
    Private Sub sSaveImage()
        Try
            If txtImagePath.Text = "" Then Exit Sub

            If My.Settings.ImagePath = "" Then
                MsgBox("Image Path not set - please check path in Options before saving images.")
                Exit Sub
            End If

            If Not Directory.Exists(My.Settings.ImagePath) Then
                MsgBox("Image Path could not be found - please check path in Options before saving images.")
                Exit Sub
            End If

            Dim filepath As String = My.Settings.ImagePath
            ' Thumbnails go to a "thumbs" folder inside the image folder.
            Dim filepaththumbs As String = My.Settings.ImagePath & "\thumbs"

            If Not Directory.Exists(filepath) Then
                Directory.CreateDirectory(filepath)
            End If
            If Not Directory.Exists(filepaththumbs) Then
                Directory.CreateDirectory(filepaththumbs)
            End If

            Dim NewImage As Drawing.Bitmap = New Drawing.Bitmap(txtImagePath.Text)


            'RESIZE ORIGINAL IMAGE FOR DISPLAY
            Dim ResizeWidth As Integer
            Dim ResizeHeight As Integer
            Dim ResizeWidthThumb As Integer
            Dim ResizeHeightThumb As Integer

            Dim ScaleValue As Decimal
            Dim OrigWidth As Integer = NewImage.Width()
            Dim OrigHeight As Integer = NewImage.Height()

            ' Fits the longer side, keeping the aspect ratio: at most 800 for the display copy and
            ' 200 for the thumbnail. A 1600x1200 image has a scale of 0.75, which gives 800x600
            ' and a 200x150 thumbnail. A 600x900 image gives 533x800 and a 133x200 thumbnail.
            ' Images within the limit keep their own size.
            If OrigWidth > OrigHeight Then
                ScaleValue = OrigHeight / OrigWidth

                If OrigWidth > 800 Then
                    ResizeWidth = 800
                    ResizeHeight = ResizeWidth * ScaleValue
                Else
                    ResizeWidth = OrigWidth
                    ResizeHeight = OrigHeight
                End If

                If OrigWidth > 200 Then
                    ResizeWidthThumb = 200
                    ResizeHeightThumb = ResizeWidthThumb * ScaleValue
                Else
                    ResizeWidthThumb = OrigWidth
                    ResizeHeightThumb = OrigHeight
                End If
            Else
                ' Square images take this branch with a scale of 1, so for example 1000x1000
                ' becomes 800x800.
                ScaleValue = OrigWidth / OrigHeight

                If OrigHeight > 800 Then
                    ResizeHeight = 800
                    ResizeWidth = ResizeHeight * ScaleValue
                Else
                    ResizeWidth = OrigWidth
                    ResizeHeight = OrigHeight
                End If

                If OrigHeight > 200 Then
                    ResizeHeightThumb = 200
                    ResizeWidthThumb = ResizeHeightThumb * ScaleValue
                Else
                    ResizeWidthThumb = OrigWidth
                    ResizeHeightThumb = OrigHeight
                End If
            End If


            Dim RszImage As Integer = Val(ResizeWidth)
            Dim RszImageHt As Integer = Val(ResizeHeight)

            Dim RszImageThumb As Integer = Val(ResizeWidthThumb)
            Dim RszImageHtThumb As Integer = Val(ResizeHeightThumb)

            Dim ResizedImage As Bitmap = New Bitmap(RszImage, RszImageHt)
            Dim ResizedImageThumb As Bitmap = New Bitmap(RszImageThumb, RszImageHtThumb)

            Dim g As Graphics = Graphics.FromImage(ResizedImage)

            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            'draw and save the image to hd
            g.DrawImage(NewImage, New Rectangle(0, 0, RszImage, RszImageHt), New Rectangle(0, 0, NewImage.Width, NewImage.Height), GraphicsUnit.Pixel)
            g.Dispose()

            ' The display copy is saved as "<InsertedID>.jpg" in the image folder, whatever the
            ' source format was. Backslashes are swapped for the platform's directory separator.
            ResizedImage.Save((filepath & "\" & InsertedID & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Jpeg)

            Dim gThumbs As Graphics = Graphics.FromImage(ResizedImageThumb)

            gThumbs.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            'draw and save the thumbnail image to hd
            gThumbs.DrawImage(NewImage, New Rectangle(0, 0, RszImageThumb, RszImageHtThumb), New Rectangle(0, 0, NewImage.Width, NewImage.Height), GraphicsUnit.Pixel)
            gThumbs.Dispose()

            ' The thumbnail is saved as "th_<InsertedID>.jpg" in the thumbs folder.
            ResizedImageThumb.Save((filepaththumbs & "\th_" & InsertedID & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Jpeg)

            ' Disposing the source bitmap releases the lock that loading it put on the chosen
            ' file.
            NewImage.Dispose()

            ResizedImage.Dispose()

            ResizedImageThumb.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        ' Only an empty description is filled in. The name is compared in lower case, so three
        ' fixed names, in any capitalisation, fill the description with a matching fixed text, and
        ' any other name leaves it empty.
        If txtDescription.Text = "" Then
            If txtName.Text.ToLower() = "unladen swallow" Then
                txtDescription.Text = "What do you mean? An African or European swallow?"
            ElseIf txtName.Text.ToLower() = "dead parrot" Then
                txtDescription.Text = "'E's not pinin'! 'E's passed on! This parrot is no more! 'E has ceased to be! " & "'E's expired and gone to meet 'is maker! 'E's a stiff! Bereft of life, 'e rests in peace! " & "If you hadn't nailed 'im to the perch 'e'd be pushing up the daisies! 'Is metabolic processes are now " & "'istory! 'E's off the twig! 'E's kicked the bucket, 'e's shuffled off 'is mortal coil, " & "run down the curtain and joined the bleedin' choir invisibile!! THIS IS AN EX-PARROT!!"
            ElseIf txtName.Text.ToLower() = "the matrix" Then
                txtDescription.Text = "Control. The Matrix is a computer-generated dream world built to keep us under control in " & "order to change a human being into this. [holds up a Duracell battery]"
            End If
        End If
    End Sub

End Class
