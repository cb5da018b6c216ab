<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemsSet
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.btnEditSelected = New System.Windows.Forms.Button()
        Me.btnRemoveQty = New System.Windows.Forms.Button()
        Me.btnViewPicture = New System.Windows.Forms.Button()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.btnDeleteSelected = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New Global.InventoryManager.DataSet1()
        Me.cbxAllTypes = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckedOut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PermanentCheckOut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CheckedOutTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkOutNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemLocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InventoryItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryItemsTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.InventoryTypesTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAddNew)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnEditSelected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnRemoveQty)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnViewPicture)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnOptions)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnDeleteSelected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboTypes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbxAllTypes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtBarcode)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(984, 461)
        Me.SplitContainer1.SplitterDistance = 80
        Me.SplitContainer1.TabIndex = 0
        '
        'btnAddNew
        '
        Me.btnAddNew.Image = Global.InventoryManager.My.Resources.Resources.Add
        Me.btnAddNew.Location = New System.Drawing.Point(12, 3)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(100, 39)
        Me.btnAddNew.TabIndex = 0
        Me.btnAddNew.Text = "Add New"
        Me.btnAddNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnEditSelected
        '
        Me.btnEditSelected.Image = Global.InventoryManager.My.Resources.Resources.Modify
        Me.btnEditSelected.Location = New System.Drawing.Point(118, 3)
        Me.btnEditSelected.Name = "btnEditSelected"
        Me.btnEditSelected.Size = New System.Drawing.Size(127, 39)
        Me.btnEditSelected.TabIndex = 1
        Me.btnEditSelected.Text = "Edit Selected"
        Me.btnEditSelected.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEditSelected.UseVisualStyleBackColor = True
        '
        'btnRemoveQty
        '
        Me.btnRemoveQty.Image = Global.InventoryManager.My.Resources.Resources.RemoveQty
        Me.btnRemoveQty.Location = New System.Drawing.Point(251, 3)
        Me.btnRemoveQty.Name = "btnRemoveQty"
        Me.btnRemoveQty.Size = New System.Drawing.Size(140, 39)
        Me.btnRemoveQty.TabIndex = 2
        Me.btnRemoveQty.Text = "Remove Quantity"
        Me.btnRemoveQty.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveQty.UseVisualStyleBackColor = True
        '
        'btnViewPicture
        '
        Me.btnViewPicture.Location = New System.Drawing.Point(397, 3)
        Me.btnViewPicture.Name = "btnViewPicture"
        Me.btnViewPicture.Size = New System.Drawing.Size(110, 39)
        Me.btnViewPicture.TabIndex = 3
        Me.btnViewPicture.Text = "View Picture"
        Me.btnViewPicture.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.Image = Global.InventoryManager.My.Resources.Resources.Options
        Me.btnOptions.Location = New System.Drawing.Point(513, 3)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(150, 39)
        Me.btnOptions.TabIndex = 4
        Me.btnOptions.Text = "Show/Hide Columns"
        Me.btnOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.Image = Global.InventoryManager.My.Resources.Resources.Cancel
        Me.btnDeleteSelected.Location = New System.Drawing.Point(837, 3)
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Size = New System.Drawing.Size(135, 39)
        Me.btnDeleteSelected.TabIndex = 5
        Me.btnDeleteSelected.Text = "Delete Selected"
        Me.btnDeleteSelected.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteSelected.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Type:"
        '
        'cboTypes
        '
        Me.cboTypes.DataSource = Me.InventoryTypesBindingSource
        Me.cboTypes.DisplayMember = "InvTypeName"
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypes.FormattingEnabled = True
        Me.cboTypes.Location = New System.Drawing.Point(52, 52)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(169, 21)
        Me.cboTypes.TabIndex = 7
        Me.cboTypes.ValueMember = "InvTypeID"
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
        'cbxAllTypes
        '
        Me.cbxAllTypes.AutoSize = True
        Me.cbxAllTypes.Location = New System.Drawing.Point(227, 54)
        Me.cbxAllTypes.Name = "cbxAllTypes"
        Me.cbxAllTypes.Size = New System.Drawing.Size(69, 17)
        Me.cbxAllTypes.TabIndex = 8
        Me.cbxAllTypes.Text = "All Types"
        Me.cbxAllTypes.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(318, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Barcode:"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(374, 52)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(177, 20)
        Me.txtBarcode.TabIndex = 10
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemID, Me.ItemTypeName, Me.ItemName, Me.ItemDescription, Me.Barcode, Me.ItemCost, Me.CheckedOut, Me.PermanentCheckOut, Me.CheckedOutTo, Me.ChkOutNotes, Me.Quantity, Me.QtyOut, Me.SerialNumber, Me.ModelNumber, Me.ItemLocation})
        Me.DataGridView1.DataSource = Me.InventoryItemsBindingSource
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(984, 377)
        Me.DataGridView1.TabIndex = 0
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "InvItemID"
        Me.ItemID.HeaderText = "Item ID"
        Me.ItemID.MinimumWidth = 10
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.Width = 50
        '
        'ItemTypeName
        '
        Me.ItemTypeName.DataPropertyName = "InventoryTypeName"
        Me.ItemTypeName.HeaderText = "Type Name"
        Me.ItemTypeName.MinimumWidth = 10
        Me.ItemTypeName.Name = "ItemTypeName"
        Me.ItemTypeName.ReadOnly = True
        Me.ItemTypeName.Width = 90
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "InvItemName"
        Me.ItemName.HeaderText = "Item Name"
        Me.ItemName.MinimumWidth = 10
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.Width = 120
        '
        'ItemDescription
        '
        Me.ItemDescription.DataPropertyName = "InvItemDescription"
        Me.ItemDescription.HeaderText = "Item Description"
        Me.ItemDescription.MinimumWidth = 10
        Me.ItemDescription.Name = "ItemDescription"
        Me.ItemDescription.ReadOnly = True
        Me.ItemDescription.Width = 180
        '
        'Barcode
        '
        Me.Barcode.DataPropertyName = "Barcode"
        Me.Barcode.HeaderText = "Barcode"
        Me.Barcode.MinimumWidth = 10
        Me.Barcode.Name = "Barcode"
        Me.Barcode.ReadOnly = True
        Me.Barcode.Width = 90
        '
        'ItemCost
        '
        Me.ItemCost.DataPropertyName = "InvItemCost"
        DataGridViewCellStyle1.Format = "N2"
        Me.ItemCost.DefaultCellStyle = DataGridViewCellStyle1
        Me.ItemCost.HeaderText = "Cost"
        Me.ItemCost.MinimumWidth = 10
        Me.ItemCost.Name = "ItemCost"
        Me.ItemCost.ReadOnly = True
        Me.ItemCost.Width = 60
        '
        'CheckedOut
        '
        Me.CheckedOut.DataPropertyName = "CheckedOut"
        Me.CheckedOut.HeaderText = "Checked Out"
        Me.CheckedOut.MinimumWidth = 10
        Me.CheckedOut.Name = "CheckedOut"
        Me.CheckedOut.ReadOnly = True
        Me.CheckedOut.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CheckedOut.Width = 60
        '
        'PermanentCheckOut
        '
        Me.PermanentCheckOut.DataPropertyName = "PermanentCheckOut"
        Me.PermanentCheckOut.HeaderText = "Permanent CheckOut"
        Me.PermanentCheckOut.MinimumWidth = 10
        Me.PermanentCheckOut.Name = "PermanentCheckOut"
        Me.PermanentCheckOut.ReadOnly = True
        Me.PermanentCheckOut.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PermanentCheckOut.Width = 70
        '
        'CheckedOutTo
        '
        Me.CheckedOutTo.DataPropertyName = "CheckedOutTo"
        Me.CheckedOutTo.HeaderText = "Checked Out To"
        Me.CheckedOutTo.MinimumWidth = 10
        Me.CheckedOutTo.Name = "CheckedOutTo"
        Me.CheckedOutTo.ReadOnly = True
        Me.CheckedOutTo.Width = 100
        '
        'ChkOutNotes
        '
        Me.ChkOutNotes.DataPropertyName = "ChkOutNotes"
        Me.ChkOutNotes.HeaderText = "Check Out Notes"
        Me.ChkOutNotes.MinimumWidth = 10
        Me.ChkOutNotes.Name = "ChkOutNotes"
        Me.ChkOutNotes.ReadOnly = True
        Me.ChkOutNotes.Width = 120
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        Me.Quantity.HeaderText = "Quantity On Hand"
        Me.Quantity.MinimumWidth = 10
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Width = 60
        '
        'QtyOut
        '
        Me.QtyOut.DataPropertyName = "QtyOut"
        Me.QtyOut.HeaderText = "Quantity Out"
        Me.QtyOut.MinimumWidth = 10
        Me.QtyOut.Name = "QtyOut"
        Me.QtyOut.ReadOnly = True
        Me.QtyOut.Width = 60
        '
        'SerialNumber
        '
        Me.SerialNumber.DataPropertyName = "SerialNumber"
        Me.SerialNumber.HeaderText = "Serial Number"
        Me.SerialNumber.MinimumWidth = 10
        Me.SerialNumber.Name = "SerialNumber"
        Me.SerialNumber.ReadOnly = True
        Me.SerialNumber.Width = 90
        '
        'ModelNumber
        '
        Me.ModelNumber.DataPropertyName = "ModelNumber"
        Me.ModelNumber.HeaderText = "Model Number"
        Me.ModelNumber.MinimumWidth = 10
        Me.ModelNumber.Name = "ModelNumber"
        Me.ModelNumber.ReadOnly = True
        Me.ModelNumber.Width = 90
        '
        'ItemLocation
        '
        Me.ItemLocation.DataPropertyName = "Location"
        Me.ItemLocation.HeaderText = "Location"
        Me.ItemLocation.MinimumWidth = 10
        Me.ItemLocation.Name = "ItemLocation"
        Me.ItemLocation.ReadOnly = True
        Me.ItemLocation.Width = 90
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
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'frmItemsSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 461)
        Me.Controls.Add(Me.SplitContainer1)
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "frmItemsSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Items"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents btnAddNew As Button
    Friend WithEvents btnEditSelected As Button
    Friend WithEvents btnRemoveQty As Button
    Friend WithEvents btnViewPicture As Button
    Friend WithEvents btnOptions As Button
    Friend WithEvents btnDeleteSelected As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents cbxAllTypes As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBarcode As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DataSet1 As Global.InventoryManager.DataSet1
    Friend WithEvents InventoryItemsBindingSource As BindingSource
    Friend WithEvents InventoryItemsTableAdapter As Global.InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents InventoryTypesBindingSource As BindingSource
    Friend WithEvents InventoryTypesTableAdapter As Global.InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents ItemID As DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeName As DataGridViewTextBoxColumn
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents ItemDescription As DataGridViewTextBoxColumn
    Friend WithEvents Barcode As DataGridViewTextBoxColumn
    Friend WithEvents ItemCost As DataGridViewTextBoxColumn
    Friend WithEvents CheckedOut As DataGridViewCheckBoxColumn
    Friend WithEvents PermanentCheckOut As DataGridViewCheckBoxColumn
    Friend WithEvents CheckedOutTo As DataGridViewTextBoxColumn
    Friend WithEvents ChkOutNotes As DataGridViewTextBoxColumn
    Friend WithEvents Quantity As DataGridViewTextBoxColumn
    Friend WithEvents QtyOut As DataGridViewTextBoxColumn
    Friend WithEvents SerialNumber As DataGridViewTextBoxColumn
    Friend WithEvents ModelNumber As DataGridViewTextBoxColumn
    Friend WithEvents ItemLocation As DataGridViewTextBoxColumn
End Class
