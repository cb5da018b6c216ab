<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.tpItems = New System.Windows.Forms.TabPage()
        Me.tpCheckOut = New System.Windows.Forms.TabPage()
        Me.grpUpdates = New System.Windows.Forms.GroupBox()
        Me.chkCheckForUpdatesOnLaunch = New System.Windows.Forms.CheckBox()
        Me.btnCheckNow = New System.Windows.Forms.Button()
        Me.grpBackup = New System.Windows.Forms.GroupBox()
        Me.chkBackupDBOnClose = New System.Windows.Forms.CheckBox()
        Me.chkBackupImages = New System.Windows.Forms.CheckBox()
        Me.lblBackupFolder = New System.Windows.Forms.Label()
        Me.txtBackupFolder = New System.Windows.Forms.TextBox()
        Me.btnBrowseBackupFolder = New System.Windows.Forms.Button()
        Me.chkSuppressExitMessage = New System.Windows.Forms.CheckBox()
        Me.lblRegisteredOnly = New System.Windows.Forms.Label()
        Me.grpFields = New System.Windows.Forms.GroupBox()
        Me.chkCostEnabled = New System.Windows.Forms.CheckBox()
        Me.lblCurrencySymbol = New System.Windows.Forms.Label()
        Me.txtCurrencySymbol = New System.Windows.Forms.TextBox()
        Me.chkQuantityEnabled = New System.Windows.Forms.CheckBox()
        Me.chkPermCheckoutEnabled = New System.Windows.Forms.CheckBox()
        Me.chkImagesEnabled = New System.Windows.Forms.CheckBox()
        Me.chkLocationEnabled = New System.Windows.Forms.CheckBox()
        Me.chkModelNumberEnabled = New System.Windows.Forms.CheckBox()
        Me.chkBarcodesEnabled = New System.Windows.Forms.CheckBox()
        Me.chkForceUniqueBarcodes = New System.Windows.Forms.CheckBox()
        Me.chkSerialNumbersEnabled = New System.Windows.Forms.CheckBox()
        Me.chkForceUniqueSerial = New System.Windows.Forms.CheckBox()
        Me.chkHideDisabledFields = New System.Windows.Forms.CheckBox()
        Me.grpItemUpdate = New System.Windows.Forms.GroupBox()
        Me.rbAlwaysAsk = New System.Windows.Forms.RadioButton()
        Me.rbAlwaysUpdate = New System.Windows.Forms.RadioButton()
        Me.rbNeverUpdate = New System.Windows.Forms.RadioButton()
        Me.grpCheckOut = New System.Windows.Forms.GroupBox()
        Me.lblDefaultCheckedOutTo = New System.Windows.Forms.Label()
        Me.txtDefaultCheckedOutTo = New System.Windows.Forms.TextBox()
        Me.chkCheckInQtyEqualsQtyOut = New System.Windows.Forms.CheckBox()
        Me.grpHistory = New System.Windows.Forms.GroupBox()
        Me.chkAllowDeleteHistoryOption = New System.Windows.Forms.CheckBox()
        Me.chkAllowDeleteHistory = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpItems.SuspendLayout()
        Me.tpCheckOut.SuspendLayout()
        Me.grpUpdates.SuspendLayout()
        Me.grpBackup.SuspendLayout()
        Me.grpFields.SuspendLayout()
        Me.grpItemUpdate.SuspendLayout()
        Me.grpCheckOut.SuspendLayout()
        Me.grpHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpGeneral)
        Me.TabControl1.Controls.Add(Me.tpItems)
        Me.TabControl1.Controls.Add(Me.tpCheckOut)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(396, 340)
        Me.TabControl1.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.grpUpdates)
        Me.tpGeneral.Controls.Add(Me.grpBackup)
        Me.tpGeneral.Controls.Add(Me.chkSuppressExitMessage)
        Me.tpGeneral.Controls.Add(Me.lblRegisteredOnly)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(388, 314)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'tpItems
        '
        Me.tpItems.Controls.Add(Me.grpFields)
        Me.tpItems.Controls.Add(Me.grpItemUpdate)
        Me.tpItems.Location = New System.Drawing.Point(4, 22)
        Me.tpItems.Name = "tpItems"
        Me.tpItems.Padding = New System.Windows.Forms.Padding(3)
        Me.tpItems.Size = New System.Drawing.Size(388, 314)
        Me.tpItems.TabIndex = 1
        Me.tpItems.Text = "Items"
        Me.tpItems.UseVisualStyleBackColor = True
        '
        'tpCheckOut
        '
        Me.tpCheckOut.Controls.Add(Me.grpCheckOut)
        Me.tpCheckOut.Controls.Add(Me.grpHistory)
        Me.tpCheckOut.Location = New System.Drawing.Point(4, 22)
        Me.tpCheckOut.Name = "tpCheckOut"
        Me.tpCheckOut.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCheckOut.Size = New System.Drawing.Size(388, 314)
        Me.tpCheckOut.TabIndex = 2
        Me.tpCheckOut.Text = "Check Out / In"
        Me.tpCheckOut.UseVisualStyleBackColor = True
        '
        'grpUpdates
        '
        Me.grpUpdates.Controls.Add(Me.chkCheckForUpdatesOnLaunch)
        Me.grpUpdates.Controls.Add(Me.btnCheckNow)
        Me.grpUpdates.Location = New System.Drawing.Point(6, 6)
        Me.grpUpdates.Name = "grpUpdates"
        Me.grpUpdates.Size = New System.Drawing.Size(376, 56)
        Me.grpUpdates.TabIndex = 0
        Me.grpUpdates.TabStop = False
        Me.grpUpdates.Text = "Updates"
        '
        'chkCheckForUpdatesOnLaunch
        '
        Me.chkCheckForUpdatesOnLaunch.AutoSize = True
        Me.chkCheckForUpdatesOnLaunch.Location = New System.Drawing.Point(12, 24)
        Me.chkCheckForUpdatesOnLaunch.Name = "chkCheckForUpdatesOnLaunch"
        Me.chkCheckForUpdatesOnLaunch.Size = New System.Drawing.Size(164, 17)
        Me.chkCheckForUpdatesOnLaunch.TabIndex = 0
        Me.chkCheckForUpdatesOnLaunch.Text = "Check for updates on launch"
        Me.chkCheckForUpdatesOnLaunch.UseVisualStyleBackColor = True
        '
        'btnCheckNow
        '
        Me.btnCheckNow.Location = New System.Drawing.Point(283, 20)
        Me.btnCheckNow.Name = "btnCheckNow"
        Me.btnCheckNow.Size = New System.Drawing.Size(85, 23)
        Me.btnCheckNow.TabIndex = 1
        Me.btnCheckNow.Text = "Check Now"
        Me.btnCheckNow.UseVisualStyleBackColor = True
        '
        'grpBackup
        '
        Me.grpBackup.Controls.Add(Me.chkBackupDBOnClose)
        Me.grpBackup.Controls.Add(Me.chkBackupImages)
        Me.grpBackup.Controls.Add(Me.lblBackupFolder)
        Me.grpBackup.Controls.Add(Me.txtBackupFolder)
        Me.grpBackup.Controls.Add(Me.btnBrowseBackupFolder)
        Me.grpBackup.Location = New System.Drawing.Point(6, 68)
        Me.grpBackup.Name = "grpBackup"
        Me.grpBackup.Size = New System.Drawing.Size(376, 104)
        Me.grpBackup.TabIndex = 1
        Me.grpBackup.TabStop = False
        Me.grpBackup.Text = "Backup"
        '
        'chkBackupDBOnClose
        '
        Me.chkBackupDBOnClose.AutoSize = True
        Me.chkBackupDBOnClose.Location = New System.Drawing.Point(12, 22)
        Me.chkBackupDBOnClose.Name = "chkBackupDBOnClose"
        Me.chkBackupDBOnClose.Size = New System.Drawing.Size(154, 17)
        Me.chkBackupDBOnClose.TabIndex = 0
        Me.chkBackupDBOnClose.Text = "Back up database on close"
        Me.chkBackupDBOnClose.UseVisualStyleBackColor = True
        '
        'chkBackupImages
        '
        Me.chkBackupImages.AutoSize = True
        Me.chkBackupImages.Location = New System.Drawing.Point(12, 45)
        Me.chkBackupImages.Name = "chkBackupImages"
        Me.chkBackupImages.Size = New System.Drawing.Size(145, 17)
        Me.chkBackupImages.TabIndex = 1
        Me.chkBackupImages.Text = "Include images in backup"
        Me.chkBackupImages.UseVisualStyleBackColor = True
        '
        'lblBackupFolder
        '
        Me.lblBackupFolder.AutoSize = True
        Me.lblBackupFolder.Location = New System.Drawing.Point(9, 74)
        Me.lblBackupFolder.Name = "lblBackupFolder"
        Me.lblBackupFolder.Size = New System.Drawing.Size(75, 13)
        Me.lblBackupFolder.TabIndex = 2
        Me.lblBackupFolder.Text = "Backup folder:"
        '
        'txtBackupFolder
        '
        Me.txtBackupFolder.Location = New System.Drawing.Point(90, 71)
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.Size = New System.Drawing.Size(187, 20)
        Me.txtBackupFolder.TabIndex = 3
        '
        'btnBrowseBackupFolder
        '
        Me.btnBrowseBackupFolder.Location = New System.Drawing.Point(283, 69)
        Me.btnBrowseBackupFolder.Name = "btnBrowseBackupFolder"
        Me.btnBrowseBackupFolder.Size = New System.Drawing.Size(85, 23)
        Me.btnBrowseBackupFolder.TabIndex = 4
        Me.btnBrowseBackupFolder.Text = "Browse..."
        Me.btnBrowseBackupFolder.UseVisualStyleBackColor = True
        '
        'chkSuppressExitMessage
        '
        Me.chkSuppressExitMessage.AutoSize = True
        Me.chkSuppressExitMessage.Location = New System.Drawing.Point(18, 184)
        Me.chkSuppressExitMessage.Name = "chkSuppressExitMessage"
        Me.chkSuppressExitMessage.Size = New System.Drawing.Size(213, 17)
        Me.chkSuppressExitMessage.TabIndex = 2
        Me.chkSuppressExitMessage.Text = "Do not ask for confirmation when exiting"
        Me.chkSuppressExitMessage.UseVisualStyleBackColor = True
        '
        'lblRegisteredOnly
        '
        Me.lblRegisteredOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegisteredOnly.ForeColor = System.Drawing.Color.DarkRed
        Me.lblRegisteredOnly.Location = New System.Drawing.Point(15, 220)
        Me.lblRegisteredOnly.Name = "lblRegisteredOnly"
        Me.lblRegisteredOnly.Size = New System.Drawing.Size(350, 45)
        Me.lblRegisteredOnly.TabIndex = 3
        Me.lblRegisteredOnly.Text = "Checking for updates on launch, backup on close, deleting check out history and updating check out records without asking are for registered users only."
        Me.lblRegisteredOnly.Visible = False
        '
        'grpFields
        '
        Me.grpFields.Controls.Add(Me.chkCostEnabled)
        Me.grpFields.Controls.Add(Me.lblCurrencySymbol)
        Me.grpFields.Controls.Add(Me.txtCurrencySymbol)
        Me.grpFields.Controls.Add(Me.chkQuantityEnabled)
        Me.grpFields.Controls.Add(Me.chkPermCheckoutEnabled)
        Me.grpFields.Controls.Add(Me.chkImagesEnabled)
        Me.grpFields.Controls.Add(Me.chkLocationEnabled)
        Me.grpFields.Controls.Add(Me.chkModelNumberEnabled)
        Me.grpFields.Controls.Add(Me.chkBarcodesEnabled)
        Me.grpFields.Controls.Add(Me.chkForceUniqueBarcodes)
        Me.grpFields.Controls.Add(Me.chkSerialNumbersEnabled)
        Me.grpFields.Controls.Add(Me.chkForceUniqueSerial)
        Me.grpFields.Controls.Add(Me.chkHideDisabledFields)
        Me.grpFields.Location = New System.Drawing.Point(6, 6)
        Me.grpFields.Name = "grpFields"
        Me.grpFields.Size = New System.Drawing.Size(376, 190)
        Me.grpFields.TabIndex = 0
        Me.grpFields.TabStop = False
        Me.grpFields.Text = "Item Fields"
        '
        'chkCostEnabled
        '
        Me.chkCostEnabled.AutoSize = True
        Me.chkCostEnabled.Location = New System.Drawing.Point(12, 22)
        Me.chkCostEnabled.Name = "chkCostEnabled"
        Me.chkCostEnabled.Size = New System.Drawing.Size(47, 17)
        Me.chkCostEnabled.TabIndex = 0
        Me.chkCostEnabled.Text = "Cost"
        Me.chkCostEnabled.UseVisualStyleBackColor = True
        '
        'lblCurrencySymbol
        '
        Me.lblCurrencySymbol.AutoSize = True
        Me.lblCurrencySymbol.Location = New System.Drawing.Point(27, 45)
        Me.lblCurrencySymbol.Name = "lblCurrencySymbol"
        Me.lblCurrencySymbol.Size = New System.Drawing.Size(88, 13)
        Me.lblCurrencySymbol.TabIndex = 1
        Me.lblCurrencySymbol.Text = "Currency symbol:"
        '
        'txtCurrencySymbol
        '
        Me.txtCurrencySymbol.Location = New System.Drawing.Point(121, 42)
        Me.txtCurrencySymbol.Name = "txtCurrencySymbol"
        Me.txtCurrencySymbol.Size = New System.Drawing.Size(40, 20)
        Me.txtCurrencySymbol.TabIndex = 2
        '
        'chkQuantityEnabled
        '
        Me.chkQuantityEnabled.AutoSize = True
        Me.chkQuantityEnabled.Location = New System.Drawing.Point(12, 70)
        Me.chkQuantityEnabled.Name = "chkQuantityEnabled"
        Me.chkQuantityEnabled.Size = New System.Drawing.Size(65, 17)
        Me.chkQuantityEnabled.TabIndex = 3
        Me.chkQuantityEnabled.Text = "Quantity"
        Me.chkQuantityEnabled.UseVisualStyleBackColor = True
        '
        'chkPermCheckoutEnabled
        '
        Me.chkPermCheckoutEnabled.AutoSize = True
        Me.chkPermCheckoutEnabled.Location = New System.Drawing.Point(12, 93)
        Me.chkPermCheckoutEnabled.Name = "chkPermCheckoutEnabled"
        Me.chkPermCheckoutEnabled.Size = New System.Drawing.Size(129, 17)
        Me.chkPermCheckoutEnabled.TabIndex = 4
        Me.chkPermCheckoutEnabled.Text = "Permanent Check Out"
        Me.chkPermCheckoutEnabled.UseVisualStyleBackColor = True
        '
        'chkImagesEnabled
        '
        Me.chkImagesEnabled.AutoSize = True
        Me.chkImagesEnabled.Location = New System.Drawing.Point(12, 116)
        Me.chkImagesEnabled.Name = "chkImagesEnabled"
        Me.chkImagesEnabled.Size = New System.Drawing.Size(60, 17)
        Me.chkImagesEnabled.TabIndex = 5
        Me.chkImagesEnabled.Text = "Images"
        Me.chkImagesEnabled.UseVisualStyleBackColor = True
        '
        'chkLocationEnabled
        '
        Me.chkLocationEnabled.AutoSize = True
        Me.chkLocationEnabled.Location = New System.Drawing.Point(12, 139)
        Me.chkLocationEnabled.Name = "chkLocationEnabled"
        Me.chkLocationEnabled.Size = New System.Drawing.Size(67, 17)
        Me.chkLocationEnabled.TabIndex = 6
        Me.chkLocationEnabled.Text = "Location"
        Me.chkLocationEnabled.UseVisualStyleBackColor = True
        '
        'chkModelNumberEnabled
        '
        Me.chkModelNumberEnabled.AutoSize = True
        Me.chkModelNumberEnabled.Location = New System.Drawing.Point(12, 162)
        Me.chkModelNumberEnabled.Name = "chkModelNumberEnabled"
        Me.chkModelNumberEnabled.Size = New System.Drawing.Size(95, 17)
        Me.chkModelNumberEnabled.TabIndex = 7
        Me.chkModelNumberEnabled.Text = "Model Number"
        Me.chkModelNumberEnabled.UseVisualStyleBackColor = True
        '
        'chkBarcodesEnabled
        '
        Me.chkBarcodesEnabled.AutoSize = True
        Me.chkBarcodesEnabled.Location = New System.Drawing.Point(180, 22)
        Me.chkBarcodesEnabled.Name = "chkBarcodesEnabled"
        Me.chkBarcodesEnabled.Size = New System.Drawing.Size(71, 17)
        Me.chkBarcodesEnabled.TabIndex = 8
        Me.chkBarcodesEnabled.Text = "Barcodes"
        Me.chkBarcodesEnabled.UseVisualStyleBackColor = True
        '
        'chkForceUniqueBarcodes
        '
        Me.chkForceUniqueBarcodes.AutoSize = True
        Me.chkForceUniqueBarcodes.Location = New System.Drawing.Point(195, 45)
        Me.chkForceUniqueBarcodes.Name = "chkForceUniqueBarcodes"
        Me.chkForceUniqueBarcodes.Size = New System.Drawing.Size(143, 17)
        Me.chkForceUniqueBarcodes.TabIndex = 9
        Me.chkForceUniqueBarcodes.Text = "Barcodes must be unique"
        Me.chkForceUniqueBarcodes.UseVisualStyleBackColor = True
        '
        'chkSerialNumbersEnabled
        '
        Me.chkSerialNumbersEnabled.AutoSize = True
        Me.chkSerialNumbersEnabled.Location = New System.Drawing.Point(180, 70)
        Me.chkSerialNumbersEnabled.Name = "chkSerialNumbersEnabled"
        Me.chkSerialNumbersEnabled.Size = New System.Drawing.Size(97, 17)
        Me.chkSerialNumbersEnabled.TabIndex = 10
        Me.chkSerialNumbersEnabled.Text = "Serial Numbers"
        Me.chkSerialNumbersEnabled.UseVisualStyleBackColor = True
        '
        'chkForceUniqueSerial
        '
        Me.chkForceUniqueSerial.AutoSize = True
        Me.chkForceUniqueSerial.Location = New System.Drawing.Point(195, 93)
        Me.chkForceUniqueSerial.Name = "chkForceUniqueSerial"
        Me.chkForceUniqueSerial.Size = New System.Drawing.Size(165, 17)
        Me.chkForceUniqueSerial.TabIndex = 11
        Me.chkForceUniqueSerial.Text = "Serial numbers must be unique"
        Me.chkForceUniqueSerial.UseVisualStyleBackColor = True
        '
        'chkHideDisabledFields
        '
        Me.chkHideDisabledFields.AutoSize = True
        Me.chkHideDisabledFields.Location = New System.Drawing.Point(180, 139)
        Me.chkHideDisabledFields.Name = "chkHideDisabledFields"
        Me.chkHideDisabledFields.Size = New System.Drawing.Size(119, 17)
        Me.chkHideDisabledFields.TabIndex = 12
        Me.chkHideDisabledFields.Text = "Hide disabled fields"
        Me.chkHideDisabledFields.UseVisualStyleBackColor = True
        '
        'grpItemUpdate
        '
        Me.grpItemUpdate.Controls.Add(Me.rbAlwaysAsk)
        Me.grpItemUpdate.Controls.Add(Me.rbAlwaysUpdate)
        Me.grpItemUpdate.Controls.Add(Me.rbNeverUpdate)
        Me.grpItemUpdate.Location = New System.Drawing.Point(6, 202)
        Me.grpItemUpdate.Name = "grpItemUpdate"
        Me.grpItemUpdate.Size = New System.Drawing.Size(376, 100)
        Me.grpItemUpdate.TabIndex = 1
        Me.grpItemUpdate.TabStop = False
        Me.grpItemUpdate.Text = "When an item with check out records is edited"
        '
        'rbAlwaysAsk
        '
        Me.rbAlwaysAsk.AutoSize = True
        Me.rbAlwaysAsk.Location = New System.Drawing.Point(12, 22)
        Me.rbAlwaysAsk.Name = "rbAlwaysAsk"
        Me.rbAlwaysAsk.Size = New System.Drawing.Size(273, 17)
        Me.rbAlwaysAsk.TabIndex = 0
        Me.rbAlwaysAsk.TabStop = True
        Me.rbAlwaysAsk.Text = "Always ask whether to update the check out records"
        Me.rbAlwaysAsk.UseVisualStyleBackColor = True
        '
        'rbAlwaysUpdate
        '
        Me.rbAlwaysUpdate.AutoSize = True
        Me.rbAlwaysUpdate.Location = New System.Drawing.Point(12, 45)
        Me.rbAlwaysUpdate.Name = "rbAlwaysUpdate"
        Me.rbAlwaysUpdate.Size = New System.Drawing.Size(197, 17)
        Me.rbAlwaysUpdate.TabIndex = 1
        Me.rbAlwaysUpdate.TabStop = True
        Me.rbAlwaysUpdate.Text = "Always update the check out records"
        Me.rbAlwaysUpdate.UseVisualStyleBackColor = True
        '
        'rbNeverUpdate
        '
        Me.rbNeverUpdate.AutoSize = True
        Me.rbNeverUpdate.Location = New System.Drawing.Point(12, 68)
        Me.rbNeverUpdate.Name = "rbNeverUpdate"
        Me.rbNeverUpdate.Size = New System.Drawing.Size(193, 17)
        Me.rbNeverUpdate.TabIndex = 2
        Me.rbNeverUpdate.TabStop = True
        Me.rbNeverUpdate.Text = "Never update the check out records"
        Me.rbNeverUpdate.UseVisualStyleBackColor = True
        '
        'grpCheckOut
        '
        Me.grpCheckOut.Controls.Add(Me.lblDefaultCheckedOutTo)
        Me.grpCheckOut.Controls.Add(Me.txtDefaultCheckedOutTo)
        Me.grpCheckOut.Controls.Add(Me.chkCheckInQtyEqualsQtyOut)
        Me.grpCheckOut.Location = New System.Drawing.Point(6, 6)
        Me.grpCheckOut.Name = "grpCheckOut"
        Me.grpCheckOut.Size = New System.Drawing.Size(376, 80)
        Me.grpCheckOut.TabIndex = 0
        Me.grpCheckOut.TabStop = False
        Me.grpCheckOut.Text = "Check Out / Check In"
        '
        'lblDefaultCheckedOutTo
        '
        Me.lblDefaultCheckedOutTo.AutoSize = True
        Me.lblDefaultCheckedOutTo.Location = New System.Drawing.Point(9, 25)
        Me.lblDefaultCheckedOutTo.Name = "lblDefaultCheckedOutTo"
        Me.lblDefaultCheckedOutTo.Size = New System.Drawing.Size(135, 13)
        Me.lblDefaultCheckedOutTo.TabIndex = 0
        Me.lblDefaultCheckedOutTo.Text = "Default ""Checked out to"":"
        '
        'txtDefaultCheckedOutTo
        '
        Me.txtDefaultCheckedOutTo.Location = New System.Drawing.Point(150, 22)
        Me.txtDefaultCheckedOutTo.Name = "txtDefaultCheckedOutTo"
        Me.txtDefaultCheckedOutTo.Size = New System.Drawing.Size(218, 20)
        Me.txtDefaultCheckedOutTo.TabIndex = 1
        '
        'chkCheckInQtyEqualsQtyOut
        '
        Me.chkCheckInQtyEqualsQtyOut.AutoSize = True
        Me.chkCheckInQtyEqualsQtyOut.Location = New System.Drawing.Point(12, 52)
        Me.chkCheckInQtyEqualsQtyOut.Name = "chkCheckInQtyEqualsQtyOut"
        Me.chkCheckInQtyEqualsQtyOut.Size = New System.Drawing.Size(242, 17)
        Me.chkCheckInQtyEqualsQtyOut.TabIndex = 2
        Me.chkCheckInQtyEqualsQtyOut.Text = "Fill quantity checked in with the quantity out"
        Me.chkCheckInQtyEqualsQtyOut.UseVisualStyleBackColor = True
        '
        'grpHistory
        '
        Me.grpHistory.Controls.Add(Me.chkAllowDeleteHistoryOption)
        Me.grpHistory.Controls.Add(Me.chkAllowDeleteHistory)
        Me.grpHistory.Location = New System.Drawing.Point(6, 92)
        Me.grpHistory.Name = "grpHistory"
        Me.grpHistory.Size = New System.Drawing.Size(376, 75)
        Me.grpHistory.TabIndex = 1
        Me.grpHistory.TabStop = False
        Me.grpHistory.Text = "Check Out History"
        '
        'chkAllowDeleteHistoryOption
        '
        Me.chkAllowDeleteHistoryOption.AutoSize = True
        Me.chkAllowDeleteHistoryOption.Location = New System.Drawing.Point(12, 22)
        Me.chkAllowDeleteHistoryOption.Name = "chkAllowDeleteHistoryOption"
        Me.chkAllowDeleteHistoryOption.Size = New System.Drawing.Size(181, 17)
        Me.chkAllowDeleteHistoryOption.TabIndex = 0
        Me.chkAllowDeleteHistoryOption.Text = "Enable the delete history option"
        Me.chkAllowDeleteHistoryOption.UseVisualStyleBackColor = True
        '
        'chkAllowDeleteHistory
        '
        Me.chkAllowDeleteHistory.AutoSize = True
        Me.chkAllowDeleteHistory.Location = New System.Drawing.Point(27, 45)
        Me.chkAllowDeleteHistory.Name = "chkAllowDeleteHistory"
        Me.chkAllowDeleteHistory.Size = New System.Drawing.Size(219, 17)
        Me.chkAllowDeleteHistory.TabIndex = 1
        Me.chkAllowDeleteHistory.Text = "Allow deleting check out history records"
        Me.chkAllowDeleteHistory.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(252, 362)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(333, 362)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select the folder for database backups."
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 397)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.grpHistory.ResumeLayout(False)
        Me.grpHistory.PerformLayout()
        Me.grpCheckOut.ResumeLayout(False)
        Me.grpCheckOut.PerformLayout()
        Me.grpItemUpdate.ResumeLayout(False)
        Me.grpItemUpdate.PerformLayout()
        Me.grpFields.ResumeLayout(False)
        Me.grpFields.PerformLayout()
        Me.grpBackup.ResumeLayout(False)
        Me.grpBackup.PerformLayout()
        Me.grpUpdates.ResumeLayout(False)
        Me.grpUpdates.PerformLayout()
        Me.tpCheckOut.ResumeLayout(False)
        Me.tpCheckOut.PerformLayout()
        Me.tpItems.ResumeLayout(False)
        Me.tpItems.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tpGeneral As TabPage
    Friend WithEvents tpItems As TabPage
    Friend WithEvents tpCheckOut As TabPage
    Friend WithEvents grpUpdates As GroupBox
    Friend WithEvents chkCheckForUpdatesOnLaunch As CheckBox
    Friend WithEvents btnCheckNow As Button
    Friend WithEvents grpBackup As GroupBox
    Friend WithEvents chkBackupDBOnClose As CheckBox
    Friend WithEvents chkBackupImages As CheckBox
    Friend WithEvents lblBackupFolder As Label
    Friend WithEvents txtBackupFolder As TextBox
    Friend WithEvents btnBrowseBackupFolder As Button
    Friend WithEvents chkSuppressExitMessage As CheckBox
    Friend WithEvents lblRegisteredOnly As Label
    Friend WithEvents grpFields As GroupBox
    Friend WithEvents chkCostEnabled As CheckBox
    Friend WithEvents lblCurrencySymbol As Label
    Friend WithEvents txtCurrencySymbol As TextBox
    Friend WithEvents chkQuantityEnabled As CheckBox
    Friend WithEvents chkPermCheckoutEnabled As CheckBox
    Friend WithEvents chkImagesEnabled As CheckBox
    Friend WithEvents chkLocationEnabled As CheckBox
    Friend WithEvents chkModelNumberEnabled As CheckBox
    Friend WithEvents chkBarcodesEnabled As CheckBox
    Friend WithEvents chkForceUniqueBarcodes As CheckBox
    Friend WithEvents chkSerialNumbersEnabled As CheckBox
    Friend WithEvents chkForceUniqueSerial As CheckBox
    Friend WithEvents chkHideDisabledFields As CheckBox
    Friend WithEvents grpItemUpdate As GroupBox
    Friend WithEvents rbAlwaysAsk As RadioButton
    Friend WithEvents rbAlwaysUpdate As RadioButton
    Friend WithEvents rbNeverUpdate As RadioButton
    Friend WithEvents grpCheckOut As GroupBox
    Friend WithEvents lblDefaultCheckedOutTo As Label
    Friend WithEvents txtDefaultCheckedOutTo As TextBox
    Friend WithEvents chkCheckInQtyEqualsQtyOut As CheckBox
    Friend WithEvents grpHistory As GroupBox
    Friend WithEvents chkAllowDeleteHistoryOption As CheckBox
    Friend WithEvents chkAllowDeleteHistory As CheckBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
