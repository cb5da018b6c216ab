<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemsAdd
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItemsAdd))
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.InventoryItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryItemsTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnSaveAddSimilar = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSaveAddAnother = New System.Windows.Forms.Button()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.btnBrowseImage = New System.Windows.Forms.Button()
        Me.cbxPermCheckOut = New System.Windows.Forms.CheckBox()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.txtItemCost = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtModelNumber = New System.Windows.Forms.TextBox()
        Me.lblModelNumber = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'InventoryTypesBindingSource
        '
        Me.InventoryTypesBindingSource.DataMember = "InventoryTypes"
        Me.InventoryTypesBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'InventoryItemsBindingSource
        '
        Me.InventoryItemsBindingSource.DataMember = "InventoryItems"
        Me.InventoryItemsBindingSource.DataSource = Me.DataSet1
        '
        'InventoryItemsTableAdapter
        '
        Me.InventoryItemsTableAdapter.ClearBeforeFill = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(5, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 48)
        Me.btnSave.TabIndex = 50
        Me.btnSave.Text = "Save && Close"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Item and close window")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnSaveAddSimilar
        '
        Me.btnSaveAddSimilar.Location = New System.Drawing.Point(248, 3)
        Me.btnSaveAddSimilar.Name = "btnSaveAddSimilar"
        Me.btnSaveAddSimilar.Size = New System.Drawing.Size(115, 48)
        Me.btnSaveAddSimilar.TabIndex = 52
        Me.btnSaveAddSimilar.Text = "Save && Add Similar"
        Me.ToolTip1.SetToolTip(Me.btnSaveAddSimilar, "Save Item, and add a similar item - all fields remain filled in")
        Me.btnSaveAddSimilar.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(377, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 48)
        Me.btnCancel.TabIndex = 53
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSaveAddAnother
        '
        Me.btnSaveAddAnother.Location = New System.Drawing.Point(117, 3)
        Me.btnSaveAddAnother.Name = "btnSaveAddAnother"
        Me.btnSaveAddAnother.Size = New System.Drawing.Size(115, 48)
        Me.btnSaveAddAnother.TabIndex = 51
        Me.btnSaveAddAnother.Text = "Save && Add Another"
        Me.ToolTip1.SetToolTip(Me.btnSaveAddAnother, "Save Item, and add another item - all fields are cleared")
        Me.btnSaveAddAnother.UseVisualStyleBackColor = True
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(123, 116)
        Me.txtSerialNumber.MaxLength = 50
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtSerialNumber.TabIndex = 77
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Location = New System.Drawing.Point(41, 119)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(76, 13)
        Me.lblSerialNumber.TabIndex = 92
        Me.lblSerialNumber.Text = "Serial Number:"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(68, 246)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(49, 13)
        Me.lblQty.TabIndex = 91
        Me.lblQty.Text = "Quantity:"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(123, 243)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(329, 20)
        Me.txtQty.TabIndex = 83
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnSaveAddSimilar)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnSaveAddAnother)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 315)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(464, 57)
        Me.pnlButtons.TabIndex = 90
        '
        'pnlImage
        '
        Me.pnlImage.Controls.Add(Me.txtImagePath)
        Me.pnlImage.Controls.Add(Me.lblImage)
        Me.pnlImage.Controls.Add(Me.btnBrowseImage)
        Me.pnlImage.Location = New System.Drawing.Point(0, 268)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(464, 44)
        Me.pnlImage.TabIndex = 84
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(123, 3)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(252, 20)
        Me.txtImagePath.TabIndex = 6
        '
        'lblImage
        '
        Me.lblImage.AutoSize = True
        Me.lblImage.Location = New System.Drawing.Point(78, 6)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(39, 13)
        Me.lblImage.TabIndex = 53
        Me.lblImage.Text = "Image:"
        '
        'btnBrowseImage
        '
        Me.btnBrowseImage.Location = New System.Drawing.Point(381, 1)
        Me.btnBrowseImage.Name = "btnBrowseImage"
        Me.btnBrowseImage.Size = New System.Drawing.Size(71, 23)
        Me.btnBrowseImage.TabIndex = 7
        Me.btnBrowseImage.Text = "Browse..."
        Me.btnBrowseImage.UseVisualStyleBackColor = True
        '
        'cbxPermCheckOut
        '
        Me.cbxPermCheckOut.AutoSize = True
        Me.cbxPermCheckOut.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxPermCheckOut.Location = New System.Drawing.Point(5, 194)
        Me.cbxPermCheckOut.Name = "cbxPermCheckOut"
        Me.cbxPermCheckOut.Size = New System.Drawing.Size(134, 17)
        Me.cbxPermCheckOut.TabIndex = 81
        Me.cbxPermCheckOut.Text = "Permanent Check Out:"
        Me.cbxPermCheckOut.UseVisualStyleBackColor = True
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(74, 220)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(43, 13)
        Me.lblCost.TabIndex = 89
        Me.lblCost.Text = "Cost:  $"
        '
        'txtItemCost
        '
        Me.txtItemCost.Location = New System.Drawing.Point(123, 217)
        Me.txtItemCost.Name = "txtItemCost"
        Me.txtItemCost.Size = New System.Drawing.Size(329, 20)
        Me.txtItemCost.TabIndex = 82
        Me.txtItemCost.Text = "0.00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(83, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "Type:"
        '
        'cboTypes
        '
        Me.cboTypes.DataSource = Me.InventoryTypesBindingSource
        Me.cboTypes.DisplayMember = "InvTypeName"
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypes.FormattingEnabled = True
        Me.cboTypes.Location = New System.Drawing.Point(123, 12)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(329, 21)
        Me.cboTypes.TabIndex = 74
        Me.cboTypes.ValueMember = "InvTypeID"
        '
        'lblBarcode
        '
        Me.lblBarcode.AutoSize = True
        Me.lblBarcode.Location = New System.Drawing.Point(67, 145)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(50, 13)
        Me.lblBarcode.TabIndex = 87
        Me.lblBarcode.Text = "Barcode:"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(123, 142)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(329, 20)
        Me.txtBarcode.TabIndex = 79
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(58, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "(optional)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Description:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Name:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(123, 65)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(329, 47)
        Me.txtDescription.TabIndex = 76
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(123, 39)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(329, 20)
        Me.txtName.TabIndex = 75
        '
        'txtModelNumber
        '
        Me.txtModelNumber.Location = New System.Drawing.Point(331, 116)
        Me.txtModelNumber.MaxLength = 150
        Me.txtModelNumber.Name = "txtModelNumber"
        Me.txtModelNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtModelNumber.TabIndex = 78
        '
        'lblModelNumber
        '
        Me.lblModelNumber.AutoSize = True
        Me.lblModelNumber.Location = New System.Drawing.Point(251, 119)
        Me.lblModelNumber.Name = "lblModelNumber"
        Me.lblModelNumber.Size = New System.Drawing.Size(79, 13)
        Me.lblModelNumber.TabIndex = 98
        Me.lblModelNumber.Text = "Model Number:"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(123, 168)
        Me.txtLocation.MaxLength = 150
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(329, 20)
        Me.txtLocation.TabIndex = 80
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(66, 171)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(51, 13)
        Me.lblLocation.TabIndex = 100
        Me.lblLocation.Text = "Location:"
        '
        'frmItemsAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 374)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtModelNumber)
        Me.Controls.Add(Me.lblModelNumber)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.cbxPermCheckOut)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.txtItemCost)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboTypes)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmItemsAdd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Item"
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InventoryTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As InventoryManager.DataSet1
    Friend WithEvents InventoryTypesTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents InventoryItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InventoryItemsTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSaveAddSimilar As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSaveAddAnother As System.Windows.Forms.Button
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents btnBrowseImage As System.Windows.Forms.Button
    Friend WithEvents cbxPermCheckOut As System.Windows.Forms.CheckBox
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtItemCost As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTypes As System.Windows.Forms.ComboBox
    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtModelNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblModelNumber As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
End Class
