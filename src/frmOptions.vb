''' <summary>
''' Copies the program's user settings into the options controls, keeps the registered-only options
''' off and locked for unregistered copies, and writes every control back to My.Settings when Save
''' is pressed. frmMain.Registered is read in three places: in Load to force and disable controls,
''' in sSetAllowDeleteHistoryEnabled for the history checkbox, and in btnSave_Click, where it is
''' combined with each registered-only value. Because of that last step, the stored settings stay
''' off for unregistered copies whatever the controls show. Nothing is written until btnSave_Click
''' calls My.Settings.Save, and Cancel only closes the form.
''' </summary>
Public Class frmOptions
    ''' <summary>
    ''' Public so that clsCheckForUpdate can see that the user pressed Check Now; nothing in this
    ''' form sets it back to False.
    ''' </summary>
    Public CheckNowButtonPushed As Boolean = False

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkCheckForUpdatesOnLaunch.Checked = My.Settings.CheckForUpdatesOnLaunch
        chkBackupDBOnClose.Checked = My.Settings.BackupDBOnClose
        txtBackupFolder.Text = My.Settings.BackupFolder
        chkBackupImages.Checked = My.Settings.BackupImages
        chkSuppressExitMessage.Checked = My.Settings.SuppressExitMessage

        chkCostEnabled.Checked = My.Settings.CostEnabled
        txtCurrencySymbol.Text = My.Settings.CurrencySymbol
        chkQuantityEnabled.Checked = My.Settings.QuantityEnabled
        chkPermCheckoutEnabled.Checked = My.Settings.PermCheckoutEnabled
        chkBarcodesEnabled.Checked = My.Settings.BarcodesEnabled
        chkForceUniqueBarcodes.Checked = My.Settings.ForceUniqueBarcodes
        chkSerialNumbersEnabled.Checked = My.Settings.SerialNumbersEnabled
        chkForceUniqueSerial.Checked = My.Settings.ForceUniqueSerial
        chkModelNumberEnabled.Checked = My.Settings.ModelNumberEnabled
        chkLocationEnabled.Checked = My.Settings.LocationEnabled
        chkImagesEnabled.Checked = My.Settings.ImagesEnabled
        chkHideDisabledFields.Checked = My.Settings.HideDisabledFields

        ' frmItemsEdit treats any value other than AlwaysUpdate/NeverUpdate as AlwaysAsk.
        Select Case My.Settings.ItemUpdatePrompt
            Case "AlwaysUpdate"
                rbAlwaysUpdate.Checked = True
            Case "NeverUpdate"
                rbNeverUpdate.Checked = True
            Case Else
                rbAlwaysAsk.Checked = True
        End Select

        txtDefaultCheckedOutTo.Text = My.Settings.DefaultCheckedOutTo
        chkCheckInQtyEqualsQtyOut.Checked = My.Settings.CheckInQtyEqualsQtyOut
        chkAllowDeleteHistoryOption.Checked = My.Settings.AllowDeleteHistoryOption
        chkAllowDeleteHistory.Checked = My.Settings.AllowDeleteHistory

        ' Unregistered copies have these forced off at start-up (frmSplash); keep them off here.
        If frmMain.Registered = False Then
            chkCheckForUpdatesOnLaunch.Checked = False
            chkBackupDBOnClose.Checked = False
            chkAllowDeleteHistory.Checked = False
            rbAlwaysAsk.Checked = True
        End If
        ' Locks these controls so the values forced off above cannot be ticked again, and
        ' btnSave_Click still combines them with Registered in case they are.
        chkCheckForUpdatesOnLaunch.Enabled = frmMain.Registered
        chkBackupDBOnClose.Enabled = frmMain.Registered
        grpItemUpdate.Enabled = frmMain.Registered
        lblRegisteredOnly.Visible = Not frmMain.Registered
        ' Called directly because assigning chkAllowDeleteHistoryOption.Checked above raises
        ' CheckedChanged only when the value changes, and then it runs before
        ' chkAllowDeleteHistory has been loaded. This call applies the rule to the final values.
        sSetAllowDeleteHistoryEnabled()
        ' Always opens on the first tab, whichever tab was showing when the form last closed.
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' frmSplash clears AllowDeleteHistory whenever AllowDeleteHistoryOption is off, so the
    ''' history delete checkbox is only available while the option is on.
    ''' </summary>
    Private Sub sSetAllowDeleteHistoryEnabled()
        ' Unticking the option also clears the history box, so ticking the option again does not
        ' bring the earlier tick back.
        If chkAllowDeleteHistoryOption.Checked = False Then
            chkAllowDeleteHistory.Checked = False
        End If
        ' Uses the non-short-circuit And on two Booleans; the box is enabled only when the copy is
        ' registered and the option is ticked.
        chkAllowDeleteHistory.Enabled = frmMain.Registered And chkAllowDeleteHistoryOption.Checked
    End Sub

    Private Sub chkAllowDeleteHistoryOption_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllowDeleteHistoryOption.CheckedChanged
        sSetAllowDeleteHistoryEnabled()
    End Sub

    Private Sub btnCheckNow_Click(sender As Object, e As EventArgs) Handles btnCheckNow.Click
        ' The flag is set before Main runs so that it can read it.
        CheckNowButtonPushed = True
        Call clsCheckForUpdate.Main
    End Sub

    Private Sub btnBrowseBackupFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseBackupFolder.Click
        ' Starts the browser at the folder currently typed; the text box changes only on OK, so a
        ' cancelled browse keeps the old path.
        FolderBrowserDialog1.SelectedPath = txtBackupFolder.Text
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then
            txtBackupFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Combining with Registered stores False for unregistered copies even if the box is
        ' ticked. For example, Registered False and Checked True give False.
        My.Settings.CheckForUpdatesOnLaunch = chkCheckForUpdatesOnLaunch.Checked And frmMain.Registered
        My.Settings.BackupDBOnClose = chkBackupDBOnClose.Checked And frmMain.Registered
        My.Settings.BackupFolder = txtBackupFolder.Text
        My.Settings.BackupImages = chkBackupImages.Checked
        My.Settings.SuppressExitMessage = chkSuppressExitMessage.Checked

        My.Settings.CostEnabled = chkCostEnabled.Checked
        My.Settings.CurrencySymbol = txtCurrencySymbol.Text
        My.Settings.QuantityEnabled = chkQuantityEnabled.Checked
        My.Settings.PermCheckoutEnabled = chkPermCheckoutEnabled.Checked
        My.Settings.BarcodesEnabled = chkBarcodesEnabled.Checked
        My.Settings.ForceUniqueBarcodes = chkForceUniqueBarcodes.Checked
        My.Settings.SerialNumbersEnabled = chkSerialNumbersEnabled.Checked
        My.Settings.ForceUniqueSerial = chkForceUniqueSerial.Checked
        My.Settings.ModelNumberEnabled = chkModelNumberEnabled.Checked
        My.Settings.LocationEnabled = chkLocationEnabled.Checked
        My.Settings.ImagesEnabled = chkImagesEnabled.Checked
        My.Settings.HideDisabledFields = chkHideDisabledFields.Checked

        ' Unregistered copies always store AlwaysAsk. Otherwise the radio buttons decide, and
        ' NeverUpdate is written when neither of the first two is checked.
        If frmMain.Registered = False Or rbAlwaysAsk.Checked Then
            My.Settings.ItemUpdatePrompt = "AlwaysAsk"
        ElseIf rbAlwaysUpdate.Checked Then
            My.Settings.ItemUpdatePrompt = "AlwaysUpdate"
        Else
            My.Settings.ItemUpdatePrompt = "NeverUpdate"
        End If

        My.Settings.DefaultCheckedOutTo = txtDefaultCheckedOutTo.Text
        My.Settings.CheckInQtyEqualsQtyOut = chkCheckInQtyEqualsQtyOut.Checked
        My.Settings.AllowDeleteHistoryOption = chkAllowDeleteHistoryOption.Checked
        ' Stored True only when the box, the option and registration are all True, the same rule
        ' that sSetAllowDeleteHistoryEnabled applies on screen.
        My.Settings.AllowDeleteHistory = chkAllowDeleteHistory.Checked And chkAllowDeleteHistoryOption.Checked And frmMain.Registered
        ' Persists all the values above to the user settings; btnCancel_Click closes without
        ' writing any of them.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
