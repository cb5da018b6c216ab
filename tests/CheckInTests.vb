Imports InventoryManager.My

' Check in, from the main window's "Check In Item" button.
Public Class CheckInTests
    ''' <summary>
    ''' Tests check-in from the main window's button, then checks the database rows it leaves
    ''' behind. Each test starts the program, resets the data, applies Defaults and seeds types and
    ''' items. It then scripts the forms with UI.Drive, collecting message box texts where needed.
    ''' CheckOut writes check-out records straight to the database, and Record sums a record up as
    ''' quantity out and open or closed. Stock from CheckOutTests is compared in the same compact
    ''' form, such as 0/True. Settings live in MySettings.Default and outlast a test, so the one
    ''' test that turns CheckInQtyEqualsQtyOut on turns it off again in a Finally block.
    ''' </summary>
    Private Shared Sub Defaults()
        MySettings.Default.QuantityEnabled = True
        MySettings.Default.BarcodesEnabled = True
        MySettings.Default.CheckInQtyEqualsQtyOut = False
    End Sub

    ' Records a check-out of qty units of the item, as frmCheckOut does, and returns its id.
    Private Shared Function CheckOut(item As Integer, [to] As String, qty As Integer) As Integer
        ' Both SET expressions read the row as it was before the update, so CheckedOut becomes 1
        ' exactly when qty equals the old quantity. For example, quantity 5 with qty 5 gives 0 and
        ' 1, and quantity 2 with qty 1 gives 1 and 0. Here @p1 is qty, while in the INSERT below
        ' @p1 is the borrower.
        Db.Exec("UPDATE InventoryItems SET Quantity = Quantity - @p1, CheckedOut = CASE WHEN Quantity = @p1 THEN 1 ELSE 0 END WHERE InvItemID = @p0", item, qty)
        ' Copies the item's name, description, type name and cost into the record as they are now,
        ' with @p2 the quantity and @p3 today's date, and returns the new CheckOutID from
        ' SCOPE_IDENTITY in the same batch.
        Return CInt(Db.Scalar("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutInvItemCost, QtyCheckedOut) " &
                              "SELECT InvItemID, @p1, @p3, InvItemName, InvItemDescription, InvTypeName, InvItemCost, @p2 FROM InventoryItems JOIN InventoryTypes ON InvType = InvTypeID WHERE InvItemID = @p0; SELECT CAST(SCOPE_IDENTITY() AS int)", item, [to], qty, Date.Today))
    End Function

    ' The quantity still out on the record, and whether it is closed.
    Private Shared Function Record(id As Integer) As String
        ' Two separate lookups joined into one string such as 3/open: QtyCheckedOut as stored,
        ' then closed once CheckedInDate holds a value.
        Return Db.Scalar("SELECT QtyCheckedOut FROM CheckOutInfo WHERE CheckOutID = @p0", id) & "/" & If(IsDBNull(Db.Scalar("SELECT CheckedInDate FROM CheckOutInfo WHERE CheckOutID = @p0", id)), "open", "closed")
    End Function

    <Fact>
    Public Sub CheckInFromTheMainWindow()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckIn)
                   Db.Reset()
                   Defaults()
                   Try
                       Dim cables = Db.AddType("Cables")
                       Dim tools = Db.AddType("Tools")
                       Dim hammer = Db.AddItem(tools, "Hammer", 5, "H-1")
                       ' Bob's cable record sits under Cables, which is what the form shows on
                       ' opening; the hammer record is under Tools.
                       CheckOut(Db.AddItem(cables, "Cable", 1), "Bob", 1)
                       Dim rec = CheckOut(hammer, "Ann", 5)
                       ' All 5 hammers are out, so none is on hand and the item is flagged as
                       ' checked out.
                       Assert.Equal("0/True", CheckOutTests.Stock(hammer))
                       ' By type and item: 2 of 5 back leaves the record open with 3 out.
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                                UI.Step(Of frmCheckIn)(Sub(f)
                                                           Assert.Equal(cables, f.cboTypes.SelectedValue)
                                                           Assert.Equal("Bob", f.txtCheckOutTo.Text)
                                                           ' Qty In starts empty because Defaults turned
                                                           ' CheckInQtyEqualsQtyOut off.
                                                           Assert.Equal("", f.txtQtyIn.Text)
                                                           f.cbxQuickCheckIn.Checked = False
                                                           f.cboTypes.SelectedValue = tools
                                                           ' The type is switched before the record is chosen,
                                                           ' since the record list holds only the shown type's
                                                           ' records, as Dan's lone record on opening in the
                                                           ' third test shows.
                                                           f.cboCheckedOut.SelectedValue = rec
                                                           Assert.Equal("Ann", f.txtCheckOutTo.Text)
                                                           ' txtQtyAvail shows the quantity out on the selected
                                                           ' record, here all 5, not the 0 on hand.
                                                           Assert.Equal("5", f.txtQtyAvail.Text)
                                                           f.txtQtyIn.Text = "2"
                                                           f.btnCheckIn.PerformClick()
                                                       End Sub, AddressOf UI.Activated))
                       ' Worked through: 5 out minus 2 in leaves QtyCheckedOut at 3 with no
                       ' CheckedInDate, and on hand goes from 0 to 2, which clears the flag.
                       Assert.Equal("3/open", Record(rec))
                       Assert.StartsWith("2 checked in on ", CStr(Db.Scalar("SELECT ChkOutNotes FROM CheckOutInfo WHERE CheckOutID = @p0", rec)))
                       Assert.Equal("2/False", CheckOutTests.Stock(hammer))
                       ' By barcode, with Qty In filled from Qty Out: the rest closes the record.
                       MySettings.Default.CheckInQtyEqualsQtyOut = True
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                                UI.Step(Of frmCheckIn)(Sub(f)
                                                           f.txtBarcode.Text = "H-1"
                                                           ' Only one open record carries H-1, so Go selects it
                                                           ' without the multi-barcode alert, and with the
                                                           ' setting on it fills Qty In with the 3 still out.
                                                           f.btnGo.PerformClick()
                                                           Assert.Equal(rec, f.cboCheckedOut.SelectedValue)
                                                           Assert.Equal("3", f.txtQtyIn.Text)
                                                           f.txtChkInNotes.Text = "All back"
                                                           f.btnCheckIn.PerformClick()
                                                       End Sub, AddressOf UI.Activated))
                       ' A full return closes the record but keeps QtyCheckedOut at the 3 that
                       ' came back rather than 0, and on hand goes from 2 to 5.
                       Assert.Equal("3/closed", Record(rec))
                       Assert.Equal("All back", Db.Scalar("SELECT ChkInNotes FROM CheckOutInfo WHERE CheckOutID = @p0", rec))
                       Assert.Equal("5/False", CheckOutTests.Stock(hammer))
                   Finally
                       ' Undone even when an assertion fails, because the setting outlasts this
                       ' test.
                       MySettings.Default.CheckInQtyEqualsQtyOut = False
                   End Try
               End Sub)
    End Sub

    ' Stock and checked-out status through check out, check in and removal of quantity: the item is
    ' out while nothing is on hand, and each return adds its units to what is on hand.
    <Fact>
    Public Sub StockAndStatusAcrossCheckOutCheckInAndRemoval()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   UI.Watch(Forms.frmCheckIn)
                   UI.Watch(Forms.frmRemoveQty)
                   Db.Reset()
                   Defaults()
                   ' Stock here runs 5, then 3, 0, 1, 0 and finally 2, as the steps below trace.
                   Dim hammer = Db.AddItem(Db.AddType("Tools"), "Hammer", 5)
                   ' Gathers each message box text in the order shown, for the assertion after the
                   ' check-ins.
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        f.cbxQuickCheckIn.Checked = True
                                                        f.txtQtyOut.Text = "2"
                                                        f.txtCheckOutTo.Text = "Ann"
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' After the first check-out the form stays open and
                                                        ' shows 5 - 2 = 3 still on hand.
                                                        Assert.Equal("3", f.txtQtyAvail.Text)
                                                        f.txtQtyOut.Text = "3"
                                                        f.txtCheckOutTo.Text = "Bob"
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub),
                            UI.Box(DialogResult.OK),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' With 0 on hand the item drops out of the form's
                                                        ' list, so its binding source is empty.
                                                        Assert.Equal(0, f.InventoryItemsBindingSource.Count)
                                                        f.Close()
                                                    End Sub))
                   Assert.Equal("0/True", CheckOutTests.Stock(hammer))
                   ' Each borrower name occurs once in this test, so each Scalar returns that
                   ' borrower's record id.
                   Dim ann = CInt(Db.Scalar("SELECT CheckOutID FROM CheckOutInfo WHERE CheckedOutTo = 'Ann'"))
                   Dim bob = CInt(Db.Scalar("SELECT CheckOutID FROM CheckOutInfo WHERE CheckedOutTo = 'Bob'"))
                   ' Bob returns 1 of 3 (after the refusals of 4 and of 0): the item is available again.
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       f.cbxQuickCheckIn.Checked = True
                                                       f.cboCheckedOut.SelectedValue = bob
                                                       ' 4 is more than Bob's 3 out and is refused with a
                                                       ' box; the form stays on the same record, so the
                                                       ' next tries reuse it.
                                                       f.txtQtyIn.Text = "4"
                                                       f.btnCheckIn.PerformClick()
                                                   End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       ' 0 is refused as well; only the third try, 1,
                                                       ' changes the data.
                                                       f.txtQtyIn.Text = "0"
                                                       f.btnCheckIn.PerformClick()
                                                   End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       f.txtQtyIn.Text = "1"
                                                       f.btnCheckIn.PerformClick()
                                                   End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       f.cboCheckedOut.SelectedValue = bob
                                                       ' Bob's record now has 3 - 1 = 2 out.
                                                       Assert.Equal("2", f.txtQtyAvail.Text)
                                                       f.Close()
                                                   End Sub))
                   Assert.Equal({"Quantity in must be less than or equal to Qantity Out.", "Quantity must be greater than 0.", "Item Checked In."}, texts)
                   Assert.Equal("2/open", Record(bob))
                   ' On hand goes from 0 to 1, so the flag clears while Bob's record stays open
                   ' with 2 out.
                   Assert.Equal("1/False", CheckOutTests.Stock(hammer))
                   ' The last unit on hand removed: out again; Ann's 2 back: 2 on hand, available.
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        ' With no barcode filter and all types shown, the
                                                        ' hammer is in frmItemsSet's list when Remove Qty
                                                        ' opens.
                                                        f.txtBarcode.Text = ""
                                                        f.cbxAllTypes.Checked = True
                                                        f.btnRemoveQty.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmRemoveQty)(Sub(f)
                                                         f.txtRemove.Text = "1"
                                                         f.btnSave.PerformClick()
                                                     End Sub, AddressOf UI.Activated),
                            UI.Step(Of frmItemsSet)(Sub(f) f.Close()))
                   ' Removing the one unit on hand brings stock back to 0 and sets the flag again,
                   ' with 2 still out to each of Ann and Bob.
                   Assert.Equal("0/True", CheckOutTests.Stock(hammer))
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       f.cbxQuickCheckIn.Checked = False
                                                       f.cboCheckedOut.SelectedValue = ann
                                                       ' Ann's full 2 come back with quick check-in off, so
                                                       ' her record closes at 2.
                                                       f.txtQtyIn.Text = "2"
                                                       f.btnCheckIn.PerformClick()
                                                   End Sub, AddressOf UI.Activated))
                   Assert.Equal("2/closed", Record(ann))
                   Assert.Equal("2/open", Record(bob))
                   ' On hand goes from 0 to 2 and the flag clears, while Bob's 2 stay out on his
                   ' open record.
                   Assert.Equal("2/False", CheckOutTests.Stock(hammer))
               End Sub)
    End Sub

    ' Check in finds records by barcode and name as written: a quote or brace in the type or item
    ' name, a * or brace in the barcode, with Contains and Begins with; several open records with the barcode raise the alert and limit the list to
    ' them, whatever type was shown; a permanent check-out is refused.
    <Fact>
    Public Sub ScanAndNameFilterMatchLiterally()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckIn)
                   Db.Reset()
                   Defaults()
                   Dim cables = Db.AddType("Cables")
                   ' The apostrophe and braces in the type name must not stop its records from
                   ' listing or filtering.
                   Dim toys = Db.AddType("Kid's {Toys}")
                   CheckOut(Db.AddItem(cables, "Cable", 1), "Dan", 1)
                   ' Quantity 2, so Ann's check-out leaves 1 and Bob's takes the last; both
                   ' records carry barcode B*{1}.
                   Dim doll = Db.AddItem(toys, "O'Brien {Doll}", 2, "B*{1}")
                   Dim ann = CheckOut(doll, "Ann", 1)
                   Dim bob = CheckOut(doll, "Bob", 1)
                   ' This item differs from the first doll only by the apostrophe and braces, and
                   ' its barcode BB{1} would match B*{1} if * were read as a wildcard, so any
                   ' loose matching would bring Cy's record in.
                   CheckOut(Db.AddItem(toys, "OBrien Doll", 1, "BB{1}"), "Cy", 1)
                   Dim fixed = Db.AddItem(toys, "Fixed", 1, "P-1")
                   ' Marked permanent before its check-out, so Shop's record exists but must not
                   ' be checked in from this form.
                   Db.Exec("UPDATE InventoryItems SET PermanentCheckOut = 1 WHERE InvItemID = @p0", fixed)
                   CheckOut(fixed, "Shop", 1)
                   Dim texts As New List(Of String)
                   ' The borrowers of the records in the form's binding source, in its order and
                   ' comma-joined, such as Ann,Bob.
                   Dim names = Function(f As frmCheckIn) String.Join(",", f.CheckOutReportsInfoBindingSource.Cast(Of DataRowView).Select(Function(r) r("CheckedOutTo")))
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       ' The form opens on Cables, so only Dan's record is
                                                       ' listed.
                                                       Assert.Equal("Dan", names(f))
                                                       f.txtBarcode.Text = "B*{1}"
                                                       f.btnGo.PerformClick()
                                                   End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.Yes, texts),
                            UI.Step(Of frmCheckIn)(Sub(f)
                                                       ' Only Ann's and Bob's records are listed although
                                                       ' Cables was shown, and Ann's is selected; Cy's
                                                       ' BB{1} record is absent, so * matched only itself.
                                                       Assert.Equal("Ann,Bob", names(f))
                                                       Assert.Equal(ann, f.cboCheckedOut.SelectedValue)
                                                       f.btnClearBarcodeFilter.PerformClick()
                                                       ' Clearing the barcode filter lists all three Toys
                                                       ' records, but not Shop's permanent one.
                                                       Assert.Equal("Ann,Bob,Cy", names(f))
                                                       f.txtFilter.Text = "O'B"
                                                       ' The default filter matches from the start of the
                                                       ' item name, so O'B matches O'Brien {Doll} but not
                                                       ' OBrien Doll.
                                                       Assert.Equal("Ann,Bob", names(f))
                                                       f.txtFilter.Text = "{D"
                                                       ' {D lies inside the name, not at its start, so
                                                       ' nothing matches until Contains is chosen, and
                                                       ' Begins with empties the list again.
                                                       Assert.Equal("", names(f))
                                                       f.radFilterContains.Checked = True
                                                       Assert.Equal("Ann,Bob", names(f))
                                                       f.radFilterBegins.Checked = True
                                                       Assert.Equal("", names(f))
                                                       f.txtFilter.Text = ""
                                                       ' The name filter is cleared before P-1 is scanned,
                                                       ' and the permanent item's open record is refused
                                                       ' with an OK box.
                                                       f.txtBarcode.Text = "P-1"
                                                       f.btnGo.PerformClick()
                                                   End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckIn)(Sub(f) f.Close()))
                   ' texts holds the two boxes in order: the multi-barcode alert, answered Yes,
                   ' then the refusal.
                   Assert.StartsWith("2 items found with this barcode.", texts(0))
                   Assert.Equal("Item not found from barcode, is not checked out, or is marked as ""Permanent Check Out.""", texts(1))
                   ' Answering the alert with Yes leaves the main window's alert setting on.
                   Assert.True(Forms.frmMain.ShowMultiBarcodeFoundAlert)
               End Sub)
    End Sub
End Class
