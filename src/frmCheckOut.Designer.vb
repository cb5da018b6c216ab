<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckOut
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckOut))
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboItems = New System.Windows.Forms.ComboBox()
        Me.InventoryItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtCheckOutTo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.InventoryItemsTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
        Me.CheckOutInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CheckOutInfoTableAdapter = New InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter()
        Me.lblClickThumb = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblFilterCount = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.radFilterContains = New System.Windows.Forms.RadioButton()
        Me.radFilterBegins = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtQtyAvail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQtyOut = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtChkOutNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.btnCheckOut = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnClearBarcodeFilter = New System.Windows.Forms.Button()
        Me.cbxQuickCheckIn = New System.Windows.Forms.CheckBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(28, 7)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(67, 13)
        Me.lblType.TabIndex = 6
        Me.lblType.Text = "Select Type:"
        '
        'cboTypes
        '
        Me.cboTypes.DataSource = Me.InventoryTypesBindingSource
        Me.cboTypes.DisplayMember = "InvTypeName"
        Me.cboTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypes.FormattingEnabled = True
        Me.cboTypes.Location = New System.Drawing.Point(101, 4)
        Me.cboTypes.Name = "cboTypes"
        Me.cboTypes.Size = New System.Drawing.Size(211, 21)
        Me.cboTypes.TabIndex = 2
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Select Item:"
        '
        'cboItems
        '
        Me.cboItems.DataSource = Me.InventoryItemsBindingSource
        Me.cboItems.DisplayMember = "InvItemName"
        Me.cboItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItems.FormattingEnabled = True
        Me.cboItems.Location = New System.Drawing.Point(102, 129)
        Me.cboItems.Name = "cboItems"
        Me.cboItems.Size = New System.Drawing.Size(211, 21)
        Me.cboItems.TabIndex = 4
        Me.cboItems.ValueMember = "InvItemID"
        '
        'InventoryItemsBindingSource
        '
        Me.InventoryItemsBindingSource.DataMember = "InventoryItems"
        Me.InventoryItemsBindingSource.DataSource = Me.DataSet1
        '
        'txtCheckOutTo
        '
        Me.txtCheckOutTo.Location = New System.Drawing.Point(100, 218)
        Me.txtCheckOutTo.Name = "txtCheckOutTo"
        Me.txtCheckOutTo.Size = New System.Drawing.Size(211, 20)
        Me.txtCheckOutTo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Checked out to:"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(100, 21)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(156, 20)
        Me.txtBarcode.TabIndex = 0
        '
        'lblBarcode
        '
        Me.lblBarcode.AutoSize = True
        Me.lblBarcode.Location = New System.Drawing.Point(16, 24)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(78, 13)
        Me.lblBarcode.TabIndex = 12
        Me.lblBarcode.Text = "Scan Barcode:"
        '
        'btnGo
        '
        Me.btnGo.Image = My.Resources.Resources.yes_16
        Me.btnGo.Location = New System.Drawing.Point(262, 19)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(49, 23)
        Me.btnGo.TabIndex = 1
        Me.btnGo.Text = "Go"
        Me.btnGo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Item Description:"
        '
        'txtDesc
        '
        Me.txtDesc.Enabled = False
        Me.txtDesc.Location = New System.Drawing.Point(100, 156)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(211, 37)
        Me.txtDesc.TabIndex = 5
        Me.txtDesc.TabStop = False
        '
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'InventoryItemsTableAdapter
        '
        Me.InventoryItemsTableAdapter.ClearBeforeFill = True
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
        'lblClickThumb
        '
        Me.lblClickThumb.AutoSize = True
        Me.lblClickThumb.Location = New System.Drawing.Point(345, 227)
        Me.lblClickThumb.Name = "lblClickThumb"
        Me.lblClickThumb.Size = New System.Drawing.Size(153, 13)
        Me.lblClickThumb.TabIndex = 63
        Me.lblClickThumb.Text = "Click thumbnail for larger image"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(322, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.lblFilterCount)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFilter)
        Me.GroupBox1.Controls.Add(Me.radFilterContains)
        Me.GroupBox1.Controls.Add(Me.radFilterBegins)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 83)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Item Name Filter"
        '
        'btnClear
        '
        Me.btnClear.Image = My.Resources.Resources.Delete
        Me.btnClear.Location = New System.Drawing.Point(11, 46)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(79, 23)
        Me.btnClear.TabIndex = 64
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblFilterCount
        '
        Me.lblFilterCount.AutoSize = True
        Me.lblFilterCount.Location = New System.Drawing.Point(232, 23)
        Me.lblFilterCount.Name = "lblFilterCount"
        Me.lblFilterCount.Size = New System.Drawing.Size(34, 13)
        Me.lblFilterCount.TabIndex = 8
        Me.lblFilterCount.Text = "4,000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(186, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Results: "
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(96, 48)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(186, 20)
        Me.txtFilter.TabIndex = 2
        '
        'radFilterContains
        '
        Me.radFilterContains.AutoSize = True
        Me.radFilterContains.Location = New System.Drawing.Point(96, 21)
        Me.radFilterContains.Name = "radFilterContains"
        Me.radFilterContains.Size = New System.Drawing.Size(66, 17)
        Me.radFilterContains.TabIndex = 1
        Me.radFilterContains.TabStop = True
        Me.radFilterContains.Text = "Contains"
        Me.radFilterContains.UseVisualStyleBackColor = True
        '
        'radFilterBegins
        '
        Me.radFilterBegins.AutoSize = True
        Me.radFilterBegins.Location = New System.Drawing.Point(11, 21)
        Me.radFilterBegins.Name = "radFilterBegins"
        Me.radFilterBegins.Size = New System.Drawing.Size(79, 17)
        Me.radFilterBegins.TabIndex = 0
        Me.radFilterBegins.TabStop = True
        Me.radFilterBegins.Text = "Begins with"
        Me.radFilterBegins.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSerialNumber)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtQtyAvail)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtQtyOut)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtChkOutNotes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DatePicker)
        Me.Panel1.Controls.Add(Me.btnCheckOut)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cboItems)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCheckOutTo)
        Me.Panel1.Controls.Add(Me.txtDesc)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btnClearBarcodeFilter)
        Me.Panel1.Controls.Add(Me.cboTypes)
        Me.Panel1.Location = New System.Drawing.Point(0, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 450)
        Me.Panel1.TabIndex = 64
        '
        'txtQtyAvail
        '
        Me.txtQtyAvail.Location = New System.Drawing.Point(226, 244)
        Me.txtQtyAvail.Name = "txtQtyAvail"
        Me.txtQtyAvail.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyAvail.TabIndex = 27
        Me.txtQtyAvail.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(187, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Avail:"
        '
        'txtQtyOut
        '
        Me.txtQtyOut.Location = New System.Drawing.Point(100, 244)
        Me.txtQtyOut.Name = "txtQtyOut"
        Me.txtQtyOut.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyOut.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 247)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Qty Out:"
        '
        'txtChkOutNotes
        '
        Me.txtChkOutNotes.AcceptsReturn = True
        Me.txtChkOutNotes.Location = New System.Drawing.Point(100, 269)
        Me.txtChkOutNotes.Multiline = True
        Me.txtChkOutNotes.Name = "txtChkOutNotes"
        Me.txtChkOutNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtChkOutNotes.Size = New System.Drawing.Size(211, 67)
        Me.txtChkOutNotes.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 272)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Notes:"
        '
        'DatePicker
        '
        Me.DatePicker.Location = New System.Drawing.Point(100, 342)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(211, 20)
        Me.DatePicker.TabIndex = 21
        '
        'btnCheckOut
        '
        Me.btnCheckOut.Image = My.Resources.Resources.CheckOut_Main
        Me.btnCheckOut.Location = New System.Drawing.Point(81, 368)
        Me.btnCheckOut.Name = "btnCheckOut"
        Me.btnCheckOut.Size = New System.Drawing.Size(175, 75)
        Me.btnCheckOut.TabIndex = 22
        Me.btnCheckOut.Text = "Check Out"
        Me.btnCheckOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCheckOut.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(62, 345)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Date:"
        '
        'btnClearBarcodeFilter
        '
        Me.btnClearBarcodeFilter.Image = My.Resources.Resources.Delete
        Me.btnClearBarcodeFilter.Location = New System.Drawing.Point(138, 4)
        Me.btnClearBarcodeFilter.Name = "btnClearBarcodeFilter"
        Me.btnClearBarcodeFilter.Size = New System.Drawing.Size(173, 21)
        Me.btnClearBarcodeFilter.TabIndex = 17
        Me.btnClearBarcodeFilter.Text = "Clear Barcode Filter"
        Me.btnClearBarcodeFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearBarcodeFilter.UseVisualStyleBackColor = True
        '
        'cbxQuickCheckIn
        '
        Me.cbxQuickCheckIn.AutoSize = True
        Me.cbxQuickCheckIn.Location = New System.Drawing.Point(102, 3)
        Me.cbxQuickCheckIn.Name = "cbxQuickCheckIn"
        Me.cbxQuickCheckIn.Size = New System.Drawing.Size(106, 17)
        Me.cbxQuickCheckIn.TabIndex = 68
        Me.cbxQuickCheckIn.TabStop = False
        Me.cbxQuickCheckIn.Text = "Quick Check-out"
        Me.cbxQuickCheckIn.UseVisualStyleBackColor = True
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Enabled = False
        Me.txtSerialNumber.Location = New System.Drawing.Point(100, 195)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(211, 20)
        Me.txtSerialNumber.TabIndex = 29
        Me.txtSerialNumber.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Serial Number:"
        '
        'frmCheckOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 502)
        Me.Controls.Add(Me.cbxQuickCheckIn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblClickThumb)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.txtBarcode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCheckOut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Out Item"
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblType As Label
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents InventoryTypesBindingSource As BindingSource
    Friend WithEvents InventoryTypesTableAdapter As DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents Label2 As Label
    Friend WithEvents cboItems As ComboBox
    Friend WithEvents InventoryItemsBindingSource As BindingSource
    Friend WithEvents InventoryItemsTableAdapter As DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents txtCheckOutTo As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckOutInfoBindingSource As BindingSource
    Friend WithEvents CheckOutInfoTableAdapter As DataSet1TableAdapters.CheckOutInfoTableAdapter
    Friend WithEvents txtBarcode As TextBox
    Friend WithEvents lblBarcode As Label
    Friend WithEvents btnGo As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents lblClickThumb As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents radFilterContains As RadioButton
    Friend WithEvents radFilterBegins As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents lblFilterCount As Label
    Friend WithEvents btnClear As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnClearBarcodeFilter As Button
    Friend WithEvents txtChkOutNotes As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DatePicker As DateTimePicker
    Friend WithEvents btnCheckOut As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtQtyOut As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtQtyAvail As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cbxQuickCheckIn As CheckBox
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents Label9 As Label
End Class
