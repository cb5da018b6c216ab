Imports InventoryManager.My

' Manage Items, from the main window's "Manage Items" button.
Public Class ItemsTests
    ''' <summary>
    ''' Reads the ItemName cell of each grid row, so the names come in grid order after any filter
    ''' the form applied.
    ''' </summary>
    Private Shared Function Names(f As frmItemsSet) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ItemName").Value)).ToArray()
    End Function

    ' A type, all types, and a barcode, which goes before the type.
    <Fact>
    Public Sub ListFilteredByTypeAndBarcode()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   Dim paint = Db.AddType("Paint")
                   Db.AddItem(tools, "Hammer", 1, "111")
                   Db.AddItem(tools, "Saw", 1, "222")
                   Db.AddItem(paint, "Brush", 1, "333")
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        ' At first all types are listed, in the order the
                                                        ' items were added.
                                                        Assert.Equal({"Hammer", "Saw", "Brush"}, Names(f))
                                                        ' Unticking All Types lets the type combo decide the
                                                        ' list.
                                                        f.cbxAllTypes.Checked = False
                                                        f.cboTypes.SelectedValue = paint
                                                        Assert.Equal({"Brush"}, Names(f))
                                                        f.cboTypes.SelectedValue = tools
                                                        Assert.Equal({"Hammer", "Saw"}, Names(f))
                                                        ' A partial barcode, 33 from Brush's 333, finds
                                                        ' Brush even though Tools is the chosen type.
                                                        f.txtBarcode.Text = "33"
                                                        Assert.Equal({"Brush"}, Names(f))
                                                        ' The barcode is cleared before All Types is ticked
                                                        ' again, so the last count sees all three items.
                                                        f.txtBarcode.Text = ""
                                                        f.cbxAllTypes.Checked = True
                                                        Assert.Equal(3, f.DataGridView1.Rows.Count)
                                                        f.Close()
                                                    End Sub))
               End Sub)
    End Sub

    ' The barcode filter takes a quote and LIKE's wildcard characters as themselves.
    <Fact>
    Public Sub BarcodeFilterTakesQuotesAndWildcardsLiterally()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   ' Each code is both the name and the barcode of its item, so the names in the
                   ' grid show which barcodes matched. X9 contains none of the special characters.
                   Dim codes = {"O'1", "50%", "A[2", "B*3", "X9"}
                   For Each code In codes
                       Db.AddItem(tools, code, 1, code)
                   Next
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        For Each part In {"'", "%", "[", "*"}
                                                            f.txtBarcode.Text = part
                                                            ' Each character must match only the codes
                                                            ' containing it, in the order added. "%" gives just
                                                            ' 50% and "*" just B*3; read as wildcards they would
                                                            ' match more, or all of them.
                                                            Assert.Equal(codes.Where(Function(c) c.Contains(part)), Names(f))
                                                        Next
                                                        f.txtBarcode.Text = ""
                                                        f.Close()
                                                    End Sub))
               End Sub)
    End Sub

    ' A cost that can't be read is refused and the dialog stays open with what was typed.
    <Fact>
    Public Sub AddItem()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmItemsAdd)
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Step(Of frmItemsAdd)(Sub(f)
                                                        f.txtName.Text = "Hammer"
                                                        f.txtDescription.Text = "Claw"
                                                        f.txtBarcode.Text = "111"
                                                        ' A lone "." cannot be read as a cost, so the save
                                                        ' is refused with one message.
                                                        f.txtItemCost.Text = "."
                                                        f.txtQty.Text = "4"
                                                        f.btnSave.PerformClick()
                                                    End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmItemsAdd)(Sub(f)
                                                        ' The dialog is still open and still holds what was
                                                        ' typed.
                                                        Assert.Equal("Hammer", f.txtName.Text)
                                                        ' With a readable cost, the same save goes through.
                                                        f.txtItemCost.Text = "12.50"
                                                        f.btnSave.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        ' The list shows the new item right after the dialog
                                                        ' closes.
                                                        Assert.Equal({"Hammer"}, Names(f))
                                                        f.Close()
                                                    End Sub, Function(f) f.Enabled))
                   ' The column name is joined into the SQL text; only the fixed column names
                   ' below are passed in.
                   Dim added = Function(column As String) Db.Scalar("SELECT " & column & " FROM InventoryItems WHERE InvItemName = 'Hammer'")
                   Assert.Equal({"Claw", "111"}, {added("InvItemDescription"), added("Barcode")})
                   ' All three are compared as Decimal, so the cost typed as 12.50 reads as 12.5
                   ' whatever numeric type each column has. InvType must be the Tools id.
                   Assert.Equal({12.5D, 4D, CDec(tools)}, {CDec(added("InvItemCost")), CDec(added("Quantity")), CDec(added("InvType"))})
                   ' A new item starts as not checked out.
                   Assert.False(CBool(added("CheckedOut")))
                   ' Only the refused cost produced a message; the successful save showed none.
                   Assert.Equal(1, texts.Count)
               End Sub)
    End Sub

    ' With ForceUniqueBarcodes and ForceUniqueSerial a used barcode or serial is refused, also when
    ' Cancel's "Save now?" is answered Yes; an unregistered copy holds 10 items.
    <Fact>
    Public Sub AddRefusesAUsedBarcodeOrSerialAndAnEleventhItem()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmItemsAdd)
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   ' Nine items, B1 to B9, so the tenth add reaches the 10-item limit of an
                   ' unregistered copy and an eleventh is refused.
                   For i = 1 To 9
                       Db.AddItem(tools, "Item" & i, 1, "B" & i)
                   Next
                   ' Only B1's item gets the serial S-1, which the add below repeats.
                   Db.Exec("UPDATE InventoryItems SET SerialNumber = 'S-1' WHERE Barcode = 'B1'")
                   Dim texts As New List(Of String)
                   ' Both checks are on for this test and switched off again in the Finally.
                   MySettings.Default.ForceUniqueBarcodes = True
                   MySettings.Default.ForceUniqueSerial = True
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnAddNew.PerformClick()),
                                UI.Step(Of frmItemsAdd)(Sub(f)
                                                            f.txtName.Text = "Tenth"
                                                            ' B3 is already used, so the save is refused and the
                                                            ' dialog stays open.
                                                            f.txtBarcode.Text = "B3"
                                                            f.btnSave.PerformClick()
                                                        End Sub, AddressOf UI.Activated),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItemsAdd)(Sub(f)
                                                            ' The barcode is new, but the serial S-1 is already
                                                            ' used.
                                                            f.txtBarcode.Text = "B10"
                                                            f.txtSerialNumber.Text = "S-1"
                                                            ' Cancel with unsaved input asks whether to save
                                                            ' now. Yes runs the same checks, so the used serial
                                                            ' is refused and the dialog stays open.
                                                            f.btnCancel.PerformClick()
                                                        End Sub),
                                UI.Box(DialogResult.Yes, texts),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItemsAdd)(Sub(f)
                                                            ' Without a serial, the tenth item is saved with
                                                            ' barcode B10.
                                                            f.txtSerialNumber.Text = ""
                                                            f.btnSave.PerformClick()
                                                        End Sub),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnAddNew.PerformClick(), Function(f) f.Enabled),
                                UI.Step(Of frmItemsAdd)(Sub(f)
                                                            ' Only a name is typed, so the eleventh item is
                                                            ' refused on the item limit alone.
                                                            f.txtName.Text = "Eleventh"
                                                            f.btnSave.PerformClick()
                                                        End Sub, AddressOf UI.Activated),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItemsSet)(Sub(f) f.Close(), Function(f) f.Enabled))
                   Finally
                       MySettings.Default.ForceUniqueBarcodes = False
                       MySettings.Default.ForceUniqueSerial = False
                   End Try
                   ' Four messages: the used barcode, the save-now question, the used serial and
                   ' the limit.
                   Assert.Equal(4, texts.Count)
                   Assert.StartsWith("Barcode already used.", texts(0))
                   Assert.StartsWith("Inventory item has not been saved.", texts(1))
                   Assert.StartsWith("Serial Number already used.", texts(2))
                   Assert.StartsWith("Unregistered version has 10 item limit.", texts(3))
                   ' Nine items added directly plus Tenth; Eleventh was not stored.
                   Assert.Equal(10, Db.Scalar("SELECT COUNT(*) FROM InventoryItems"))
                   ' Tenth kept the barcode that was in the box when it was finally saved.
                   Assert.Equal("B10", Db.Scalar("SELECT Barcode FROM InventoryItems WHERE InvItemName = 'Tenth'"))
               End Sub)
    End Sub

    ' An item with check out records: with ItemUpdatePrompt AlwaysAsk (as the start sets it for an
    ' unregistered copy) the user is asked, and the records take the new name and type, and the
    ' item's cost while cost entry is off. A cost that can't be read is refused and the form stays
    ' open.
    <Fact>
    Public Sub EditItemAndItsCheckOutRecords()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   Db.AddType("Paint")
                   Dim id = Db.AddItem(tools, "Hammer", 3)
                   ' The cost is raised from Db.AddItem's 2.5 to 7.25, so a record copying the
                   ' item's cost can be told apart.
                   Db.Exec("UPDATE InventoryItems SET InvItemCost = 7.25 WHERE InvItemID = @p0", id)
                   ' One open check-out record, which copies the item's name, description, type
                   ' and cost.
                   Db.Exec("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutInvItemCost, QtyCheckedOut) VALUES (@p0, 'Ann', '2024-01-02', 'Hammer', 'desc', 'Tools', 7.25, 1)", id)
                   ' AlwaysAsk makes each save of an item that has records ask before changing
                   ' them.
                   MySettings.Default.ItemUpdatePrompt = "AlwaysAsk"
                   Dim texts As New List(Of String)
                   ' With cost entry off, the cost is not edited in the first session, so the
                   ' records keep the item's 7.25.
                   MySettings.Default.CostEnabled = False
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnEditSelected.PerformClick()),
                                UI.Step(Of frmItemsEdit)(Sub(f)
                                                             Assert.Equal("Hammer", f.txtName.Text)
                                                             Assert.Equal("3", f.txtQty.Text)
                                                             f.txtName.Text = "Claw hammer"
                                                             ' The type is chosen by its text, Paint, rather than
                                                             ' by its id.
                                                             f.cboTypes.Text = "Paint"
                                                             ' The item has records, so saving asks first; Yes
                                                             ' lets the records take the new name and type.
                                                             f.btnSave.PerformClick()
                                                         End Sub),
                                UI.Box(DialogResult.Yes, texts),
                                UI.Step(Of frmItemsSet)(Sub(f)
                                                            Assert.Equal({"Claw hammer"}, Names(f))
                                                            ' Column 1 of the first row holds the type name.
                                                            Assert.Equal("Paint", f.DataGridView1(1, 0).Value)
                                                            ' Cost entry goes back on before the second edit, so
                                                            ' the cost box is read this time.
                                                            MySettings.Default.CostEnabled = True
                                                            f.btnEditSelected.PerformClick()
                                                        End Sub, Function(f) f.Enabled),
                                UI.Step(Of frmItemsEdit)(Sub(f)
                                                             ' The records question comes before the cost is
                                                             ' read. It is answered No, then the "." cost is
                                                             ' refused and the edit is cancelled.
                                                             f.txtItemCost.Text = "."
                                                             f.btnSave.PerformClick()
                                                         End Sub),
                                UI.Box(DialogResult.No, texts),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItemsEdit)(Sub(f) f.btnCancel.PerformClick()),
                                UI.Step(Of frmItemsSet)(Sub(f) f.Close(), Function(f) f.Enabled))
                   Finally
                       MySettings.Default.CostEnabled = True
                   End Try
                   ' Two records questions and one cost refusal.
                   Assert.Equal(3, texts.Count)
                   Assert.StartsWith("This Item has check out records.", texts(0))
                   Assert.StartsWith("This Item has check out records.", texts(1))
                   ' The new name and type reached the record through the first Yes.
                   Assert.Equal("Claw hammer", Db.Scalar("SELECT ChkOutInvItemName FROM CheckOutInfo"))
                   Assert.Equal("Paint", Db.Scalar("SELECT ChkOutInvTypeName FROM CheckOutInfo"))
                   ' The cost stays 7.25 in both tables, because the second edit was refused and
                   ' cancelled.
                   Assert.Equal(7.25D, CDec(Db.Scalar("SELECT ChkOutInvItemCost FROM CheckOutInfo")))
                   Assert.Equal(7.25D, CDec(Db.Scalar("SELECT InvItemCost FROM InventoryItems")))
               End Sub)
    End Sub

    ' More than on hand is refused; removing part leaves the rest, removing all marks the item out.
    <Fact>
    Public Sub RemoveQuantity()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmRemoveQty)
                   Db.Reset()
                   ' Five on hand.
                   Dim id = Db.AddItem(Db.AddType("Tools"), "Nails", 5)
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnRemoveQty.PerformClick()),
                            UI.Step(Of frmRemoveQty)(Sub(f)
                                                         ' 6 exceeds the 5 on hand, so the removal is
                                                         ' refused.
                                                         f.txtRemove.Text = "6"
                                                         f.btnSave.PerformClick()
                                                     End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmRemoveQty)(Sub(f)
                                                         ' Removing 2 leaves 3, and the item is not marked
                                                         ' out.
                                                         f.txtRemove.Text = "2"
                                                         f.btnSave.PerformClick()
                                                     End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        Assert.Equal(3, f.DataGridView1("Quantity", 0).Value)
                                                        Assert.Equal(False, f.DataGridView1("CheckedOut", 0).Value)
                                                        f.btnRemoveQty.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmRemoveQty)(Sub(f)
                                                         ' Removing the remaining 3 leaves 0, and the item is
                                                         ' then marked checked out.
                                                         f.txtRemove.Text = "3"
                                                         f.btnSave.PerformClick()
                                                     End Sub, AddressOf UI.Activated),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        Assert.Equal(0, f.DataGridView1("Quantity", 0).Value)
                                                        Assert.Equal(True, f.DataGridView1("CheckedOut", 0).Value)
                                                        f.Close()
                                                    End Sub))
                   Assert.Equal({"Quantity removed cannot exceed Quantity on Hand."}, texts)
                   ' Each removal is logged as a checked-in CheckOutInfo record with the note
                   ' Removed From Quantity. The refused 6 adds nothing, so the sum is 2 + 3 = 5.
                   Assert.Equal(5, Db.Scalar("SELECT SUM(QtyCheckedOut) FROM CheckOutInfo WHERE ItemID = @p0 AND CheckedInDate IS NOT NULL AND ChkOutNotes = 'Removed From Quantity'", id))
               End Sub)
    End Sub

    ' Refused for an item with history until "Allow Delete ..." is ticked in Show/Hide Columns;
    ' then the history goes with the item.
    <Fact>
    Public Sub DeleteItemWithHistory()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmItems_Options)
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   ' Drill has one closed record, with a check-in date; Tape has none, so Tape is
                   ' what remains after the delete.
                   Dim drill = Db.AddItem(tools, "Drill", 1)
                   Db.AddItem(tools, "Tape", 1)
                   Db.Exec("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, CheckedInDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutInvItemCost, QtyCheckedOut) VALUES (@p0, 'Ann', '2024-01-02', '2024-01-03', 'Drill', 'desc', 'Tools', 2.5, 1)", drill)
                   ' The delete is refused while AllowDeleteCheckedOut is off; the Finally
                   ' switches it off again.
                   MySettings.Default.AllowDeleteCheckedOut = False
                   Dim texts As New List(Of String)
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnDeleteSelected.PerformClick()),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnOptions.PerformClick()),
                                UI.Step(Of frmItems_Options)(Sub(f) f.cbxAllowDeleteCheckedOut.Checked = True, AddressOf UI.Activated),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmItems_Options)(Sub(f) f.btnSave.PerformClick()),
                                UI.Step(Of frmItemsSet)(Sub(f) f.btnDeleteSelected.PerformClick()),
                                UI.Box(DialogResult.Yes, texts),
                                UI.Step(Of frmItemsSet)(Sub(f)
                                                            ' Only Tape remains in the grid.
                                                            Assert.Equal({"Tape"}, Names(f))
                                                            f.Close()
                                                        End Sub))
                   Finally
                       MySettings.Default.AllowDeleteCheckedOut = False
                   End Try
                   Assert.Equal(3, texts.Count)
                   Assert.StartsWith("You can not delete an item that has check out records.", texts(0))
                   Assert.StartsWith("WARNING: Deleting items with check out history", texts(1))
                   Assert.EndsWith("ALL check out history associated with this item will be deleted too.", texts(2))
                   ' The drill's history went with it, and one item remains.
                   Assert.Equal(0, Db.Scalar("SELECT COUNT(*) FROM CheckOutInfo"))
                   Assert.Equal(1, Db.Scalar("SELECT COUNT(*) FROM InventoryItems"))
               End Sub)
    End Sub

    ' Hidden columns stay hidden when the dialog opens again; at least one must stay visible.
    <Fact>
    Public Sub ShowOrHideColumns()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmItems_Options)
                   Db.Reset()
                   Db.AddItem(Db.AddType("Tools"), "Drill", 1)
                   Dim texts As New List(Of String)
                   ' The check boxes in GroupBox1, one per column, each labelled with its column
                   ' name.
                   Dim boxes = Function(f As frmItems_Options) f.GroupBox1.Controls.OfType(Of CheckBox)()
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnOptions.PerformClick()),
                            UI.Step(Of frmItems_Options)(Sub(f)
                                                             ' CheckBox5 is the Barcode box, as the reopened
                                                             ' dialog shows.
                                                             f.CheckBox5.Checked = False
                                                             f.btnSave.PerformClick()
                                                         End Sub, AddressOf UI.Activated),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        ' After saving, the list's Barcode column is hidden.
                                                        Assert.False(f.Barcode.Visible)
                                                        f.btnOptions.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmItems_Options)(Sub(f)
                                                             ' In the reopened dialog Barcode alone is unticked,
                                                             ' so the hidden state was kept.
                                                             Assert.Equal({"Barcode"}, boxes(f).Where(Function(c) Not c.Checked).Select(Function(c) c.Text))
                                                             For Each c In boxes(f)
                                                                 ' With every box unticked, Save is refused with a
                                                                 ' message and the dialog stays open.
                                                                 c.Checked = False
                                                             Next
                                                             f.btnSave.PerformClick()
                                                         End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmItems_Options)(Sub(f)
                                                             For Each c In boxes(f)
                                                                 ' With all boxes ticked, Save goes through and
                                                                 ' Barcode shows again.
                                                                 c.Checked = True
                                                             Next
                                                             f.btnSave.PerformClick()
                                                         End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        Assert.True(f.Barcode.Visible)
                                                        f.Close()
                                                    End Sub))
                   Assert.Equal({"Please ensure at least one column is visible before saving."}, texts)
               End Sub)
    End Sub
End Class
