Imports InventoryManager.My

' The two reports, from the main window's "Currently Checked Out" and "Check Out History" buttons.
Public Class ReportTests
    ' Adds a check-out record of the item (open unless it has a check-in date) and returns its id.
    Friend Shared Function AddCheckOut(itemID As Integer, item As String, [to] As String, qty As Integer, outDate As Date, Optional inDate As Object = Nothing, Optional notes As String = "") As Integer
        ' The parameters bind by position: item id, borrower, dates, item name, notes, quantity.
        ' Description, type name, cost 2.5 and empty check-in notes are fixed. A check-in date of
        ' Nothing leaves the record open. The trailing SELECT returns the identity of the inserted
        ' row, which CInt turns into the id that the tests use to query that record later.
        Return CInt(Db.Scalar("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, CheckedInDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutInvItemCost, ChkOutNotes, ChkInNotes, QtyCheckedOut) VALUES (@p0, @p1, @p2, @p3, @p4, 'desc', 'Tools', 2.5, @p5, '', @p6); SELECT CAST(SCOPE_IDENTITY() AS int)", itemID, [to], outDate, inDate, item, notes, qty))
    End Function

    ' Makes the grid's row whose column holds the value the current one, as a click does.
    Friend Shared Sub SelectRow(grid As DataGridView, column As String, value As String)
        ' First throws when no row holds the value, so a misspelt name fails the test here rather
        ' than acting on a wrong row.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value)
        ' A DataGridView refuses an invisible cell as the current cell, so the first visible cell
        ' is taken; that matters once the options form has hidden columns. Moving the current cell
        ' also moves CurrentRow, which the menu commands act on.
        grid.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    ' Runs the action with the culture of a user whose calendar is not the Gregorian one.
    Private Shared Sub InSaudiArabianCulture(action As Action)
        ' The culture is saved and then restored in Finally, so the rest of the test and later
        ' tests on this thread are back in their own culture even if the action throws.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Dates written with this culture's default calendar carry other year and month numbers
        ' than Gregorian ones. A filter that built its date bounds as culture-formatted text would
        ' then miss records that it should find.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ar-SA")
        Try
            action()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>
    ''' Reads each row's text in the column, sorts it and joins it with commas, so asserts compare
    ''' the set of rows whatever the grid's order; rows Saw then Drill give "Drill,Saw".
    ''' </summary>
    Private Shared Function Names(grid As DataGridView, column As String) As String
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).Value)).OrderBy(Function(s) s))
    End Function

    ''' <summary>
    ''' Walks the open-records list through name, barcode and date filters, then checks in Ann's
    ''' five drills. A quantity of 0 and a quantity of 6 are refused, 2 is a partial return, and the
    ''' last 3 close the record.
    ''' </summary>
    <Fact>
    Public Sub CurrentlyCheckedOutListsFiltersAndChecksIn()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   MySettings.Default.QuantityEnabled = True
                   ' With this off, the check-in quantity is typed rather than copied from the
                   ' quantity out, which the 0, 6, 2 and 3 entries below rely on.
                   MySettings.Default.CheckInQtyEqualsQtyOut = False
                   Dim t = Db.AddType("Tools")
                   ' Drill starts with a stock of 3, which the stock asserts below build on. Saw's
                   ' "S{1}" is the value the "{1" barcode filter later matches.
                   Dim drill = Db.AddItem(t, "Drill", 3)
                   Dim saw = Db.AddItem(t, "Saw", 0, "S{1}")
                   ' Ann's record of 5 drills is the one checked in below; its id is kept for the
                   ' database asserts.
                   Dim id = AddCheckOut(drill, "Drill", "Ann", 5, Today)
                   AddCheckOut(saw, "Saw", "Bob", 1, Today)
                   ' Cy's record has a check-in date, so it is closed; the first assert shows it
                   ' kept out of the list even though it is also a Drill.
                   AddCheckOut(drill, "Drill", "Cy", 1, Today.AddDays(-3), Today.AddDays(-2))
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnCurrentlyCheckedOut.PerformClick(),
                            UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                   ' Only Ann's Drill and Bob's Saw are open, so the
                                                                   ' list holds exactly these two rows.
                                                                   Assert.Equal("Drill,Saw", Names(f.DataGridView1, "ItemName"))
                                                                   ' The typed "bob" is lowercase, yet it still finds
                                                                   ' Bob's record, so the name filter ignores case.
                                                                   f.txtCheckedOutToFilter.Text = "bob"
                                                                   f.btnFilter.PerformClick()
                                                                   Assert.Equal("Saw", Names(f.DataGridView1, "ItemName"))
                                                                   ' A brace is text; the dates are read alike in every culture.
                                                                   f.txtCheckedOutToFilter.Text = ""
                                                                   ' The name box is emptied first so the two filters
                                                                   ' do not stack, leaving "{1" alone to match Saw's
                                                                   ' barcode.
                                                                   f.txtBarcodeFilter.Text = "{1"
                                                                   f.btnFilter.PerformClick()
                                                                   Assert.Equal("Saw", Names(f.DataGridView1, "ItemName"))
                                                                   f.txtBarcodeFilter.Text = ""
                                                                   ' Checking cbxOut brings the check-out date range
                                                                   ' into the filter. Both ends are today, the day
                                                                   ' Ann's and Bob's records went out.
                                                                   f.cbxOut.Checked = True
                                                                   f.DateTimePicker1.Value = Today
                                                                   f.DateTimePicker2.Value = Today
                                                                   ' The click runs under ar-SA, and the assert after
                                                                   ' it shows both of today's records still found.
                                                                   InSaudiArabianCulture(AddressOf f.btnFilter.PerformClick)
                                                                   ' Unchecking the box clicks nothing, so the assert
                                                                   ' below still reads the grid that the ar-SA filter
                                                                   ' produced.
                                                                   f.cbxOut.Checked = False
                                                                   Assert.Equal("Drill,Saw", Names(f.DataGridView1, "ItemName"))
                                                                   ' Clearing restores the full list before Drill's row
                                                                   ' is selected and its check-in form is opened.
                                                                   f.btnClearFilter.PerformClick()
                                                                   SelectRow(f.DataGridView1, "ItemName", "Drill")
                                                                   f.CheckItemInToolStripMenuItem.PerformClick()
                                                               End Sub),
                            UI.Step(Of frmCheckInNotes)(Sub(f)
                                                            ' The check-in form shows the record's quantity out,
                                                            ' 5, taken from Ann's record.
                                                            Assert.Equal("5", f.txtQtyOut.Text)
                                                            ' A quantity of 0 is refused with the first message
                                                            ' in texts, and the check-in form stays open for the
                                                            ' next try.
                                                            f.txtQtyIn.Text = "0"
                                                            f.btnCheckIn.PerformClick()
                                                        End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckInNotes)(Sub(f)
                                                            ' 6 is more than the 5 out, so the second message is
                                                            ' raised and the form stays open again.
                                                            f.txtQtyIn.Text = "6"
                                                            f.btnCheckIn.PerformClick()
                                                        End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmCheckInNotes)(Sub(f)
                                                            ' 2 of the 5 is a valid partial return. No message
                                                            ' follows, so the next step is the list again.
                                                            f.txtQtyIn.Text = "2"
                                                            f.txtChkInNotes.Text = "two back"
                                                            f.btnCheckIn.PerformClick()
                                                        End Sub),
                            UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                   ' A partial return leaves the record open with the rest out.
                                                                   Assert.Equal(3, Db.Scalar("SELECT QtyCheckedOut FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                                                                   ' The check-in date stays null, so the record still
                                                                   ' counts as open.
                                                                   Assert.Equal(DBNull.Value, Db.Scalar("SELECT CheckedInDate FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                                                                   ' The partial return appends a line to the check-out
                                                                   ' notes that starts with the quantity and is
                                                                   ' followed by the date.
                                                                   Assert.StartsWith("2 checked in on ", CStr(Db.Scalar("SELECT ChkOutNotes FROM CheckOutInfo WHERE CheckOutID = @p0", id)))
                                                                   ' Stock goes from 3 to 5, since the two drills
                                                                   ' returned are added back to the item's quantity.
                                                                   Assert.Equal(5, Db.Scalar("SELECT Quantity FROM InventoryItems WHERE InvItemID = @p0", drill))
                                                                   SelectRow(f.DataGridView1, "ItemName", "Drill")
                                                                   ' The grid has been refreshed and shows the 3 still
                                                                   ' out, so selecting the row again checks in against
                                                                   ' the new quantity.
                                                                   Assert.Equal(3, CInt(f.DataGridView1.CurrentRow.Cells("QtyCheckedOut").Value))
                                                                   f.CheckItemInToolStripMenuItem.PerformClick()
                                                               End Sub),
                            UI.Step(Of frmCheckInNotes)(Sub(f)
                                                            ' 3 equals what is left out, so this return is a
                                                            ' full one.
                                                            f.txtQtyIn.Text = "3"
                                                            f.btnCheckIn.PerformClick()
                                                        End Sub),
                            UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                   ' With Ann's record closed, only Bob's Saw is left
                                                                   ' in the list.
                                                                   Assert.Equal("Saw", Names(f.DataGridView1, "ItemName"))
                                                                   f.Close()
                                                               End Sub))
                   ' Only the two refused entries raised a message, in the order they were typed;
                   ' the valid entries of 2 and 3 raised none.
                   Assert.Equal({"Quantity must be greater than 0.", "Quantity in must be less than or equal to Quantity Out."}, texts)
                   ' The full return closes the record and restores the stock.
                   Assert.NotEqual(DBNull.Value, Db.Scalar("SELECT CheckedInDate FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                   ' QtyCheckedOut stays at the 3 of the last return and is not set back to the
                   ' original 5.
                   Assert.Equal(3, Db.Scalar("SELECT QtyCheckedOut FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                   ' Stock goes from 5 to 8 with the last 3 drills returned, the 3 it started with
                   ' plus all 5 that were out.
                   Assert.Equal(8, Db.Scalar("SELECT Quantity FROM InventoryItems WHERE InvItemID = @p0", drill))
               End Sub)
    End Sub

    ' Reopened, the list is whole again, as the reset filter panel says.
    <Fact>
    Public Sub CurrentlyCheckedOutOpensAgainUnfiltered()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim t = Db.AddType("Tools")
                   ' Each new item's id goes straight into its own open record, giving one Drill
                   ' row and one Saw row.
                   AddCheckOut(Db.AddItem(t, "Drill", 3), "Drill", "Ann", 1, Today)
                   AddCheckOut(Db.AddItem(t, "Saw", 3), "Saw", "Bob", 1, Today)
                   UI.Watch(Forms.frmCurrentlyCheckedout)
                   UI.Drive(Sub() Forms.frmMain.btnCurrentlyCheckedOut.PerformClick(),
                            UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                   f.txtCheckedOutToFilter.Text = "bob"
                                                                   ' Filtering down to Bob and then closing leaves a
                                                                   ' filtered state that the second opening must not
                                                                   ' show.
                                                                   f.btnFilter.PerformClick()
                                                                   f.Close()
                                                               End Sub, AddressOf UI.Activated))
                   ' The same button opens the form a second time; the asserts check that the
                   ' filter box and rows were reset, not carried over.
                   UI.Drive(Sub() Forms.frmMain.btnCurrentlyCheckedOut.PerformClick(),
                            UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                   Assert.Equal("", f.txtCheckedOutToFilter.Text)
                                                                   Assert.Equal("Drill,Saw", Names(f.DataGridView1, "ItemName"))
                                                                   f.Close()
                                                               End Sub, AddressOf UI.Activated))
               End Sub)
    End Sub

    ''' <summary>
    ''' Edits a record's check-out notes, tries to save a column layout with every column hidden,
    ''' then hides one column and previews the print.
    ''' </summary>
    <Fact>
    Public Sub CurrentlyCheckedOutEditsNotesHidesColumnsAndPreviews()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim t = Db.AddType("Tools")
                   ' "old" is the note the edit form must show. "D-1" gives the item a barcode for
                   ' the Barcode column that is hidden later.
                   Dim id = AddCheckOut(Db.AddItem(t, "Drill", 3, "D-1"), "Drill", "Ann", 1, Today, notes:="old")
                   Dim texts As New List(Of String)
                   ' Becomes True only when PrintDocument1 raises EndPrint, which the print
                   ' preview causes once it has rendered the pages.
                   Dim printed = False
                   ' Finally puts the column settings back even if a step fails, since saved
                   ' settings would otherwise carry into later tests.
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnCurrentlyCheckedOut.PerformClick(),
                                UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                       SelectRow(f.DataGridView1, "ItemName", "Drill")
                                                                       f.EditCheckOutNotesToolStripMenuItem.PerformClick()
                                                                   End Sub),
                                UI.Step(Of frmEditCheckOutNotes)(Sub(f)
                                                                     Assert.Equal("old", f.txtChkOutNotes.Text)
                                                                     f.txtChkOutNotes.Text = "new notes"
                                                                     f.btnSave.PerformClick()
                                                                 End Sub),
                                UI.Step(Of frmCurrentlyCheckedout)(Sub(f) f.OptionsToolStripMenuItem.PerformClick()),
                                UI.Step(Of frmCurrentlyCheckedOut_Options)(Sub(f)
                                                                               ' Unchecking every box in GroupBox1 and saving
                                                                               ' raises the "at least one column" message, and the
                                                                               ' options form stays open for the next step.
                                                                               For Each c As CheckBox In f.GroupBox1.Controls
                                                                                   c.Checked = False
                                                                               Next
                                                                               f.btnSave.PerformClick()
                                                                           End Sub),
                                UI.Box(DialogResult.OK, texts),
                                UI.Step(Of frmCurrentlyCheckedOut_Options)(Sub(f)
                                                                               For Each c As CheckBox In f.GroupBox1.Controls
                                                                                   ' Every box is checked except CheckBox2. The grid
                                                                                   ' asserts that follow show this hides Barcode and
                                                                                   ' leaves ItemName visible.
                                                                                   c.Checked = c IsNot f.CheckBox2
                                                                               Next
                                                                               f.btnSave.PerformClick()
                                                                           End Sub),
                                UI.Step(Of frmCurrentlyCheckedout)(Sub(f)
                                                                       Assert.False(f.DataGridView1.Columns("Barcode").Visible)
                                                                       Assert.True(f.DataGridView1.Columns("ItemName").Visible)
                                                                       ' The handler is added to this form's
                                                                       ' PrintDocument1, so printed only changes once this
                                                                       ' report is previewed.
                                                                       AddHandler f.PrintDocument1.EndPrint, Sub() printed = True
                                                                       f.ToolStripPrintPreview.PerformClick()
                                                                   End Sub),
                                UI.Step(Of PrintPreviewDialog)(Sub(f) f.Close(), Function(f) printed),
                                UI.Step(Of frmCurrentlyCheckedout)(Sub(f) f.Close()))
                   Finally
                       ' Both column settings are set to Nothing and then saved, so no later test
                       ' sees this layout.
                       MySettings.Default.CurrentlyCheckedOutColumnsVisible = Nothing
                       MySettings.Default.CurrentlyCheckedOutColumns = Nothing
                       MySettings.Default.Save()
                       ' The form instance kept its hidden Barcode column after the settings were
                       ' cleared, so the column is shown again here.
                       Forms.frmCurrentlyCheckedout.DataGridView1.Columns("Barcode").Visible = True
                   End Try
                   ' Only one message appeared: the save with no column visible. The second save
                   ' went through without one.
                   Assert.Equal({"Please ensure at least one column is visible before saving."}, texts)
                   ' The text typed in the edit form reached the record in the database.
                   Assert.Equal("new notes", Db.Scalar("SELECT ChkOutNotes FROM CheckOutInfo WHERE CheckOutID = @p0", id))
               End Sub)
    End Sub

    ''' <summary>
    ''' Lists open and closed records, filters by name and check-in date, deletes one closed record
    ''' and previews the print. All of this runs with Registered and AllowDeleteHistory set.
    ''' </summary>
    <Fact>
    Public Sub CheckOutHistoryFiltersDeletesAndPreviewsForARegisteredCopy()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 3)
                   AddCheckOut(drill, "Drill", "Ann", 1, Today)
                   ' Bob's name holds a brace and a percent sign, and O'Neil holds a quote. Both
                   ' records are closed, on different days, for the date filter.
                   Dim bob = AddCheckOut(drill, "Drill", "Bob {50%}", 1, Today.AddDays(-2), Today.AddDays(-1))
                   AddCheckOut(drill, "Drill", "O'Neil", 1, Today.AddDays(-20), Today.AddDays(-10))
                   Dim texts As New List(Of String)
                   Dim printed = False
                   ' Registered being True enables the filter group and hides btnRegisterNow; the
                   ' unregistered test further down sees the opposite.
                   Forms.frmMain.Registered = True
                   MySettings.Default.AllowDeleteHistory = True
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      ' The history holds open and closed records alike,
                                                                      ' so Ann's open record is listed next to the two
                                                                      ' closed ones.
                                                                      Assert.Equal("Ann,Bob {50%},O'Neil", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      Assert.True(f.GroupBox1.Enabled)
                                                                      Assert.False(f.btnRegisterNow.Visible)
                                                                      ' Quotes, wildcards and braces typed into a filter match literally.
                                                                      f.txtCheckedOutToFilter.Text = "O'N"
                                                                      f.btnFilter.PerformClick()
                                                                      Assert.Equal("O'Neil", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      f.txtCheckedOutToFilter.Text = "%"
                                                                      f.btnFilter.PerformClick()
                                                                      ' Of the three names only "Bob {50%}" contains a
                                                                      ' percent sign, so exactly one row is left.
                                                                      Assert.Equal("Bob {50%}", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      f.txtCheckedOutToFilter.Text = "{5"
                                                                      f.btnFilter.PerformClick()
                                                                      Assert.Equal("Bob {50%}", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      f.txtCheckedOutToFilter.Text = ""
                                                                      ' cbxIn brings the check-in date range from
                                                                      ' yesterday to today into the filter. It covers
                                                                      ' Bob's check-in yesterday, but not O'Neil's ten
                                                                      ' days ago or Ann's missing date.
                                                                      f.cbxIn.Checked = True
                                                                      f.DateTimePicker3.Value = Today.AddDays(-1)
                                                                      f.DateTimePicker4.Value = Today
                                                                      InSaudiArabianCulture(AddressOf f.btnFilter.PerformClick)
                                                                      Assert.Equal("Bob {50%}", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      f.cbxIn.Checked = False
                                                                      ' cbxIn is unchecked and the filter cleared, so all
                                                                      ' three rows are back before the delete checks.
                                                                      f.btnClearFilter.PerformClick()
                                                                      ' An open record can't be deleted.
                                                                      SelectRow(f.DataGridView1, "CheckedOutTo", "Ann")
                                                                      ' Ann's record is open, so both the button and the
                                                                      ' menu item for deletion are disabled.
                                                                      Assert.False(f.btnDeleteSelected.Enabled)
                                                                      Assert.False(f.DeleteRecordToolStripMenuItem.Enabled)
                                                                      SelectRow(f.DataGridView1, "CheckedOutTo", "Bob {50%}")
                                                                      ' Deleting asks for confirmation, and the next step
                                                                      ' answers it with Yes.
                                                                      f.btnDeleteSelected.PerformClick()
                                                                  End Sub),
                                UI.Box(DialogResult.Yes, texts),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      ' Bob's row is gone from the grid right after the
                                                                      ' deletion.
                                                                      Assert.Equal("Ann,O'Neil", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      AddHandler f.PrintDocument1.EndPrint, Sub() printed = True
                                                                      f.ToolStripPrintPreview.PerformClick()
                                                                  End Sub),
                                UI.Step(Of PrintPreviewDialog)(Sub(f) f.Close(), Function(f) printed),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f) f.Close()))
                   Finally
                       ' Both flags go back to False in Finally, so later tests start unregistered
                       ' with deletion off.
                       Forms.frmMain.Registered = False
                       MySettings.Default.AllowDeleteHistory = False
                   End Try
                   Assert.Equal({"Are you sure you want to delete this record?"}, texts)
                   ' A count of 0 shows the record was removed from the table itself, not just
                   ' from the grid.
                   Assert.Equal(0, Db.Scalar("SELECT COUNT(*) FROM CheckOutInfo WHERE CheckOutID = @p0", bob))
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckOutHistoryOpensAgainUnfiltered()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 3)
                   AddCheckOut(drill, "Drill", "Ann", 1, Today)
                   AddCheckOut(drill, "Drill", "Bob", 1, Today.AddDays(-2), Today.AddDays(-1))
                   UI.Watch(Forms.frmAllCheckOutHistory)
                   ' Registered is set so the filter group is enabled and the name filter can be
                   ' typed and applied.
                   Forms.frmMain.Registered = True
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      f.txtCheckedOutToFilter.Text = "bob"
                                                                      f.btnFilter.PerformClick()
                                                                      f.Close()
                                                                  End Sub, AddressOf UI.Activated))
                       UI.Drive(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      ' Both the filter text and the row list are back to
                                                                      ' their unfiltered state on the second opening.
                                                                      Assert.Equal("", f.txtCheckedOutToFilter.Text)
                                                                      Assert.Equal("Ann,Bob", Names(f.DataGridView1, "CheckedOutTo"))
                                                                      f.Close()
                                                                  End Sub, AddressOf UI.Activated))
                   Finally
                       Forms.frmMain.Registered = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs unregistered, with the check-in quantity taken from the quantity out. It edits notes,
    ''' checks a record in and leaves the registration screen with Later.
    ''' </summary>
    <Fact>
    Public Sub CheckOutHistoryChecksInEditsNotesAndOffersRegistration()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   MySettings.Default.QuantityEnabled = True
                   ' With this on, the check-in form fills the quantity in with the quantity out,
                   ' which is why the 2 is already there.
                   MySettings.Default.CheckInQtyEqualsQtyOut = True
                   ' Drill starts with a stock of 1, and Ann has 2 out; after the full return the
                   ' stock is 1 + 2 = 3.
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 1)
                   Dim id = AddCheckOut(drill, "Drill", "Ann", 2, Today)
                   Try
                       UI.Drive(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      ' Filters are for registered copies.
                                                                      Assert.False(f.GroupBox1.Enabled)
                                                                      SelectRow(f.DataGridView1, "CheckedOutTo", "Ann")
                                                                      f.EditCheckOutNotesToolStripMenuItem.PerformClick()
                                                                  End Sub),
                                UI.Step(Of frmEditCheckOutNotes)(Sub(f)
                                                                     f.txtChkOutNotes.Text = "in the van"
                                                                     f.btnSave.PerformClick()
                                                                 End Sub),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      SelectRow(f.DataGridView1, "CheckedOutTo", "Ann")
                                                                      f.CheckItemInToolStripToolMenuItem.PerformClick()
                                                                  End Sub),
                                UI.Step(Of frmCheckInNotes)(Sub(f)
                                                                Assert.Equal("2", f.txtQtyIn.Text)
                                                                f.txtChkInNotes.Text = "all back"
                                                                f.btnCheckIn.PerformClick()
                                                            End Sub),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f)
                                                                      ' The only row now has a check-in date, so the
                                                                      ' history shows the record as closed.
                                                                      Assert.NotEqual(DBNull.Value, f.DataGridView1.Rows(0).Cells("DateIn").Value)
                                                                      ' Without registration the Register Now button is
                                                                      ' shown, unlike in the registered test above.
                                                                      Assert.True(f.btnRegisterNow.Visible)
                                                                      f.btnRegisterNow.PerformClick()
                                                                  End Sub),
                                UI.Step(Of frmRegisterProduct)(Sub(f)
                                                                   Assert.True(f.btnLater.Enabled)
                                                                   f.btnLater.PerformClick()
                                                               End Sub),
                                UI.Step(Of frmAllCheckOutHistory)(Sub(f) f.Close()))
                   Finally
                       ' Both flags are reset in Finally so later tests start from their usual
                       ' values.
                       Forms.frmMain.RegisterNowPushed = False
                       MySettings.Default.CheckInQtyEqualsQtyOut = False
                   End Try
                   Assert.Equal("in the van", Db.Scalar("SELECT ChkOutNotes FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                   Assert.Equal("all back", Db.Scalar("SELECT ChkInNotes FROM CheckOutInfo WHERE CheckOutID = @p0", id))
                   Assert.Equal(3, Db.Scalar("SELECT Quantity FROM InventoryItems WHERE InvItemID = @p0", drill))
                   ' After the full return the item's CheckedOut flag is False.
                   Assert.Equal(False, Db.Scalar("SELECT CheckedOut FROM InventoryItems WHERE InvItemID = @p0", drill))
               End Sub)
    End Sub
End Class
