Imports InventoryManager.My

' The program's start: splash, database check and migrations, registration screen, main window.
Public Class StartTests
    ''' <summary>
    ''' After start the main window is up, unregistered, with a registration code of five
    ''' hyphen-separated groups of five word characters.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheMainWindowAfterTheRegistrationScreen()
        UI.Run(Sub()
                   Program.Start()
                   Assert.True(Forms.frmMain.Visible)
                   Assert.False(Forms.frmMain.Registered)
                   Assert.Matches("^(\w{5}-){4}\w{5}$", Forms.frmMain.RegistrationCode)
               End Sub)
    End Sub

    ' The splash's probe and migrations leave the shipped schema as it is and add missing columns,
    ' a NOT NULL one to a table with rows too, each with its own backfill; an item with an open
    ' record stays out, whatever the order of its records. An unexpected message fails the start.
    <Fact>
    Public Sub StartMigrationsKeepTheSchemaAndAddMissingColumns()
        UI.Run(Sub()
                   Program.Start()
                   ' The schema as the first start leaves it is the reference that the later
                   ' column lists must equal.
                   Dim shipped = Columns()
                   ' The 0 is the not-null flag, so ChkOutNotes is kept nullable as shipped.
                   Assert.Contains("ChkOutNotes varchar(500) 0", shipped)
                   ' A second start on an unchanged schema must leave the column list exactly as
                   ' it was.
                   Restart()
                   Assert.Equal(shipped, Columns())
                   Db.Reset()
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 0)
                   ' The item is marked as out, and then given one open record and one closed
                   ' record, the closed one older.
                   Db.Exec("UPDATE InventoryItems SET CheckedOut = 1 WHERE InvItemID = @p0", drill)
                   ReportTests.AddCheckOut(drill, "Drill", "Ann", 1, Today)
                   ReportTests.AddCheckOut(drill, "Drill", "Bob", 1, Today.AddDays(-9), Today.AddDays(-8))
                   For Each column In {"ChkOutNotes", "QtyCheckedOut", "ChkOutInvItemCost"}
                       ' The three columns are dropped one at a time, and each is checked to be
                       ' gone before the next one.
                       Db.Exec("ALTER TABLE CheckOutInfo DROP COLUMN " & column)
                       Assert.DoesNotContain(Columns(), Function(c) c.StartsWith(column & " "))
                   Next
                   ' This start sees the missing columns and has to add all three back.
                   Restart()
                   Assert.Equal(shipped, Columns())
                   Assert.True(Forms.frmMain.Visible)
                   ' The check-in date keeps its place: its own migration did not run again.
                   Assert.Equal(4, CInt(Db.Scalar("SELECT cid FROM pragma_table_info('CheckOutInfo') WHERE name = 'CheckedInDate'")))
                   ' Both rows get quantity 1 and cost 0.00. The 2.5 cost AddCheckOut wrote was
                   ' lost with the dropped column, so the backfill value shows, joined per row by
                   ' a comma.
                   Assert.Equal("1|0.00,1|0.00", CStr(Db.Scalar("SELECT group_concat(QtyCheckedOut || '|' || printf('%.2f', ChkOutInvItemCost)) FROM CheckOutInfo")))
                   ' Ann's open record keeps the item marked as out even though Bob's closed
                   ' record sits among its records.
                   Assert.Equal(True, Db.Scalar("SELECT CheckedOut FROM InventoryItems WHERE InvItemID = @p0", drill))
               End Sub)
    End Sub

    <Fact>
    Public Sub SHA256HashHasItsLength()
        ' A SHA-256 digest is 256 bits, which is 32 bytes, so the returned value must have a
        ' length of 32.
        Assert.Equal(32, New Cryptography().CreateSHA256Hash("ABC").Length)
    End Sub

    <Fact>
    Public Sub RegistrationScreenRefusesAWrongSerial()
        UI.Run(Sub()
                   Program.Start()
                   UI.Drive(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                            UI.Step(Of frmAllCheckOutHistory)(Sub(f) f.btnRegisterNow.PerformClick()),
                            UI.Step(Of frmRegisterProduct)(Sub(f)
                                                               ' The register form shows the same code that the
                                                               ' main window created at start.
                                                               Assert.Matches("^(\w{5}-){4}\w{5}$", f.txtRegistrationCode.Text)
                                                               Assert.Equal(Forms.frmMain.RegistrationCode, f.txtRegistrationCode.Text)
                                                               ' A serial of the wrong shape shows the cross, hides
                                                               ' the tick and keeps Register disabled.
                                                               f.txtSerialNumber.Text = "ABCDE-FGHIJKLMNOPQRST"
                                                               Assert.True(f.imgX.Visible)
                                                               Assert.False(f.imgCheck.Visible)
                                                               Assert.False(f.btnRegister.Enabled)
                                                               f.btnLater.PerformClick()
                                                           End Sub),
                            UI.Step(Of frmAllCheckOutHistory)(Sub(f) f.Close()))
                   ' After Later the register form is hidden and the program is still
                   ' unregistered.
                   Assert.False(Forms.frmRegisterProduct.Visible)
                   Assert.False(Forms.frmMain.Registered)
                   UI.Drive(Sub() Forms.frmMain.LicenseInfoToolStripMenuItem.PerformClick(),
                            UI.Step(Of frmLicenseInfo)(Sub(f)
                                                           ' The license window reports the unregistered state
                                                           ' and offers Buy Now.
                                                           Assert.Equal("Unregistered", f.lblRegistrationStatus.Text)
                                                           Assert.True(f.btnBuyNow.Visible)
                                                           f.Close()
                                                       End Sub))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksUnlessTheQuestionIsSuppressed()
        UI.Run(Sub()
                   Program.Start()
                   Try
                       MySettings.Default.SuppressExitMessage = False
                       Dim texts As New List(Of String)
                       ' Answering No keeps the main window open, and the question's text is
                       ' recorded.
                       UI.Drive(Sub() Forms.frmMain.ExitToolStripMenuItem.PerformClick(), UI.Box(DialogResult.No, texts))
                       Assert.Equal("Are you sure want to exit?", texts.Single())
                       Assert.True(Forms.frmMain.Visible)
                       MySettings.Default.SuppressExitMessage = True
                       ' With the question suppressed, Exit closes the main window without any
                       ' box.
                       UI.Drive(Sub() Forms.frmMain.ExitToolStripMenuItem.PerformClick())
                       Assert.False(Forms.frmMain.Visible)
                   Finally
                       ' The question is turned back on in Finally, so later exits ask again.
                       MySettings.Default.SuppressExitMessage = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        UI.Run(Sub()
                   Program.Start()
                   UI.Drive(Sub() Forms.frmMain.AboutToolStripMenuItem.PerformClick(),
                            UI.Step(Of frmAbout)(Sub(f)
                                                     Assert.Equal("About Inventory Manager", f.Text)
                                                     Assert.Equal("Inventory Manager", f.lblTitle.Text)
                                                     Assert.Equal("Version 1.0.0.0", f.lblVersion.Text)
                                                     f.btnOK.PerformClick()
                                                 End Sub))
               End Sub)
    End Sub

    ' The columns of CheckOutInfo as the stand-in's SQLite file holds them: name, type, not null.
    Private Function Columns() As String()
        ' Each column becomes "name type notnull", for example "ChkOutNotes varchar(500) 0". The
        ' list is joined with '|', split and sorted, so the comparison ignores column order.
        Return CStr(Db.Scalar("SELECT group_concat(name || ' ' || type || ' ' || [notnull], '|') FROM pragma_table_info('CheckOutInfo')")).Split("|"c).OrderBy(Function(c) c).ToArray()
    End Function

    ' Closes the main window without the exit question and starts the program again.
    Private Sub Restart()
        ' Suppressing the question lets Close end the main window without a box. It is turned back
        ' on before the next start.
        MySettings.Default.SuppressExitMessage = True
        UI.Drive(Sub() Forms.frmMain.Close())
        MySettings.Default.SuppressExitMessage = False
        Program.Start()
    End Sub
End Class
