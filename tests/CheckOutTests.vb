Imports InventoryManager.My

' Check out, from the main window's "Check Out Item" button.
Public Class CheckOutTests
    ''' <summary>
    ''' Puts back the three settings these tests rely on: quantities and barcodes on, and no default
    ''' name. MySettings.Default is shared by every test in the process, so a value left by an
    ''' earlier test would otherwise change what the form shows. Each test calls this after Db.Reset
    ''' and before opening the form.
    ''' </summary>
    Private Shared Sub Defaults()
        MySettings.Default.QuantityEnabled = True
        MySettings.Default.BarcodesEnabled = True
        MySettings.Default.DefaultCheckedOutTo = ""
    End Sub

    ' The item's quantity on hand and whether it is marked checked out, e.g. "3/False".
    Friend Shared Function Stock(item As Integer) As String
        ' Reads both columns straight from InventoryItems, so it shows what was saved rather than
        ' what a form displays. CBool turns the CheckedOut bit into a Boolean, which concatenates
        ' as True or False. An item with 5 on hand and 2 checked out gives "3/False"; with all 5
        ' out it gives "0/True".
        Return Db.Scalar("SELECT Quantity FROM InventoryItems WHERE InvItemID = @p0", item) & "/" & CBool(Db.Scalar("SELECT CheckedOut FROM InventoryItems WHERE InvItemID = @p0", item))
    End Function

    ''' <summary>
    ''' Joins with commas the InvItemName of each row the form's binding source exposes, so the
    ''' result follows whatever filter the form has put on it. When no rows match it gives an empty
    ''' string, which several asserts below rely on.
    ''' </summary>
    Private Shared Function Names(f As frmCheckOut) As String
        Return String.Join(",", f.InventoryItemsBindingSource.Cast(Of DataRowView).Select(Function(r) r("InvItemName")))
    End Function

    ''' <summary>
    ''' Two sessions of the check-out form. The first is a plain check-out that ends the session;
    ''' the second is a quick-check session with a name filter and a barcode scan. Stock and
    ''' CheckOutInfo rows are checked after each.
    ''' </summary>
    <Fact>
    Public Sub CheckOutFromTheMainWindow()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   Db.Reset()
                   ' Defaults runs after Program.Start, and the next line runs after Defaults, so
                   ' the form opens with this test's values whatever an earlier test left.
                   Defaults()
                   ' Set so the first session can check that Check Out To is filled from it; the
                   ' Finally empties it again for later tests.
                   MySettings.Default.DefaultCheckedOutTo = "Front desk"
                   Try
                       Dim tools = Db.AddType("Tools")
                       Dim cables = Db.AddType("Cables")
                       ' Every item starts with 5 on hand. Hammer and Saw are the only Tools
                       ' items, so "Sa" later matches Saw alone; Adapter alone gets a barcode, for
                       ' the scan in the second session.
                       Db.AddItem(tools, "Hammer", 5)
                       Dim saw = Db.AddItem(tools, "Saw", 5)
                       Dim adapter = Db.AddItem(cables, "Adapter", 5, "A-1")
                       Dim cable = Db.AddItem(cables, "Cable", 5)
                       ' Holds the texts of the messages answered in the second session, checked
                       ' after it.
                       Dim texts As New List(Of String)
                       ' By type and item: 2 of 5 leaves 3; a plain check-out closes the form.
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            Assert.Equal("Front desk", f.txtCheckOutTo.Text)
                                                            ' Without quick check-in the check-out ends the
                                                            ' session, so this session needs no message and ends
                                                            ' here.
                                                            f.cbxQuickCheckIn.Checked = False
                                                            ' The type is set before the item: Cable belongs to
                                                            ' Cables, and the item list follows the selected
                                                            ' type.
                                                            f.cboTypes.SelectedValue = cables
                                                            f.cboItems.SelectedValue = cable
                                                            ' Two of the 5 on hand, which leaves 3 and the item
                                                            ' not marked out.
                                                            f.txtQtyOut.Text = "2"
                                                            f.btnCheckOut.PerformClick()
                                                        End Sub, AddressOf UI.Activated))
                       ' 5 - 2 = 3; CheckedOut stays False because units remain.
                       Assert.Equal("3/False", Stock(cable))
                       ' Exactly one open record holds the name, the quantity and the type's name
                       ' as it was at check-out.
                       Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM CheckOutInfo WHERE ItemID = @p0 AND CheckedOutTo = 'Front desk' AND QtyCheckedOut = 2 AND ChkOutInvTypeName = 'Cables' AND CheckedInDate IS NULL", cable)))
                       ' Quick check-out, which keeps the form open: by name filter, then all 5 of
                       ' another type's item by barcode, which marks it checked out.
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            ' Quick check-in keeps the form open after each
                                                            ' check-out and shows "Item Checked Out.", so each
                                                            ' button press here is followed by a message.
                                                            f.cbxQuickCheckIn.Checked = True
                                                            f.cboTypes.SelectedValue = tools
                                                            ' With Tools shown, "Sa" matches Saw only, since
                                                            ' Hammer has no "Sa". The count label reads 1 and
                                                            ' the single match is selected.
                                                            f.txtFilter.Text = "Sa"
                                                            Assert.Equal("1", f.lblFilterCount.Text)
                                                            Assert.Equal(saw, f.cboItems.SelectedValue)
                                                            ' Replaces the prefilled "Front desk", so this
                                                            ' record is Bob's.
                                                            f.txtCheckOutTo.Text = "Bob"
                                                            ' Qty Out is not typed in this session; the 4/False
                                                            ' at the end shows that one unit of Saw went out.
                                                            f.btnCheckOut.PerformClick()
                                                        End Sub, AddressOf UI.Activated),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            ' Scanning Adapter's barcode switches the type from
                                                            ' Tools to Cables and selects Adapter, with its 5 on
                                                            ' hand shown.
                                                            f.txtBarcode.Text = "A-1"
                                                            f.btnGo.PerformClick()
                                                            Assert.Equal(cables, f.cboTypes.SelectedValue)
                                                            Assert.Equal(adapter, f.cboItems.SelectedValue)
                                                            Assert.Equal("5", f.txtQtyAvail.Text)
                                                            ' All 5 of Adapter, so none remains.
                                                            f.txtQtyOut.Text = "5"
                                                            f.txtCheckOutTo.Text = "Cy"
                                                            f.btnCheckOut.PerformClick()
                                                        End Sub),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            ' Adapter, now at 0 and marked out, no longer
                                                            ' appears in the Cables list. Cable shows the 3 left
                                                            ' from the first session.
                                                            Assert.Equal("Cable", Names(f))
                                                            Assert.Equal("3", f.txtQtyAvail.Text)
                                                            f.Close()
                                                        End Sub))
                       ' One message per quick check-out: first Saw, then Adapter.
                       Assert.Equal({"Item Checked Out.", "Item Checked Out."}, texts)
                       ' 5 - 1 = 4 for Saw.
                       Assert.Equal("4/False", Stock(saw))
                       ' 5 - 5 = 0, and only now is the item marked checked out.
                       Assert.Equal("0/True", Stock(adapter))
                       ' The record for all 5 of Adapter is Cy's, not the prefilled name's.
                       Assert.Equal("Cy", Db.Scalar("SELECT CheckedOutTo FROM CheckOutInfo WHERE ItemID = @p0 AND QtyCheckedOut = 5", adapter))
                   Finally
                       MySettings.Default.DefaultCheckedOutTo = ""
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Three refused tries in one session, each with its own message; afterwards nothing in the
    ''' database has changed.
    ''' </summary>
    <Fact>
    Public Sub CheckOutRefusesQuantityZeroTooManyAndNoName()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   Db.Reset()
                   Defaults()
                   ' Hammer is the only item, so it is the selected item for every try.
                   Dim hammer = Db.AddItem(Db.AddType("Tools"), "Hammer", 5)
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' A valid name is given first, so the first refusal
                                                        ' can only be about the quantity.
                                                        f.txtCheckOutTo.Text = "Ann"
                                                        ' Zero is refused even though it does not exceed the
                                                        ' 5 available.
                                                        f.txtQtyOut.Text = "0"
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub, AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' 6 is one more than the 5 on hand.
                                                        f.txtQtyOut.Text = "6"
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' 5 equals the available quantity and passes. The
                                                        ' name made of two spaces is what gets refused, so
                                                        ' whitespace counts as no name.
                                                        f.txtQtyOut.Text = "5"
                                                        f.txtCheckOutTo.Text = "  "
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckOut)(Sub(f) f.Close()))
                   ' The messages come in the order of the three tries.
                   Assert.Equal({"Quantity must be greater than 0.", "Quantity checked out cannot exceed Quantity Available.", "Please enter a ""Checked out to"" name."}, texts)
                   ' None of the three tries changed the stock or wrote a check-out record.
                   Assert.Equal("5/False", Stock(hammer))
                   Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM CheckOutInfo")))
               End Sub)
    End Sub

    ' With quantities off, Qty Out is greyed and ignored: each check-out and check-in is one unit.
    <Fact>
    Public Sub WithQuantitiesOffEachCheckOutAndInIsOneUnit()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   UI.Watch(Forms.frmCheckIn)
                   Db.Reset()
                   Defaults()
                   ' Quantities are off, and HideDisabledFields is off so that Qty Out stays on
                   ' the form and its greyed state can be checked.
                   MySettings.Default.QuantityEnabled = False
                   MySettings.Default.HideDisabledFields = False
                   Try
                       ' Two on hand, so one check-out leaves 1 and the item not marked out.
                       Dim hammer = Db.AddItem(Db.AddType("Tools"), "Hammer", 2)
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            Assert.False(f.txtQtyOut.Enabled)
                                                            f.cbxQuickCheckIn.Checked = False
                                                            ' A 0 in Qty Out, which is refused when quantities
                                                            ' are on, is ignored here.
                                                            f.txtQtyOut.Text = "0"
                                                            f.txtCheckOutTo.Text = "Ann"
                                                            f.btnCheckOut.PerformClick()
                                                        End Sub, AddressOf UI.Activated))
                       ' 2 - 1 = 1: one unit went out despite the typed 0.
                       Assert.Equal("1/False", Stock(hammer))
                       ' No WHERE is needed because this record is the only one.
                       Assert.Equal(1, CInt(Db.Scalar("SELECT QtyCheckedOut FROM CheckOutInfo")))
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemIn.PerformClick(),
                                UI.Step(Of frmCheckIn)(Sub(f)
                                                           f.cbxQuickCheckIn.Checked = False
                                                           ' There is only one open record to check in, and it
                                                           ' returns one unit.
                                                           f.btnCheckIn.PerformClick()
                                                       End Sub, AddressOf UI.Activated))
                       ' 1 + 1 = 2, back to the starting stock.
                       Assert.Equal("2/False", Stock(hammer))
                       Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM CheckOutInfo WHERE CheckedInDate IS NULL")))
                   Finally
                       ' Later tests share this setting, so it is restored even if an assert above
                       ' fails.
                       MySettings.Default.QuantityEnabled = True
                   End Try
               End Sub)
    End Sub

    ' Quotes, brackets, braces, % and * in the name filter and the barcode match only themselves.
    <Fact>
    Public Sub FiltersMatchQuotesAndWildcardsLiterally()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   Db.Reset()
                   Defaults()
                   Dim tools = Db.AddType("Tools")
                   ' Each name with a special character has a twin without it, and its barcode is
                   ' the name without spaces, e.g. "50% off" with barcode "50%off". If the
                   ' character were taken as a wildcard, or broke the quoting, the twin would
                   ' match as well.
                   For Each name In {"O'Brien", "OBrien", "50% off", "50 off", "Box [A]", "Box A", "Cap {L}"}
                       Db.AddItem(tools, name, 1, name.Replace(" ", ""))
                   Next
                   ' A*1 sits next to AB1; a * read as a wildcard would match AB1 too.
                   Dim star = Db.AddItem(tools, "Star", 1, "A*1")
                   Db.AddItem(tools, "Plain", 1, "AB1")
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' The quote in "O'B" is taken as plain text: O'Brien
                                                        ' matches and OBrien does not.
                                                        f.txtFilter.Text = "O'B"
                                                        Assert.Equal("O'Brien", Names(f))
                                                        ' Contains mode, so the characters below may stand
                                                        ' anywhere in a name.
                                                        f.radFilterContains.Checked = True
                                                        f.txtFilter.Text = "%"
                                                        ' "%" matches only the name with a percent sign, not
                                                        ' "50 off".
                                                        Assert.Equal("50% off", Names(f))
                                                        f.txtFilter.Text = "[A]"
                                                        ' "[A]" matches Box [A] alone, not Box A.
                                                        Assert.Equal("Box [A]", Names(f))
                                                        f.txtFilter.Text = "*"
                                                        ' No name contains a star ("Star" is only the word),
                                                        ' so the list is empty rather than holding every
                                                        ' item.
                                                        Assert.Equal("", Names(f))
                                                        f.txtFilter.Text = "{L"
                                                        Assert.Equal("Cap {L}", Names(f))
                                                        f.radFilterBegins.Checked = True
                                                        ' Switching the mode re-applies the typed "{L", and
                                                        ' no name begins with it.
                                                        Assert.Equal("", Names(f))
                                                        f.radFilterContains.Checked = True
                                                        ' Back in Contains mode, the same text matches Cap
                                                        ' {L} again without retyping.
                                                        Assert.Equal("Cap {L}", Names(f))
                                                        ' The barcode lookups run with "{L" still typed and
                                                        ' Begins With on, yet they select items whose names
                                                        ' do not begin with it.
                                                        f.radFilterBegins.Checked = True
                                                        f.txtBarcode.Text = "A*1"
                                                        f.btnGo.PerformClick()
                                                        ' A*1 selects Star and not Plain, whose AB1 a
                                                        ' wildcard * would also match.
                                                        Assert.Equal(star, f.cboItems.SelectedValue)
                                                        f.txtBarcode.Text = "50%off"
                                                        f.btnGo.PerformClick()
                                                        ' "50%off" selects "50% off", not "50 off", whose
                                                        ' barcode 50off a % wildcard would also match.
                                                        Assert.Equal("50% off", f.cboItems.Text)
                                                        f.Close()
                                                    End Sub, AddressOf UI.Activated))
               End Sub)
    End Sub

    ' Opened first on an empty database, then reopened after a type and an item were added: the
    ' kept form lists them, and the item is checked out by barcode.
    <Fact>
    Public Sub ReopenedAfterTheFirstTypeAndItemWereAdded()
        UI.Run(Sub()
                   Program.Start()
                   ' A new form, as at the first opening in a new process.
                   Forms.frmCheckOut = Nothing
                   UI.Watch(Forms.frmCheckOut)
                   Db.Reset()
                   Defaults()
                   ' The first opening sees no types or items and is closed at once.
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f) f.Close(), AddressOf UI.Activated))
                   ' The first type and item are added only after the form has already been opened
                   ' once.
                   Dim beamer = Db.AddItem(Db.AddType("Beamer"), "Beamer 1", 1, "BEA001")
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        ' The reopened form lists the item added while it
                                                        ' was closed.
                                                        Assert.Equal("Beamer 1", Names(f))
                                                        f.cbxQuickCheckIn.Checked = False
                                                        ' Quick check-in is off, so this check-out ends the
                                                        ' session; the barcode selects the item before it
                                                        ' goes out to Ann.
                                                        f.txtBarcode.Text = "BEA001"
                                                        f.btnGo.PerformClick()
                                                        f.txtCheckOutTo.Text = "Ann"
                                                        f.btnCheckOut.PerformClick()
                                                    End Sub, AddressOf UI.Activated))
                   ' 1 - 1 = 0, and the item is marked checked out.
                   Assert.Equal("0/True", Stock(beamer))
               End Sub)
    End Sub

    ' Several available items with the scanned barcode: the alert (until answered No), the item
    ' list limited to them whatever type was shown, and Clear Barcode Filter back to the type.
    <Fact>
    Public Sub ScanOfASharedBarcode()
        UI.Run(Sub()
                   Program.Start()
                   UI.Watch(Forms.frmCheckOut)
                   Db.Reset()
                   Defaults()
                   Try
                       Dim tools = Db.AddType("Tools")
                       Dim cables = Db.AddType("Cables")
                       ' Hammer makes Tools the type shown first, so the scan has to leave that
                       ' type to find the cables.
                       Db.AddItem(tools, "Hammer", 1)
                       ' Cable A and Cable B share a barcode with braces, which must match
                       ' literally; Cable C, of the same type, has another barcode.
                       Db.AddItem(cables, "Cable A", 1, "M{1}")
                       Db.AddItem(cables, "Cable B", 1, "M{1}")
                       Db.AddItem(cables, "Cable C", 1, "M-2")
                       Dim texts As New List(Of String)
                       UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            Assert.Equal(tools, f.cboTypes.SelectedValue)
                                                            ' The scan finds two items, so the alert comes up,
                                                            ' and it is answered No.
                                                            f.txtBarcode.Text = "M{1}"
                                                            f.btnGo.PerformClick()
                                                        End Sub, AddressOf UI.Activated),
                                UI.Box(DialogResult.No, texts),
                                UI.Step(Of frmCheckOut)(Sub(f)
                                                            ' While the barcode filter is on, the list holds
                                                            ' just the two matching items, the type choice is
                                                            ' hidden and GroupBox1 is disabled.
                                                            Assert.Equal("Cable A,Cable B", Names(f))
                                                            Assert.False(f.cboTypes.Visible)
                                                            Assert.False(f.GroupBox1.Enabled)
                                                            ' A second scan of the same barcode shows no alert,
                                                            ' since only one message is counted at the end, and
                                                            ' leaves the list as it was.
                                                            f.btnGo.PerformClick()
                                                            Assert.Equal("Cable A,Cable B", Names(f))
                                                            ' Clearing the barcode filter shows the type again,
                                                            ' now Cables, with all three of its items.
                                                            f.btnClearBarcodeFilter.PerformClick()
                                                            Assert.True(f.cboTypes.Visible)
                                                            Assert.Equal("Cable A,Cable B,Cable C", Names(f))
                                                            f.Close()
                                                        End Sub))
                       Assert.Equal(1, texts.Count)
                       ' The alert's text starts with the number of matches, 2 here.
                       Assert.StartsWith("2 items found with this barcode.", texts(0))
                       ' Answering No turned this frmMain property off; the Finally sets it back
                       ' so later scans show the alert again.
                       Assert.False(Forms.frmMain.ShowMultiBarcodeFoundAlert)
                   Finally
                       Forms.frmMain.ShowMultiBarcodeFoundAlert = True
                   End Try
               End Sub)
    End Sub
End Class
