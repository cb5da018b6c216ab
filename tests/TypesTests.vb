Imports InventoryManager.My

' Manage Types, from the main window's "Manage Types" button.
Public Class TypesTests
    <Fact>
    Public Sub AddTypeFromTheMainWindow()
        UI.Run(Sub()
                   Program.Start()
                   Db.Reset()
                   UI.Drive(Sub() Forms.frmMain.btnSetTypes.PerformClick(),
                            UI.Step(Of frmTypesSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Step(Of frmTypesAdd)(Sub(f)
                                                        f.txtName.Text = "Tools"
                                                        f.txtDescription.Text = "Hand tools"
                                                        f.btnSave.PerformClick()
                                                    End Sub),
                            UI.Step(Of frmTypesSet)(Sub(f)
                                                        Assert.Equal(1, f.DataGridView1.Rows.Count)
                                                        f.Close()
                                                    End Sub, Function(f) f.Enabled))
                   Assert.Equal("Hand tools", Db.Scalar("SELECT InvTypeDescription FROM InventoryTypes WHERE InvTypeName = 'Tools'"))
               End Sub)
    End Sub
End Class
