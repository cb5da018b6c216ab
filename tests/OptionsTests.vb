Imports InventoryManager.My

' Tools > Options from the main window.
Public Class OptionsTests
    ''' <summary>
    ''' KeepSettings snapshots and restores these setting names by index, and each must be a
    ''' MySettings property because the indexer looks it up by name. A setting that a test changes
    ''' but that is missing here keeps its changed value after the test, and the Save in the Finally
    ''' writes it out with the rest.
    ''' </summary>
    Private Shared ReadOnly Saved As String() = {"CheckForUpdatesOnLaunch", "BackupDBOnClose", "AllowDeleteHistory", "AllowDeleteHistoryOption",
        "ItemUpdatePrompt", "CurrencySymbol", "QuantityEnabled", "DefaultCheckedOutTo", "SerialNumbersEnabled"}

    ' Runs the body and puts back the settings that it may change.
    Private Shared Sub KeepSettings(body As Action)
        ' ToList reads every value now, before the body runs. Select alone is lazy, so without it
        ' the Finally would read the values the body had already changed and restore nothing.
        Dim values = Saved.Select(Function(n) MySettings.Default(n)).ToList()
        Try
            body()
        Finally
            ' values(i) belongs to Saved(i) because the list was built from Saved in the same
            ' order.
            For i = 0 To Saved.Length - 1
                MySettings.Default(Saved(i)) = values(i)
            Next
            ' Save writes the restored values back, so the stored settings match what the tests
            ' found, whatever the Options form did.
            MySettings.Default.Save()
            ' This runs whether or not the body set it. Program.Start returns early while frmMain
            ' is visible, so the same main window carries over to the next test. The unregistered
            ' test relies on Registered being False.
            Forms.frmMain.Registered = False
        End Try
    End Sub

    <Fact>
    Public Sub OptionsShowsAndSavesTheSettings()
        UI.Run(Sub()
                   Program.Start()
                   KeepSettings(Sub()
                                    Forms.frmMain.Registered = True
                                    MySettings.Default.CurrencySymbol = "£"
                                    MySettings.Default.DefaultCheckedOutTo = "Desk"
                                    MySettings.Default.QuantityEnabled = True
                                    MySettings.Default.SerialNumbersEnabled = False
                                    MySettings.Default.ItemUpdatePrompt = "NeverUpdate"
                                    MySettings.Default.CheckForUpdatesOnLaunch = False
                                    MySettings.Default.AllowDeleteHistoryOption = True
                                    MySettings.Default.AllowDeleteHistory = False
                                    UI.Drive(Sub() Forms.frmMain.OptionsToolStripMenuItem.PerformClick(),
                                             UI.Step(Of frmOptions)(Sub(f)
                                                                        Assert.Equal("£", f.txtCurrencySymbol.Text)
                                                                        Assert.Equal("Desk", f.txtDefaultCheckedOutTo.Text)
                                                                        Assert.True(f.chkQuantityEnabled.Checked)
                                                                        Assert.False(f.chkSerialNumbersEnabled.Checked)
                                                                        Assert.True(f.rbNeverUpdate.Checked)
                                                                        Assert.True(f.chkCheckForUpdatesOnLaunch.Enabled)
                                                                        Assert.True(f.chkAllowDeleteHistory.Enabled)
                                                                        ' Every control gets a value different from the one
                                                                        ' it loaded. That way each assert after saving
                                                                        ' proves the form wrote that particular field rather
                                                                        ' than leaving it.
                                                                        f.txtCurrencySymbol.Text = "$"
                                                                        f.txtDefaultCheckedOutTo.Text = "Front"
                                                                        f.chkQuantityEnabled.Checked = False
                                                                        f.chkSerialNumbersEnabled.Checked = True
                                                                        f.rbAlwaysUpdate.Checked = True
                                                                        f.chkCheckForUpdatesOnLaunch.Checked = True
                                                                        f.chkAllowDeleteHistory.Checked = True
                                                                        f.btnSave.PerformClick()
                                                                    End Sub))
                                    ' These checks run only after the form has closed, against the
                                    ' in-memory MySettings.Default values.
                                    Assert.Equal("$", MySettings.Default.CurrencySymbol)
                                    Assert.Equal("Front", MySettings.Default.DefaultCheckedOutTo)
                                    Assert.False(MySettings.Default.QuantityEnabled)
                                    Assert.True(MySettings.Default.SerialNumbersEnabled)
                                    Assert.Equal("AlwaysUpdate", MySettings.Default.ItemUpdatePrompt)
                                    Assert.True(MySettings.Default.CheckForUpdatesOnLaunch)
                                    Assert.True(MySettings.Default.AllowDeleteHistory)
                                    ' Cancel leaves the settings as they are.
                                    UI.Drive(Sub() Forms.frmMain.OptionsToolStripMenuItem.PerformClick(),
                                             UI.Step(Of frmOptions)(Sub(f)
                                                                        f.txtCurrencySymbol.Text = "X"
                                                                        f.btnCancel.PerformClick()
                                                                    End Sub))
                                    Assert.Equal("$", MySettings.Default.CurrencySymbol)
                                End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs with Registered False, as KeepSettings leaves it after each test. Registered-only
    ''' settings that were switched on beforehand must show off and disabled, and must come back off
    ''' after Save.
    ''' </summary>
    <Fact>
    Public Sub OptionsKeepsTheRegisteredOnlySettingsOffWhenUnregistered()
        UI.Run(Sub()
                   Program.Start()
                   KeepSettings(Sub()
                                    ' Each setting is set to the opposite of what the unregistered
                                    ' form should show. So each assert shows the form overriding
                                    ' the stored value instead of just loading it.
                                    MySettings.Default.CheckForUpdatesOnLaunch = True
                                    MySettings.Default.BackupDBOnClose = True
                                    MySettings.Default.ItemUpdatePrompt = "NeverUpdate"
                                    MySettings.Default.AllowDeleteHistoryOption = True
                                    MySettings.Default.AllowDeleteHistory = True
                                    UI.Drive(Sub() Forms.frmMain.OptionsToolStripMenuItem.PerformClick(),
                                             UI.Step(Of frmOptions)(Sub(f)
                                                                        ' Checked Or Enabled is False only when both are
                                                                        ' False, so one assert covers both states of the
                                                                        ' box.
                                                                        Assert.False(f.chkCheckForUpdatesOnLaunch.Checked Or f.chkCheckForUpdatesOnLaunch.Enabled)
                                                                        Assert.False(f.chkBackupDBOnClose.Checked Or f.chkBackupDBOnClose.Enabled)
                                                                        Assert.False(f.chkAllowDeleteHistory.Checked Or f.chkAllowDeleteHistory.Enabled)
                                                                        Assert.False(f.grpItemUpdate.Enabled)
                                                                        ' rbAlwaysAsk is checked although the stored prompt
                                                                        ' is "NeverUpdate", because the form ignores the
                                                                        ' stored choice while grpItemUpdate is disabled.
                                                                        Assert.True(f.rbAlwaysAsk.Checked)
                                                                        Assert.True(f.lblRegisteredOnly.Visible)
                                                                        ' Even when set by hand they are not saved.
                                                                        f.chkCheckForUpdatesOnLaunch.Checked = True
                                                                        f.chkAllowDeleteHistory.Checked = True
                                                                        f.rbNeverUpdate.Checked = True
                                                                        f.btnSave.PerformClick()
                                                                    End Sub))
                                    Assert.False(MySettings.Default.CheckForUpdatesOnLaunch)
                                    Assert.False(MySettings.Default.BackupDBOnClose)
                                    Assert.False(MySettings.Default.AllowDeleteHistory)
                                    Assert.Equal("AlwaysAsk", MySettings.Default.ItemUpdatePrompt)
                                End Sub)
               End Sub)
    End Sub
End Class
