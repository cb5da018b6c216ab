Imports InventoryManager.My
Imports NPOI.HSSF.UserModel

' "Export to Excel" on Manage Types and on the two reports of a registered copy. Excel can't be
' started here, so the forms offer .xls; the test names the file in the save dialog and reads it
' back with NPOI.
Public Class ExportTests
    ' Opens the form through the action, runs the export that start begins on it, answers the save
    ' dialog and the closing question, and returns the sheet's rows (cell texts joined by "|").
    Private Shared Function Export(Of T As Form)(open As Action, start As Action(Of T)) As String()
        ' One file per form type in the temp folder, e.g. frmTypesSet.xls. Deleting it first means
        ' the workbook read below can only be one this export wrote; File.Delete does not throw
        ' when the file is absent.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), GetType(T).Name & ".xls")
        File.Delete(path)
        Dim texts As New List(Of String)
        ' Export is enabled only for a registered copy, as the Manage Types test shows. The flag
        ' is set for the export and cleared in the Finally even if a step fails.
        Forms.frmMain.Registered = True
        Try
            ' The save dialog is picked out by its class name, DialogForm, because it is none of
            ' the program's own form types. The closing question is answered No, so the file is
            ' not opened.
            UI.Drive(open,
                     UI.Step(Of T)(start),
                     UI.Step(Of Form)(Sub(f)
                                          ' Mono's save dialog is a form of its own: its file name box is the one editable combo box.
                                          f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                          ' The accept button confirms the typed path, and the
                                          ' file is written.
                                          CType(f.AcceptButton, Button).PerformClick()
                                      End Sub, Function(f) f.GetType().Name = "DialogForm"),
                     UI.Box(DialogResult.No, texts),
                     UI.Step(Of T)(Sub(f) f.Close()))
        Finally
            Forms.frmMain.Registered = False
        End Try
        ' Exactly one message: the save confirmation with its question. Any other message would
        ' show up here.
        Assert.Equal({"File Saved Successfully" & vbNewLine & vbNewLine & "Would you like to open the file?"}, texts)
        Using fs As New FileStream(path, FileMode.Open, FileAccess.Read)
            ' HSSFWorkbook reads the binary .xls format, and the export is on the first sheet.
            Dim book = New HSSFWorkbook(fs)
            Dim sheet = book.GetSheetAt(0)
            ' The header row's first cell must use a bold font.
            Assert.True(sheet.GetRow(0).GetCell(0).CellStyle.GetFont(book).IsBold)
            ' LastRowNum is the zero-based index of the last row, so Range takes LastRowNum + 1
            ' rows. Each row becomes its cells' texts joined by "|", e.g. the header
            ' "ID|Name|Description".
            Return Enumerable.Range(0, sheet.LastRowNum + 1).Select(Function(r) String.Join("|", sheet.GetRow(r).Cells.Select(Function(c) c.StringCellValue))).ToArray()
        End Using
    End Function

    ''' <summary>
    ''' An unregistered copy shows the menu item disabled with a Registered Users label; a
    ''' registered one exports the types grid.
    ''' </summary>
    <Fact>
    Public Sub ManageTypesExportsItsGridForARegisteredCopyOnly()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim tools = Db.AddType("Tools")
                   Dim paint = Db.AddType("Paint")
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        Assert.False(f.ExportToExcelToolStripMenuItem.Enabled)
                                                        Assert.Equal("&Export To Excel - Registered Users", f.ExportToExcelToolStripMenuItem.Text)
                                                        f.Close()
                                                    End Sub))
                   Dim rows = Export(Of frmTypesSet)(Sub() Forms.frmMain.btnSetTypes.PerformClick(), Sub(f) f.ExportToExcelToolStripMenuItem.PerformClick())
                   ' The header stays first and the data rows are sorted by their Name field, so
                   ' the check does not depend on grid order. AddType leaves descriptions empty,
                   ' so each data row ends in "|".
                   Assert.Equal({"ID|Name|Description", paint & "|Paint|", tools & "|Tools|"}, rows.Take(1).Concat(rows.Skip(1).OrderBy(Function(r) r.Split("|"c)(1))))
                   ' The export tells its caller that the file was saved.
                   Dim saved = False
                   ' ExcelExporter is called directly on the grid of Forms.frmTypesSet, with the
                   ' open-file question answered No, to check what it returns.
                   UI.Drive(Sub() saved = New ExcelExporter().Export(Forms.frmTypesSet.DataGridView1, IO.Path.Combine(IO.Path.GetTempPath(), "types.xls"), False), UI.Box(DialogResult.No))
                   Assert.True(saved)
               End Sub)
    End Sub

    <Fact>
    Public Sub CurrentlyCheckedOutExportsItsGrid()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 3, "D-1")
                   ReportTests.AddCheckOut(drill, "Drill", "Ann", 2, Today)
                   ReportTests.AddCheckOut(drill, "Drill", "Bob", 1, Today, Today)
                   Dim rows = Export(Of frmCurrentlyCheckedout)(Sub() Forms.frmMain.btnCurrentlyCheckedOut.PerformClick(),
                                                                Sub(f)
                                                                    ' Ann's row is selected before exporting; the
                                                                    ' history test shows that a selection does not
                                                                    ' narrow the export to that row.
                                                                    ReportTests.SelectRow(f.DataGridView1, "CheckedOutTo", "Ann")
                                                                    f.ExportToExcelToolStripMenuItem.PerformClick()
                                                                End Sub)
                   ' Header plus Ann's row: Bob's record, given a second date, does not count as
                   ' currently checked out.
                   Assert.Equal(2, rows.Length)
                   ' StartsWith is used because the Date Out text and the columns after it are not
                   ' checked.
                   Assert.StartsWith("ID|Barcode|Type|Item|Description|Chk'd Out To|Qty Out|Date Out|", rows(0))
                   Assert.StartsWith(drill & "|D-1|Tools|Drill|desc|Ann|2|", rows(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckOutHistoryExportsItsGrid()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   Dim drill = Db.AddItem(Db.AddType("Tools"), "Drill", 3, "D-1")
                   Dim ann = ReportTests.AddCheckOut(drill, "Drill", "Ann", 2, Today)
                   Dim bob = ReportTests.AddCheckOut(drill, "Drill", "Bob", 1, Today, Today)
                   Dim rows = Export(Of frmAllCheckOutHistory)(Sub() Forms.frmMain.btnCheckOutHistory.PerformClick(),
                                                               Sub(f)
                                                                   ReportTests.SelectRow(f.DataGridView1, "CheckedOutTo", "Ann")
                                                                   f.ExportToExcelToolStripMenuItem.PerformClick()
                                                               End Sub)
                   ' Header plus both records, Bob's included, though only Ann's row was selected.
                   Assert.Equal(3, rows.Length)
                   Assert.StartsWith("ID|Item ID|Barcode|Type|Name|Description|Qty|Chk'd Out To|Date Out|Date In|", rows(0))
                   ' Only the first eight columns are compared, which leaves out the dates. The
                   ' rows are sorted by Chk'd Out To, at index 7, so grid order does not matter.
                   Assert.Equal({ann & "|" & drill & "|D-1|Tools|Drill|desc|2|Ann", bob & "|" & drill & "|D-1|Tools|Drill|desc|1|Bob"},
                                rows.Skip(1).Select(Function(r) String.Join("|", r.Split("|"c).Take(8))).OrderBy(Function(r) r.Split("|"c)(7)))
               End Sub)
    End Sub
End Class
