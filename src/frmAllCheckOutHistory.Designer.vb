<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllCheckOutHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAllCheckOutHistory))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckItemInToolStripToolMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCheckOutNotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.CheckOutID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyCheckedOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckedOutTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PermanentCheckOut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OutNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCheckInNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckOutReportsInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New Global.InventoryManager.DataSet1()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClearFilter = New System.Windows.Forms.Button()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.cbxIn = New System.Windows.Forms.CheckBox()
        Me.cbxOut = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.cbxAllTypes = New System.Windows.Forms.CheckBox()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCheckedOutToFilter = New System.Windows.Forms.TextBox()
        Me.txtBarcodeFilter = New System.Windows.Forms.TextBox()
        Me.btnRegisterNow = New System.Windows.Forms.Button()
        Me.lblRegister = New System.Windows.Forms.Label()
        Me.btnDeleteSelected = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckItemInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCheckOutNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckOutReportsInfoTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter()
        Me.CheckOutInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CheckOutInfoTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter()
        Me.InventoryItemsTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.InventoryTypesTableAdapter = New Global.InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "PrintPreviewDialog1"
        Me.dlgPrintPreview.Visible = False
        '
        'dlgPrint
        '
        Me.dlgPrint.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(997, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripPrint, Me.ToolStripPrintPreview, Me.ToolStripPageSetup, Me.ToolStripSeparator4, Me.ToolStripClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "&Export To Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(150, 6)
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.ShortcutKeyDisplayString = ""
        Me.ToolStripPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripPrint.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripPrint.Text = "&Print..."
        '
        'ToolStripPrintPreview
        '
        Me.ToolStripPrintPreview.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripPrintPreview.Name = "ToolStripPrintPreview"
        Me.ToolStripPrintPreview.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripPrintPreview.Text = "Print Pre&view"
        '
        'ToolStripPageSetup
        '
        Me.ToolStripPageSetup.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripPageSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripPageSetup.Name = "ToolStripPageSetup"
        Me.ToolStripPageSetup.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripPageSetup.Text = "Page Set&up..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(150, 6)
        '
        'ToolStripClose
        '
        Me.ToolStripClose.Name = "ToolStripClose"
        Me.ToolStripClose.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripClose.Text = "&Close"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRecordToolStripMenuItem, Me.ToolStripSeparator2, Me.CheckItemInToolStripToolMenuItem, Me.EditCheckOutNotesToolStripMenuItem1})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'DeleteRecordToolStripMenuItem
        '
        Me.DeleteRecordToolStripMenuItem.Name = "DeleteRecordToolStripMenuItem"
        Me.DeleteRecordToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteRecordToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.DeleteRecordToolStripMenuItem.Text = "&Delete Selected Row"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(224, 6)
        '
        'CheckItemInToolStripToolMenuItem
        '
        Me.CheckItemInToolStripToolMenuItem.Name = "CheckItemInToolStripToolMenuItem"
        Me.CheckItemInToolStripToolMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.CheckItemInToolStripToolMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CheckItemInToolStripToolMenuItem.Text = "Check &Item In"
        '
        'EditCheckOutNotesToolStripMenuItem1
        '
        Me.EditCheckOutNotesToolStripMenuItem1.Name = "EditCheckOutNotesToolStripMenuItem1"
        Me.EditCheckOutNotesToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditCheckOutNotesToolStripMenuItem1.Size = New System.Drawing.Size(227, 22)
        Me.EditCheckOutNotesToolStripMenuItem1.Text = "Edit Check Out Notes"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptioToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptioToolStripMenuItem
        '
        Me.OptioToolStripMenuItem.Name = "OptioToolStripMenuItem"
        Me.OptioToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.OptioToolStripMenuItem.Text = "&Options..."
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CheckOutID, Me.ItemID, Me.Barcode, Me.TypeName, Me.ItemName, Me.ItemDescription, Me.QtyCheckedOut, Me.CheckedOutTo, Me.DateOut, Me.DateIn, Me.ItemCost, Me.PermanentCheckOut, Me.OutNotes, Me.dgvCheckInNotes, Me.SerialNumber})
        Me.DataGridView1.DataSource = Me.CheckOutReportsInfoBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(997, 391)
        Me.DataGridView1.TabIndex = 16
        Me.DataGridView1.TabStop = False
        '
        'CheckOutID
        '
        Me.CheckOutID.DataPropertyName = "CheckOutID"
        Me.CheckOutID.HeaderText = "ID"
        Me.CheckOutID.Name = "CheckOutID"
        Me.CheckOutID.ReadOnly = True
        Me.CheckOutID.Width = 35
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        Me.ItemID.HeaderText = "Item ID"
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.Width = 40
        '
        'Barcode
        '
        Me.Barcode.DataPropertyName = "Barcode"
        Me.Barcode.HeaderText = "Barcode"
        Me.Barcode.Name = "Barcode"
        Me.Barcode.ReadOnly = True
        Me.Barcode.Width = 70
        '
        'TypeName
        '
        Me.TypeName.DataPropertyName = "ChkOutInvTypeName"
        Me.TypeName.HeaderText = "Type"
        Me.TypeName.Name = "TypeName"
        Me.TypeName.ReadOnly = True
        Me.TypeName.Width = 90
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ChkOutInvItemName"
        Me.ItemName.HeaderText = "Name"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.Width = 90
        '
        'ItemDescription
        '
        Me.ItemDescription.DataPropertyName = "ChkOutInvItemDescription"
        Me.ItemDescription.HeaderText = "Description"
        Me.ItemDescription.Name = "ItemDescription"
        Me.ItemDescription.ReadOnly = True
        Me.ItemDescription.Width = 220
        '
        'QtyCheckedOut
        '
        Me.QtyCheckedOut.DataPropertyName = "QtyCheckedOut"
        Me.QtyCheckedOut.HeaderText = "Qty"
        Me.QtyCheckedOut.Name = "QtyCheckedOut"
        Me.QtyCheckedOut.ReadOnly = True
        Me.QtyCheckedOut.Width = 50
        '
        'CheckedOutTo
        '
        Me.CheckedOutTo.DataPropertyName = "CheckedOutTo"
        Me.CheckedOutTo.HeaderText = "Chk'd Out To"
        Me.CheckedOutTo.Name = "CheckedOutTo"
        Me.CheckedOutTo.ReadOnly = True
        '
        'DateOut
        '
        Me.DateOut.DataPropertyName = "CheckedOutDate"
        Me.DateOut.HeaderText = "Date Out"
        Me.DateOut.Name = "DateOut"
        Me.DateOut.ReadOnly = True
        Me.DateOut.Width = 110
        '
        'DateIn
        '
        Me.DateIn.DataPropertyName = "CheckedInDate"
        Me.DateIn.HeaderText = "Date In"
        Me.DateIn.Name = "DateIn"
        Me.DateIn.ReadOnly = True
        Me.DateIn.Width = 110
        '
        'ItemCost
        '
        Me.ItemCost.DataPropertyName = "ChkOutInvItemCost"
        Me.ItemCost.HeaderText = "Cost"
        Me.ItemCost.Name = "ItemCost"
        Me.ItemCost.ReadOnly = True
        Me.ItemCost.Width = 90
        '
        'PermanentCheckOut
        '
        Me.PermanentCheckOut.DataPropertyName = "PermanentCheckOut"
        Me.PermanentCheckOut.HeaderText = "Perm Chk Out"
        Me.PermanentCheckOut.Name = "PermanentCheckOut"
        Me.PermanentCheckOut.ReadOnly = True
        Me.PermanentCheckOut.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PermanentCheckOut.Width = 75
        '
        'OutNotes
        '
        Me.OutNotes.DataPropertyName = "ChkOutNotes"
        Me.OutNotes.HeaderText = "Out Notes"
        Me.OutNotes.Name = "OutNotes"
        Me.OutNotes.ReadOnly = True
        '
        'dgvCheckInNotes
        '
        Me.dgvCheckInNotes.DataPropertyName = "ChkInNotes"
        Me.dgvCheckInNotes.HeaderText = "In Notes"
        Me.dgvCheckInNotes.Name = "dgvCheckInNotes"
        Me.dgvCheckInNotes.ReadOnly = True
        '
        'SerialNumber
        '
        Me.SerialNumber.DataPropertyName = "SerialNumber"
        Me.SerialNumber.HeaderText = "Serial Number"
        Me.SerialNumber.Name = "SerialNumber"
        Me.SerialNumber.ReadOnly = True
        '
        'CheckOutReportsInfoBindingSource
        '
        Me.CheckOutReportsInfoBindingSource.DataMember = "CheckOutReportsInfo"
        Me.CheckOutReportsInfoBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnRegisterNow)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblRegister)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnDeleteSelected)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(997, 506)
        Me.SplitContainer1.SplitterDistance = 111
        Me.SplitContainer1.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClearFilter)
        Me.GroupBox1.Controls.Add(Me.btnFilter)
        Me.GroupBox1.Controls.Add(Me.cbxIn)
        Me.GroupBox1.Controls.Add(Me.cbxOut)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.cbxAllTypes)
        Me.GroupBox1.Controls.Add(Me.cboTypes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCheckedOutToFilter)
        Me.GroupBox1.Controls.Add(Me.txtBarcodeFilter)
        Me.GroupBox1.Location = New System.Drawing.Point(174, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(811, 103)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Image = Global.InventoryManager.My.Resources.Resources.Funnel_Clear_48
        Me.btnClearFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearFilter.Location = New System.Drawing.Point(686, 42)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(119, 55)
        Me.btnClearFilter.TabIndex = 19
        Me.btnClearFilter.Text = "Clear Filter"
        Me.btnClearFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearFilter.UseVisualStyleBackColor = True
        '
        'btnFilter
        '
        Me.btnFilter.Image = Global.InventoryManager.My.Resources.Resources.Funnel_48
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilter.Location = New System.Drawing.Point(561, 42)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(119, 55)
        Me.btnFilter.TabIndex = 18
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'cbxIn
        '
        Me.cbxIn.AutoSize = True
        Me.cbxIn.Location = New System.Drawing.Point(9, 79)
        Me.cbxIn.Name = "cbxIn"
        Me.cbxIn.Size = New System.Drawing.Size(79, 17)
        Me.cbxIn.TabIndex = 17
        Me.cbxIn.Text = "In between"
        Me.cbxIn.UseVisualStyleBackColor = True
        '
        'cbxOut
        '
        Me.cbxOut.AutoSize = True
        Me.cbxOut.Location = New System.Drawing.Point(9, 48)
        Me.cbxOut.Name = "cbxOut"
        Me.cbxOut.Size = New System.Drawing.Size(87, 17)
        Me.cbxOut.TabIndex = 16
        Me.cbxOut.Text = "Out between"
        Me.cbxOut.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "and"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(304, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "and"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Location = New System.Drawing.Point(335, 77)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker4.TabIndex = 13
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(98, 77)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker3.TabIndex = 12
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(335, 46)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker2.TabIndex = 11
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(98, 46)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker1.TabIndex = 10
        '
        'cbxAllTypes
        '
        Me.cbxAllTypes.AutoSize = True
        Me.cbxAllTypes.Location = New System.Drawing.Point(736, 15)
        Me.cbxAllTypes.Name = "cbxAllTypes"
        Me.cbxAllTypes.Size = New System.Drawing.Size(69, 17)
        Me.cbxAllTypes.TabIndex = 9
        Me.cbxAllTypes.Text = "All Types"
        Me.cbxAllTypes.UseVisualStyleBackColor = True
        '
        'cboTypes
        '
        Me.cboTypes.DataSource = Me.InventoryTypesBindingSource
        Me.cboTypes.DisplayMember = "InvTypeName"
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypes.FormattingEnabled = True
        Me.cboTypes.Location = New System.Drawing.Point(561, 13)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(169, 21)
        Me.cboTypes.TabIndex = 8
        Me.cboTypes.ValueMember = "InvTypeID"
        '
        'InventoryTypesBindingSource
        '
        Me.InventoryTypesBindingSource.DataMember = "InventoryTypes"
        Me.InventoryTypesBindingSource.DataSource = Me.DataSet1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(523, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Type:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(245, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Checked Out To:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Barcode:"
        '
        'txtCheckedOutToFilter
        '
        Me.txtCheckedOutToFilter.Location = New System.Drawing.Point(340, 13)
        Me.txtCheckedOutToFilter.Name = "txtCheckedOutToFilter"
        Me.txtCheckedOutToFilter.Size = New System.Drawing.Size(177, 20)
        Me.txtCheckedOutToFilter.TabIndex = 1
        '
        'txtBarcodeFilter
        '
        Me.txtBarcodeFilter.Location = New System.Drawing.Point(62, 13)
        Me.txtBarcodeFilter.Name = "txtBarcodeFilter"
        Me.txtBarcodeFilter.Size = New System.Drawing.Size(177, 20)
        Me.txtBarcodeFilter.TabIndex = 0
        '
        'btnRegisterNow
        '
        Me.btnRegisterNow.Image = Global.InventoryManager.My.Resources.Resources.Unlock_32
        Me.btnRegisterNow.Location = New System.Drawing.Point(12, 64)
        Me.btnRegisterNow.Name = "btnRegisterNow"
        Me.btnRegisterNow.Size = New System.Drawing.Size(156, 39)
        Me.btnRegisterNow.TabIndex = 2
        Me.btnRegisterNow.Text = "Register Now!"
        Me.btnRegisterNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegisterNow.UseVisualStyleBackColor = True
        '
        'lblRegister
        '
        Me.lblRegister.AutoSize = True
        Me.lblRegister.Location = New System.Drawing.Point(9, 48)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(100, 13)
        Me.lblRegister.TabIndex = 1
        Me.lblRegister.Text = "Want more control?"
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.Image = Global.InventoryManager.My.Resources.Resources.Cancel
        Me.btnDeleteSelected.Location = New System.Drawing.Point(12, 6)
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Size = New System.Drawing.Size(156, 39)
        Me.btnDeleteSelected.TabIndex = 0
        Me.btnDeleteSelected.Text = "Deleted Selected Row"
        Me.btnDeleteSelected.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteSelected.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteItemToolStripMenuItem, Me.ToolStripSeparator1, Me.CheckItemInToolStripMenuItem, Me.EditCheckOutNotesToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 76)
        '
        'DeleteItemToolStripMenuItem
        '
        Me.DeleteItemToolStripMenuItem.Name = "DeleteItemToolStripMenuItem"
        Me.DeleteItemToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.DeleteItemToolStripMenuItem.Text = "Delete Selected Row"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(184, 6)
        '
        'CheckItemInToolStripMenuItem
        '
        Me.CheckItemInToolStripMenuItem.Name = "CheckItemInToolStripMenuItem"
        Me.CheckItemInToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CheckItemInToolStripMenuItem.Text = "Check Item In"
        '
        'EditCheckOutNotesToolStripMenuItem
        '
        Me.EditCheckOutNotesToolStripMenuItem.Name = "EditCheckOutNotesToolStripMenuItem"
        Me.EditCheckOutNotesToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.EditCheckOutNotesToolStripMenuItem.Text = "Edit Check Out Notes"
        '
        'CheckOutReportsInfoTableAdapter
        '
        Me.CheckOutReportsInfoTableAdapter.ClearBeforeFill = True
        '
        'CheckOutInfoBindingSource
        '
        Me.CheckOutInfoBindingSource.DataMember = "CheckOutInfo"
        Me.CheckOutInfoBindingSource.DataSource = Me.DataSet1
        '
        'CheckOutInfoTableAdapter
        '
        Me.CheckOutInfoTableAdapter.ClearBeforeFill = True
        '
        'InventoryItemsTableAdapter
        '
        Me.InventoryItemsTableAdapter.ClearBeforeFill = True
        '
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'frmAllCheckOutHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(997, 530)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1013, 368)
        Me.Name = "frmAllCheckOutHistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Out History"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents dlgPrintPreview As PrintPreviewDialog
    Friend WithEvents dlgPrint As PrintDialog
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripPrint As ToolStripMenuItem
    Friend WithEvents ToolStripPrintPreview As ToolStripMenuItem
    Friend WithEvents ToolStripClose As ToolStripMenuItem
    Friend WithEvents ToolStripPageSetup As ToolStripMenuItem
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents DataSet1 As Global.InventoryManager.DataSet1
    Friend WithEvents CheckOutReportsInfoBindingSource As BindingSource
    Friend WithEvents CheckOutReportsInfoTableAdapter As Global.InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents CheckOutInfoBindingSource As BindingSource
    Friend WithEvents CheckOutInfoTableAdapter As Global.InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents btnDeleteSelected As Button
    Friend WithEvents lblRegister As Label
    Friend WithEvents btnRegisterNow As Button
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteRecordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents DeleteItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CheckItemInToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents CheckItemInToolStripToolMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents EditCheckOutNotesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EditCheckOutNotesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InventoryItemsTableAdapter As Global.InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCheckedOutToFilter As TextBox
    Friend WithEvents txtBarcodeFilter As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cbxAllTypes As CheckBox
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents InventoryTypesBindingSource As BindingSource
    Friend WithEvents InventoryTypesTableAdapter As Global.InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents DateTimePicker4 As DateTimePicker
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents cbxOut As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cbxIn As CheckBox
    Friend WithEvents btnClearFilter As Button
    Friend WithEvents btnFilter As Button
    Friend WithEvents CheckOutID As DataGridViewTextBoxColumn
    Friend WithEvents ItemID As DataGridViewTextBoxColumn
    Friend WithEvents Barcode As DataGridViewTextBoxColumn
    Friend WithEvents TypeName As DataGridViewTextBoxColumn
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents ItemDescription As DataGridViewTextBoxColumn
    Friend WithEvents QtyCheckedOut As DataGridViewTextBoxColumn
    Friend WithEvents CheckedOutTo As DataGridViewTextBoxColumn
    Friend WithEvents DateOut As DataGridViewTextBoxColumn
    Friend WithEvents DateIn As DataGridViewTextBoxColumn
    Friend WithEvents ItemCost As DataGridViewTextBoxColumn
    Friend WithEvents PermanentCheckOut As DataGridViewCheckBoxColumn
    Friend WithEvents OutNotes As DataGridViewTextBoxColumn
    Friend WithEvents dgvCheckInNotes As DataGridViewTextBoxColumn
    Friend WithEvents SerialNumber As DataGridViewTextBoxColumn
End Class
