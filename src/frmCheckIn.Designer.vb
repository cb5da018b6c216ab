<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckIn))
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCheckIn = New System.Windows.Forms.Button()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCheckOutTo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCheckedOut = New System.Windows.Forms.ComboBox()
        Me.CheckOutInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.CheckOutReportsInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboTypes = New System.Windows.Forms.ComboBox()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.InventoryItemsTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter()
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
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtQtyAvail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQtyIn = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtChkInNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClearBarcodeFilter = New System.Windows.Forms.Button()
        Me.cbxQuickCheckIn = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckOutReportsInfoTableAdapter = New InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter()
        Me.CheckOutInfoTableAdapter = New InventoryManager.DataSet1TableAdapters.CheckOutInfoTableAdapter()
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DatePicker
        '
        Me.DatePicker.Location = New System.Drawing.Point(102, 337)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(211, 20)
        Me.DatePicker.TabIndex = 9
        '
        'txtDesc
        '
        Me.txtDesc.Enabled = False
        Me.txtDesc.Location = New System.Drawing.Point(100, 156)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(211, 36)
        Me.txtDesc.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Item Description:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(62, 339)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Date:"
        '
        'btnCheckIn
        '
        Me.btnCheckIn.Image = My.Resources.Resources.CheckIn_Main
        Me.btnCheckIn.Location = New System.Drawing.Point(73, 366)
        Me.btnCheckIn.Name = "btnCheckIn"
        Me.btnCheckIn.Size = New System.Drawing.Size(175, 75)
        Me.btnCheckIn.TabIndex = 10
        Me.btnCheckIn.Text = "Check In"
        Me.btnCheckIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCheckIn.UseVisualStyleBackColor = True
        '
        'btnGo
        '
        Me.btnGo.Image = My.Resources.Resources.yes_16
        Me.btnGo.Location = New System.Drawing.Point(262, 28)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(49, 23)
        Me.btnGo.TabIndex = 1
        Me.btnGo.Text = "Go"
        Me.btnGo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'lblBarcode
        '
        Me.lblBarcode.AutoSize = True
        Me.lblBarcode.Location = New System.Drawing.Point(16, 33)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(78, 13)
        Me.lblBarcode.TabIndex = 28
        Me.lblBarcode.Text = "Scan Barcode:"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(100, 30)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(156, 20)
        Me.txtBarcode.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Checked out to:"
        '
        'txtCheckOutTo
        '
        Me.txtCheckOutTo.Enabled = False
        Me.txtCheckOutTo.Location = New System.Drawing.Point(100, 215)
        Me.txtCheckOutTo.Name = "txtCheckOutTo"
        Me.txtCheckOutTo.Size = New System.Drawing.Size(211, 20)
        Me.txtCheckOutTo.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Select Item:"
        '
        'cboCheckedOut
        '
        Me.cboCheckedOut.DataSource = Me.CheckOutReportsInfoBindingSource
        Me.cboCheckedOut.DisplayMember = "ChkOutInvItemName"
        Me.cboCheckedOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCheckedOut.FormattingEnabled = True
        Me.cboCheckedOut.Location = New System.Drawing.Point(102, 129)
        Me.cboCheckedOut.Name = "cboCheckedOut"
        Me.cboCheckedOut.Size = New System.Drawing.Size(211, 21)
        Me.cboCheckedOut.TabIndex = 4
        Me.cboCheckedOut.ValueMember = "CheckOutID"
        '
        'CheckOutInfoBindingSource
        '
        Me.CheckOutInfoBindingSource.DataMember = "CheckOutInfo"
        Me.CheckOutInfoBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CheckOutReportsInfoBindingSource
        '
        Me.CheckOutReportsInfoBindingSource.DataMember = "CheckOutReportsInfo"
        Me.CheckOutReportsInfoBindingSource.DataSource = Me.DataSet1
        '
        'InventoryItemsBindingSource
        '
        Me.InventoryItemsBindingSource.DataMember = "InventoryItems"
        Me.InventoryItemsBindingSource.DataSource = Me.DataSet1
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(28, 7)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(67, 13)
        Me.lblType.TabIndex = 24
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
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'InventoryItemsTableAdapter
        '
        Me.InventoryItemsTableAdapter.ClearBeforeFill = True
        '
        'lblClickThumb
        '
        Me.lblClickThumb.AutoSize = True
        Me.lblClickThumb.Location = New System.Drawing.Point(345, 227)
        Me.lblClickThumb.Name = "lblClickThumb"
        Me.lblClickThumb.Size = New System.Drawing.Size(153, 13)
        Me.lblClickThumb.TabIndex = 65
        Me.lblClickThumb.Text = "Click thumbnail for larger image"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(322, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 64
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
        Me.btnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.btnClear.Location = New System.Drawing.Point(11, 46)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(60, 23)
        Me.btnClear.TabIndex = 9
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
        Me.txtFilter.Location = New System.Drawing.Point(77, 48)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(205, 20)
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
        Me.Panel1.Controls.Add(Me.txtQtyIn)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtChkInNotes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnClearBarcodeFilter)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cboTypes)
        Me.Panel1.Controls.Add(Me.cboCheckedOut)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DatePicker)
        Me.Panel1.Controls.Add(Me.txtCheckOutTo)
        Me.Panel1.Controls.Add(Me.txtDesc)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btnCheckIn)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(0, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 450)
        Me.Panel1.TabIndex = 66
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Enabled = False
        Me.txtSerialNumber.Location = New System.Drawing.Point(100, 193)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(211, 20)
        Me.txtSerialNumber.TabIndex = 77
        Me.txtSerialNumber.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 196)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Serial Number:"
        '
        'txtQtyAvail
        '
        Me.txtQtyAvail.Location = New System.Drawing.Point(226, 241)
        Me.txtQtyAvail.Name = "txtQtyAvail"
        Me.txtQtyAvail.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyAvail.TabIndex = 75
        Me.txtQtyAvail.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(193, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Out:"
        '
        'txtQtyIn
        '
        Me.txtQtyIn.Location = New System.Drawing.Point(100, 241)
        Me.txtQtyIn.Name = "txtQtyIn"
        Me.txtQtyIn.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyIn.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Qty In:"
        '
        'txtChkInNotes
        '
        Me.txtChkInNotes.AcceptsReturn = True
        Me.txtChkInNotes.Location = New System.Drawing.Point(102, 267)
        Me.txtChkInNotes.Multiline = True
        Me.txtChkInNotes.Name = "txtChkInNotes"
        Me.txtChkInNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChkInNotes.Size = New System.Drawing.Size(210, 64)
        Me.txtChkInNotes.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 270)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Notes:"
        '
        'btnClearBarcodeFilter
        '
        Me.btnClearBarcodeFilter.Image = CType(resources.GetObject("btnClearBarcodeFilter.Image"), System.Drawing.Image)
        Me.btnClearBarcodeFilter.Location = New System.Drawing.Point(100, 3)
        Me.btnClearBarcodeFilter.Name = "btnClearBarcodeFilter"
        Me.btnClearBarcodeFilter.Size = New System.Drawing.Size(211, 23)
        Me.btnClearBarcodeFilter.TabIndex = 2
        Me.btnClearBarcodeFilter.Text = "Clear Barcode Filter"
        Me.btnClearBarcodeFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearBarcodeFilter.UseVisualStyleBackColor = True
        '
        'cbxQuickCheckIn
        '
        Me.cbxQuickCheckIn.AutoSize = True
        Me.cbxQuickCheckIn.Location = New System.Drawing.Point(101, 7)
        Me.cbxQuickCheckIn.Name = "cbxQuickCheckIn"
        Me.cbxQuickCheckIn.Size = New System.Drawing.Size(99, 17)
        Me.cbxQuickCheckIn.TabIndex = 67
        Me.cbxQuickCheckIn.Text = "Quick Check-in"
        Me.ToolTip1.SetToolTip(Me.cbxQuickCheckIn, "When checked, Check In window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will stay open after Check-In is complete")
        Me.cbxQuickCheckIn.UseVisualStyleBackColor = True
        '
        'CheckOutReportsInfoTableAdapter
        '
        Me.CheckOutReportsInfoTableAdapter.ClearBeforeFill = True
        '
        'CheckOutInfoTableAdapter
        '
        Me.CheckOutInfoTableAdapter.ClearBeforeFill = True
        '
        'frmCheckIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 512)
        Me.Controls.Add(Me.cbxQuickCheckIn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblClickThumb)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.txtBarcode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCheckIn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check In Item"
        CType(Me.CheckOutInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckOutReportsInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataSet1 As InventoryManager.DataSet1
    Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents InventoryItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InventoryTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents InventoryTypesTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents InventoryItemsTableAdapter As InventoryManager.DataSet1TableAdapters.InventoryItemsTableAdapter
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCheckIn As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCheckOutTo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCheckedOut As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboTypes As System.Windows.Forms.ComboBox
    Friend WithEvents lblClickThumb As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFilterCount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents radFilterContains As System.Windows.Forms.RadioButton
    Friend WithEvents radFilterBegins As System.Windows.Forms.RadioButton
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClearBarcodeFilter As System.Windows.Forms.Button
    Friend WithEvents txtChkInNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxQuickCheckIn As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtQtyAvail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQtyIn As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckOutReportsInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CheckOutReportsInfoTableAdapter As InventoryManager.DataSet1TableAdapters.CheckOutReportsInfoTableAdapter
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents CheckOutInfoBindingSource As BindingSource
    Friend WithEvents CheckOutInfoTableAdapter As DataSet1TableAdapters.CheckOutInfoTableAdapter
End Class
