Imports InventoryManager.My

' Item pictures: saved resized with a thumbnail under the image folder, and shown from there.
Public Class PictureTests
    ' frmSplash sets ImagePath before My.Settings.Upgrade(), which reloads the settings, and Mono
    ' stores no SettingsUpgraded (a setting of the .exe.config) for the next start, so the start
    ' leaves ImagePath empty here. The tests set it as frmSplash does.
    Private Shared Sub Start()
        Program.Start()
        MySettings.Default.ImagePath = IO.Directory.GetCurrentDirectory() & "\data\images\"
        Db.Reset()
    End Sub

    ' A picture of the given size, made by the test as a .jpg file.
    Private Shared Function MakePicture(width As Integer, height As Integer) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "PictureTest.jpg")
        Using picture As New Bitmap(width, height)
            picture.Save(path, Imaging.ImageFormat.Jpeg)
        End Using
        Return path
    End Function

    ' A stored picture file, by this host's own path, and its size.
    Private Shared Function Stored(name As String) As String
        Return IO.Path.Combine(Forms.frmMain.CurrentFolder, "data", "images", name)
    End Function

    Private Shared Function SizeOf(path As String) As Size
        Using stream = File.OpenRead(path), picture = Image.FromStream(stream)
            Return picture.Size
        End Using
    End Function

    ' 1000x500 is kept as 800x400 with a 200x100 thumbnail; check out shows the thumbnail and
    ' View Picture the full picture.
    <Fact>
    Public Sub AddItemWithPictureThenCheckOutAndViewShowIt()
        UI.Run(Sub()
                   Start()
                   UI.Watch(Forms.frmItemsAdd)
                   Db.AddType("Tools")
                   Dim picture = MakePicture(1000, 500)
                   Dim id As Integer
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnAddNew.PerformClick()),
                            UI.Step(Of frmItemsAdd)(Sub(f)
                                                        f.txtName.Text = "Drill"
                                                        f.txtImagePath.Text = picture
                                                        f.btnSave.PerformClick()
                                                    End Sub, AddressOf UI.Activated),
                            UI.Step(Of frmItemsSet)(Sub(f)
                                                        id = CInt(f.DataGridView1("ItemID", 0).Value)
                                                        f.btnViewPicture.PerformClick()
                                                    End Sub, Function(f) f.Enabled),
                            UI.Step(Of frmImage)(Sub(f)
                                                     Assert.NotNull(f.PictureBox1.Image)
                                                     Assert.Equal(New Size(800, 400), f.PictureBox1.Image.Size)
                                                     f.Close()
                                                 End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f) f.Close()))
                   Assert.Equal(New Size(800, 400), SizeOf(Stored(id & ".jpg")))
                   Assert.Equal(New Size(200, 100), SizeOf(Stored("thumbs/th_" & id & ".jpg")))
                   UI.Drive(Sub() Forms.frmMain.btnCheckItemOut.PerformClick(),
                            UI.Step(Of frmCheckOut)(Sub(f)
                                                        Assert.True(f.PictureBox1.Visible)
                                                        Assert.Equal(New Size(200, 100), f.PictureBox1.Image.Size)
                                                        f.Close()
                                                    End Sub))
               End Sub)
    End Sub

    ' A picture given in item edit is shown there next time (300x600 keeps its size, thumbnail
    ' 100x200); "Remove Current image" deletes both files.
    <Fact>
    Public Sub PictureGivenInEditThenRemoved()
        UI.Run(Sub()
                   Start()
                   Dim id = Db.AddItem(Db.AddType("Tools"), "Saw", 1)
                   Dim picture = MakePicture(300, 600)
                   UI.Drive(Sub() Forms.frmMain.btnSetItems.PerformClick(),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnEditSelected.PerformClick()),
                            UI.Step(Of frmItemsEdit)(Sub(f)
                                                         Assert.False(f.PictureBox1.Visible)
                                                         f.txtImagePath.Text = picture
                                                         f.btnSave.PerformClick()
                                                     End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f) f.btnEditSelected.PerformClick(), Function(f) f.Enabled),
                            UI.Step(Of frmItemsEdit)(Sub(f)
                                                         Assert.True(f.PictureBox1.Visible)
                                                         Assert.Equal(New Size(100, 200), f.PictureBox1.Image.Size)
                                                         Assert.Equal(New Size(300, 600), SizeOf(Stored(id & ".jpg")))
                                                         f.cbxRemoveImage.Checked = True
                                                         f.btnSave.PerformClick()
                                                     End Sub),
                            UI.Step(Of frmItemsSet)(Sub(f) f.Close(), Function(f) f.Enabled))
                   Assert.False(File.Exists(Stored(id & ".jpg")))
                   Assert.False(File.Exists(Stored("thumbs/th_" & id & ".jpg")))
               End Sub)
    End Sub
End Class
