<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCurrentlyCheckedout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCurrentlyCheckedout))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckItemInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCheckOutNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.CheckOutID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckedOutTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyCheckedOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PermanentCheckOut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OutNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCheckInNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckOutReportsInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CheckItemInContextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCheckOutDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckOutReportsInfoTableAdapter = New InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter()
        Me.CheckOutInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CheckOutInfoTableAdapter = New InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter()
        Me.InventoryItemsTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClearFilter = New System.Windows.Forms.Button()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.cbxOut = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripPrint, Me.ToolStripPrintPreview, Me.PageSetupToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.ExportExcel
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "&Export To Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(150, 6)
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = Global.InventoryManager.My.Resources.Resources.Print
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.ShortcutKeyDisplayString = ""
        Me.ToolStripPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripPrint.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripPrint.Text = "&Print..."
        '
        'ToolStripPrintPreview
        '
        Me.ToolStripPrintPreview.Image = Global.InventoryManager.My.Resources.Resources.PrintPreview
        Me.ToolStripPrintPreview.Name = "ToolStripPrintPreview"
        Me.ToolStripPrintPreview.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripPrintPreview.Text = "Print Pre&view"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PageSetupToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PageSetupToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.pageSetup
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Set&up"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(150, 6)
        '
        'ToolStripClose
        '
        Me.ToolStripClose.Image = Global.InventoryManager.My.Resources.Resources.Close
        Me.ToolStripClose.Name = "ToolStripClose"
        Me.ToolStripClose.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripClose.Text = "&Close"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckItemInToolStripMenuItem, Me.EditCheckOutNotesToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CheckItemInToolStripMenuItem
        '
        Me.CheckItemInToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.CheckIn
        Me.CheckItemInToolStripMenuItem.Name = "CheckItemInToolStripMenuItem"
        Me.CheckItemInToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.CheckItemInToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CheckItemInToolStripMenuItem.Text = "Check &Item In"
        '
        'EditCheckOutNotesToolStripMenuItem
        '
        Me.EditCheckOutNotesToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.Edit
        Me.EditCheckOutNotesToolStripMenuItem.Name = "EditCheckOutNotesToolStripMenuItem"
        Me.EditCheckOutNotesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditCheckOutNotesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.EditCheckOutNotesToolStripMenuItem.Text = "Edit Check Out Notes"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.Options
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CheckOutID, Me.ItemID, Me.Barcode, Me.TypeName, Me.ItemName, Me.ItemDescription, Me.CheckedOutTo, Me.QtyCheckedOut, Me.DateOut, Me.ItemCost, Me.PermanentCheckOut, Me.OutNotes, Me.dgvCheckInNotes, Me.SerialNumber})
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
        Me.DataGridView1.Size = New System.Drawing.Size(1000, 388)
        Me.DataGridView1.TabIndex = 20
        '
        'CheckOutID
        '
        Me.CheckOutID.DataPropertyName = "CheckOutID"
        Me.CheckOutID.HeaderText = "Chk ID"
        Me.CheckOutID.Name = "CheckOutID"
        Me.CheckOutID.ReadOnly = True
        Me.CheckOutID.Visible = False
        Me.CheckOutID.Width = 30
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        Me.ItemID.HeaderText = "ID"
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
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ChkOutInvItemName"
        Me.ItemName.HeaderText = "Item"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        '
        'ItemDescription
        '
        Me.ItemDescription.DataPropertyName = "ChkOutInvItemDescription"
        Me.ItemDescription.HeaderText = "Description"
        Me.ItemDescription.Name = "ItemDescription"
        Me.ItemDescription.ReadOnly = True
        Me.ItemDescription.Width = 230
        '
        'CheckedOutTo
        '
        Me.CheckedOutTo.DataPropertyName = "CheckedOutTo"
        Me.CheckedOutTo.HeaderText = "Chk'd Out To"
        Me.CheckedOutTo.Name = "CheckedOutTo"
        Me.CheckedOutTo.ReadOnly = True
        '
        'QtyCheckedOut
        '
        Me.QtyCheckedOut.DataPropertyName = "QtyCheckedOut"
        Me.QtyCheckedOut.HeaderText = "Qty Out"
        Me.QtyCheckedOut.Name = "QtyCheckedOut"
        Me.QtyCheckedOut.ReadOnly = True
        Me.QtyCheckedOut.Width = 50
        '
        'DateOut
        '
        Me.DateOut.DataPropertyName = "CheckedOutDate"
        Me.DateOut.HeaderText = "Date Out"
        Me.DateOut.Name = "DateOut"
        Me.DateOut.ReadOnly = True
        Me.DateOut.Width = 110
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
        Me.OutNotes.Width = 120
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckItemInContextMenuItem, Me.EditCheckOutDataToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 48)
        '
        'CheckItemInContextMenuItem
        '
        Me.CheckItemInContextMenuItem.Image = Global.InventoryManager.My.Resources.Resources.CheckIn
        Me.CheckItemInContextMenuItem.Name = "CheckItemInContextMenuItem"
        Me.CheckItemInContextMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CheckItemInContextMenuItem.Text = "Check Item In"
        '
        'EditCheckOutDataToolStripMenuItem
        '
        Me.EditCheckOutDataToolStripMenuItem.Image = Global.InventoryManager.My.Resources.Resources.Edit
        Me.EditCheckOutDataToolStripMenuItem.Name = "EditCheckOutDataToolStripMenuItem"
        Me.EditCheckOutDataToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.EditCheckOutDataToolStripMenuItem.Text = "Edit Check Out Notes"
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
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 505)
        Me.SplitContainer1.SplitterDistance = 113
        Me.SplitContainer1.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClearFilter)
        Me.GroupBox1.Controls.Add(Me.btnFilter)
        Me.GroupBox1.Controls.Add(Me.cbxOut)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.cbxAllTypes)
        Me.GroupBox1.Controls.Add(Me.cboTypes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCheckedOutToFilter)
        Me.GroupBox1.Controls.Add(Me.txtBarcodeFilter)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(811, 103)
        Me.GroupBox1.TabIndex = 4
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(304, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "and"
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
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'frmCurrentlyCheckedout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 529)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(916, 510)
        Me.Name = "frmCurrentlyCheckedout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Currently Checked Out Items"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dlgPrintPreview As PrintPreviewDialog
    Friend WithEvents dlgPrint As PrintDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents DataSet1 As InventoryManager.DataSet1
    Friend WithEvents CheckOutReportsInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CheckOutReportsInfoTableAdapter As InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CheckItemInContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckItemInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckOutInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CheckOutInfoTableAdapter As InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter
    Friend WithEvents EditCheckOutNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCheckOutDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryItemsTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents cbxOut As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxAllTypes As System.Windows.Forms.CheckBox
    Friend WithEvents cboTypes As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCheckedOutToFilter As System.Windows.Forms.TextBox
    Friend WithEvents txtBarcodeFilter As System.Windows.Forms.TextBox
    Friend WithEvents InventoryTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InventoryTypesTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents CheckOutID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckedOutTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCheckedOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PermanentCheckOut As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OutNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCheckInNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
