Imports InventoryManager.My

' Manage Types, from the main window's "Manage Types" button.
Public Class TypesTests
    ''' <summary>
    ''' Adds "Tools" through the add dialog, then checks the list's row count and the description
    ''' that was stored.
    ''' </summary>
    <Fact>
    Public Sub AddTypeFromTheMainWindow()
        UI.Run(Sub()
                   Program.Start()
                   ' UI.Activated reads the time that Watch records for the form, so the add
                   ' dialog must be watched before its step runs.
                   UI.Watch(Forms.frmTypesAdd)
                   Db.Reset()
                   ' The final step waits until the list is enabled again after the add dialog
                   ' closes, so it does not act on the list while it is still disabled.
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Step(Of frmTypesAdd)(Sub(f)
                                                        f.txtName.Text = "Tools"
                                                        f.txtDescription.Text = "Hand tools"
                                                        f.btnSave.PerformClick()
                                                    End Sub, AddressOf UI.Activated),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        ' The list shows exactly one row, so the reset left
                                                        ' no other type in it.
                                                        Assert.Equal(1, f.DataGridView1.Rows.Count)
                                                        ' Closing the list ends its modal loop, so the
                                                        ' action and then Drive can return.
                                                        f.Close()
                                                    End Sub, Function(f) f.Enabled))
                   ' This reads the stored row directly, after the list has closed, so it checks
                   ' what was saved and not what the grid shows.
                   Assert.Equal("Hand tools", Db.Scalar("SELECT InvTypeDescription FROM InventoryTypes WHERE InvTypeName = 'Tools'"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Renames the second of two types and deletes the first, then checks that the renamed type
    ''' kept its ID.
    ''' </summary>
    <Fact>
    Public Sub EditThenDeleteAType()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Db.AddType("Tools")
                   Dim paint = Db.AddType("Paint")
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        ' Row 1 is "Paint", the second type added; the name
                                                        ' check in the edit step confirms that order.
                                                        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
                                                        f.btnEditSelected.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmTypesEdit)(Sub(f)
                                                         Assert.Equal("Paint", f.txtName.Text)
                                                         f.txtName.Text = "Paints"
                                                         f.btnSave.PerformClick()
                                                     End Sub),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        ' Column 1 holds the name; column 0 is used only to
                                                        ' select the row.
                                                        Assert.Equal("Paints", f.DataGridView1(1, 1).Value)
                                                        f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
                                                        ' Deleting asks for confirmation, which the Box step
                                                        ' answers Yes while recording the text.
                                                        f.btnDeleteSelected.PerformClick()
                                                    End Sub, Function(f) f.Enabled),
                            UI.Box(DialogResult.Yes, texts),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        Assert.Equal(1, f.DataGridView1.Rows.Count)
                                                        f.Close()
                                                    End Sub))
                   ' Exactly one message box was shown during the whole drive.
                   Assert.Equal({"Are you sure you want to delete this inventory type?"}, texts)
                   Assert.Equal(paint, Db.Scalar("SELECT InvTypeID FROM InventoryTypes WHERE InvTypeName = 'Paints'"))
                   ' A count of 1 means "Tools" was removed and the rename added no row.
                   Assert.Equal(1, Db.Scalar("SELECT COUNT(*) FROM InventoryTypes"))
               End Sub)
    End Sub

    ' The unregistered copy's limit of 3 types, a type that has items, the last type, an empty name.
    <Fact>
    Public Sub RefusedAdditionsAndDeletions()
        UI.Run(Sub()
                   Program.Start()
                   ' Watched here for the add dialog opened in the second drive, whose step waits
                   ' on UI.Activated.
                   UI.Watch(Forms.frmTypesAdd)
                   Db.Reset()
                   ' Three types reach the limit of 3, so Add New is refused with a box and no add
                   ' dialog opens.
                   Dim tools = Db.AddType("Tools")
                   Db.AddType("Paint")
                   Db.AddType("Garden")
                   ' Giving "Tools" an item makes it, as row 0, refuse deletion.
                   Db.AddItem(tools, "Hammer", 1)
                   Dim texts As New List(Of String)
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
                                                        f.btnDeleteSelected.PerformClick()
                                                    End Sub),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmTypesSet)(Sub(f) f.Close()))
                   ' Leaves only "Tools" in the table, so the second drive meets the last-type
                   ' refusal; that message, not the has-items one, is the third text.
                   Db.Exec("DELETE FROM InventoryTypes WHERE InvTypeID <> @p0", tools)
                   ' With one type, Add New is allowed again; saving a blank name keeps the dialog
                   ' open, so Cancel closes it before the list is closed.
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f) f.btnDeleteSelected.PerformClick()),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmTypesSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Step(Of frmTypesAdd)(Sub(f) f.btnSave.PerformClick(), AddressOf UI.Activated),
                            UI.Box(DialogResult.OK, texts),
                            UI.Step(Of frmTypesAdd)(Sub(f) f.btnCancel.PerformClick()),
                            UI.Step(Of frmTypesSet)(Sub(f) f.Close(), Function(f) f.Enabled))
                   Assert.StartsWith("Unregistered version has 3 type limit.", texts(0))
                   Assert.StartsWith("You can not delete the an inventory type that has items.", texts(1))
                   ' Skip(2) compares the last two messages in order: texts(0) is the limit,
                   ' texts(1) the type with items.
                   Assert.Equal({"You can not delete the last inventory type.", "Name can not be left blank."}, texts.Skip(2))
                   ' One type remains, so no refused action changed the table.
                   Assert.Equal(1, Db.Scalar("SELECT COUNT(*) FROM InventoryTypes"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Counts the pages that the print preview renders for a list holding a single type.
    ''' </summary>
    <Fact>
    Public Sub PrintPreviewOfTheList()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Db.AddType("Tools")
                   Dim pages = 0
                   Dim countPage As Printing.PrintPageEventHandler = Sub(s, e) pages += 1
                   ' The handler goes on the form instance's document before the list opens, so
                   ' the pages rendered for the preview are counted.
                   AddHandler Forms.frmTypesSet.PrintDocument1.PrintPage, countPage
                   Try
                       ' The preview step waits until pages > 0, because the preview renders after
                       ' it is shown.
                       UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                                UI.Step(Of frmTypesSet)(Sub(f) f.ToolStripPrintPreview.PerformClick()),
                                UI.Step(Of PrintPreviewDialog)(Sub(f) f.Close(), Function(f) pages > 0),
                                UI.Step(Of frmTypesSet)(Sub(f) f.Close()))
                   Finally
                       ' Removed in Finally so that the handler does not stay on the shared form
                       ' instance and count pages in later tests.
                       RemoveHandler Forms.frmTypesSet.PrintDocument1.PrintPage, countPage
                   End Try
                   ' A single type fits on exactly one page.
                   Assert.Equal(1, pages)
               End Sub)
    End Sub
End Class
