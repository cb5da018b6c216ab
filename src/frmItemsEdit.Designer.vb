<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemsEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItemsEdit))
        Me.InventoryItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryItemsTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblClickThumb = New System.Windows.Forms.Label()
        Me.lblQtyOut = New System.Windows.Forms.Label()
        Me.txtQtyOut = New System.Windows.Forms.TextBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.cbxRemoveImage = New System.Windows.Forms.CheckBox()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.btnBrowseImage = New System.Windows.Forms.Button()
        Me.cbxPermCheckOut = New System.Windows.Forms.CheckBox()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.txtItemCost = New System.Windows.Forms.TextBox()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.txtModelNumber = New System.Windows.Forms.TextBox()
        Me.lblModelNumber = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pnlQty = New System.Windows.Forms.Panel()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImage.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.pnlQty.SuspendLayout()
        Me.SuspendLayout()
        '
        'InventoryItemsBindingSource
        '
        Me.InventoryItemsBindingSource.DataMember = "InventoryItems"
        Me.InventoryItemsBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'InventoryTypesBindingSource
        '
        Me.InventoryTypesBindingSource.DataMember = "InventoryTypes"
        Me.InventoryTypesBindingSource.DataSource = Me.DataSet1
        '
        'InventoryItemsTableAdapter
        '
        Me.InventoryItemsTableAdapter.ClearBeforeFill = True
        '
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(461, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 60
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'lblClickThumb
        '
        Me.lblClickThumb.AutoSize = True
        Me.lblClickThumb.Location = New System.Drawing.Point(484, 216)
        Me.lblClickThumb.Name = "lblClickThumb"
        Me.lblClickThumb.Size = New System.Drawing.Size(153, 13)
        Me.lblClickThumb.TabIndex = 61
        Me.lblClickThumb.Text = "Click thumbnail for larger image"
        '
        'lblQtyOut
        '
        Me.lblQtyOut.AutoSize = True
        Me.lblQtyOut.Location = New System.Drawing.Point(236, 6)
        Me.lblQtyOut.Name = "lblQtyOut"
        Me.lblQtyOut.Size = New System.Drawing.Size(92, 13)
        Me.lblQtyOut.TabIndex = 90
        Me.lblQtyOut.Text = "Qty Checked Out:"
        '
        'txtQtyOut
        '
        Me.txtQtyOut.Location = New System.Drawing.Point(334, 3)
        Me.txtQtyOut.Name = "txtQtyOut"
        Me.txtQtyOut.Size = New System.Drawing.Size(121, 20)
        Me.txtQtyOut.TabIndex = 89
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(48, 6)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(72, 13)
        Me.lblQty.TabIndex = 88
        Me.lblQty.Text = "Qty On Hand:"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(126, 3)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(104, 20)
        Me.txtQty.TabIndex = 78
        '
        'pnlImage
        '
        Me.pnlImage.Controls.Add(Me.cbxRemoveImage)
        Me.pnlImage.Controls.Add(Me.txtImagePath)
        Me.pnlImage.Controls.Add(Me.lblImage)
        Me.pnlImage.Controls.Add(Me.btnBrowseImage)
        Me.pnlImage.Location = New System.Drawing.Point(0, 270)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(460, 44)
        Me.pnlImage.TabIndex = 90
        '
        'cbxRemoveImage
        '
        Me.cbxRemoveImage.AutoSize = True
        Me.cbxRemoveImage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxRemoveImage.Location = New System.Drawing.Point(3, 26)
        Me.cbxRemoveImage.Name = "cbxRemoveImage"
        Me.cbxRemoveImage.Size = New System.Drawing.Size(137, 17)
        Me.cbxRemoveImage.TabIndex = 8
        Me.cbxRemoveImage.Text = "Remove Current image:"
        Me.cbxRemoveImage.UseVisualStyleBackColor = True
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(126, 5)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(252, 20)
        Me.txtImagePath.TabIndex = 6
        '
        'lblImage
        '
        Me.lblImage.AutoSize = True
        Me.lblImage.Location = New System.Drawing.Point(81, 8)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(39, 13)
        Me.lblImage.TabIndex = 58
        Me.lblImage.Text = "Image:"
        '
        'btnBrowseImage
        '
        Me.btnBrowseImage.Location = New System.Drawing.Point(384, 3)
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
        Me.cbxPermCheckOut.Location = New System.Drawing.Point(8, 196)
        Me.cbxPermCheckOut.Name = "cbxPermCheckOut"
        Me.cbxPermCheckOut.Size = New System.Drawing.Size(134, 17)
        Me.cbxPermCheckOut.TabIndex = 77
        Me.cbxPermCheckOut.Text = "Permanent Check Out:"
        Me.cbxPermCheckOut.UseVisualStyleBackColor = True
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(77, 222)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(43, 13)
        Me.lblCost.TabIndex = 87
        Me.lblCost.Text = "Cost:  $"
        '
        'txtItemCost
        '
        Me.txtItemCost.Location = New System.Drawing.Point(126, 219)
        Me.txtItemCost.MaxLength = 12
        Me.txtItemCost.Name = "txtItemCost"
        Me.txtItemCost.Size = New System.Drawing.Size(329, 20)
        Me.txtItemCost.TabIndex = 78
        Me.txtItemCost.Text = "0.00"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(126, 143)
        Me.txtBarcode.MaxLength = 50
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(329, 20)
        Me.txtBarcode.TabIndex = 75
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(86, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Type:"
        '
        'cboTypes
        '
        Me.cboTypes.DataSource = Me.InventoryTypesBindingSource
        Me.cboTypes.DisplayMember = "InvTypeName"
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypes.FormattingEnabled = True
        Me.cboTypes.Location = New System.Drawing.Point(126, 12)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(329, 21)
        Me.cboTypes.TabIndex = 70
        Me.cboTypes.ValueMember = "InvTypeID"
        '
        'lblBarcode
        '
        Me.lblBarcode.AutoSize = True
        Me.lblBarcode.Location = New System.Drawing.Point(70, 146)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(50, 13)
        Me.lblBarcode.TabIndex = 83
        Me.lblBarcode.Text = "Barcode:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "(optional)"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(380, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 48)
        Me.btnCancel.TabIndex = 86
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(199, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 48)
        Me.btnSave.TabIndex = 85
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(82, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(126, 65)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(329, 46)
        Me.txtDescription.TabIndex = 72
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(126, 39)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(329, 20)
        Me.txtName.TabIndex = 71
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(126, 117)
        Me.txtSerialNumber.MaxLength = 500
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(122, 20)
        Me.txtSerialNumber.TabIndex = 73
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Location = New System.Drawing.Point(44, 120)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(76, 13)
        Me.lblSerialNumber.TabIndex = 92
        Me.lblSerialNumber.Text = "Serial Number:"
        '
        'txtModelNumber
        '
        Me.txtModelNumber.Location = New System.Drawing.Point(334, 117)
        Me.txtModelNumber.MaxLength = 150
        Me.txtModelNumber.Name = "txtModelNumber"
        Me.txtModelNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtModelNumber.TabIndex = 74
        '
        'lblModelNumber
        '
        Me.lblModelNumber.AutoSize = True
        Me.lblModelNumber.Location = New System.Drawing.Point(254, 120)
        Me.lblModelNumber.Name = "lblModelNumber"
        Me.lblModelNumber.Size = New System.Drawing.Size(79, 13)
        Me.lblModelNumber.TabIndex = 96
        Me.lblModelNumber.Text = "Model Number:"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(126, 169)
        Me.txtLocation.MaxLength = 150
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(329, 20)
        Me.txtLocation.TabIndex = 76
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(69, 172)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(51, 13)
        Me.lblLocation.TabIndex = 98
        Me.lblLocation.Text = "Location:"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 316)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(460, 67)
        Me.pnlButtons.TabIndex = 100
        '
        'pnlQty
        '
        Me.pnlQty.Controls.Add(Me.lblQty)
        Me.pnlQty.Controls.Add(Me.txtQty)
        Me.pnlQty.Controls.Add(Me.txtQtyOut)
        Me.pnlQty.Controls.Add(Me.lblQtyOut)
        Me.pnlQty.Location = New System.Drawing.Point(0, 242)
        Me.pnlQty.Name = "pnlQty"
        Me.pnlQty.Size = New System.Drawing.Size(460, 26)
        Me.pnlQty.TabIndex = 80
        '
        'frmItemsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 385)
        Me.Controls.Add(Me.pnlQty)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtModelNumber)
        Me.Controls.Add(Me.lblModelNumber)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.cbxPermCheckOut)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.txtItemCost)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboTypes)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblClickThumb)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmItemsEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Item"
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlQty.ResumeLayout(False)
        Me.pnlQty.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents InventoryItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As InventoryManager.DataSet1
    Friend WithEvents InventoryTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InventoryItemsTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents InventoryTypesTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblClickThumb As Label
    Friend WithEvents lblQtyOut As Label
    Friend WithEvents txtQtyOut As TextBox
    Friend WithEvents lblQty As Label
    Friend WithEvents txtQty As TextBox
    Friend WithEvents pnlImage As Panel
    Friend WithEvents cbxRemoveImage As CheckBox
    Friend WithEvents txtImagePath As TextBox
    Friend WithEvents lblImage As Label
    Friend WithEvents btnBrowseImage As Button
    Friend WithEvents cbxPermCheckOut As CheckBox
    Friend WithEvents lblCost As Label
    Friend WithEvents txtItemCost As TextBox
    Friend WithEvents txtBarcode As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents lblBarcode As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents lblSerialNumber As Label
    Friend WithEvents txtModelNumber As TextBox
    Friend WithEvents lblModelNumber As Label
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents pnlButtons As Panel
    Friend WithEvents pnlQty As Panel
End Class
