<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypesAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypesAdd))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataSet1 = New InventoryManager.DataSet1()
        Me.InventoryTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InventoryTypesTableAdapter = New InventoryManager.DataSet1TableAdapters.InventoryTypesTableAdapter()
        Me.btnSaveAddSimilar = New System.Windows.Forms.Button()
        Me.btnSaveAddAnother = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(81, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(329, 20)
        Me.txtName.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(81, 62)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(329, 47)
        Me.txtDescription.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Description:"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 126)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(91, 46)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save && Close"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Type and close window")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(343, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 46)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(optional)"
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
        'InventoryTypesTableAdapter
        '
        Me.InventoryTypesTableAdapter.ClearBeforeFill = True
        '
        'btnSaveAddSimilar
        '
        Me.btnSaveAddSimilar.Location = New System.Drawing.Point(226, 126)
        Me.btnSaveAddSimilar.Name = "btnSaveAddSimilar"
        Me.btnSaveAddSimilar.Size = New System.Drawing.Size(111, 48)
        Me.btnSaveAddSimilar.TabIndex = 6
        Me.btnSaveAddSimilar.Text = "Save && Add Similar"
        Me.ToolTip1.SetToolTip(Me.btnSaveAddSimilar, "Save Type, and add a similar one - all fields remain filled in")
        Me.btnSaveAddSimilar.UseVisualStyleBackColor = True
        '
        'btnSaveAddAnother
        '
        Me.btnSaveAddAnother.Location = New System.Drawing.Point(109, 126)
        Me.btnSaveAddAnother.Name = "btnSaveAddAnother"
        Me.btnSaveAddAnother.Size = New System.Drawing.Size(111, 48)
        Me.btnSaveAddAnother.TabIndex = 5
        Me.btnSaveAddAnother.Text = "Save && Add Another"
        Me.ToolTip1.SetToolTip(Me.btnSaveAddAnother, "Save Type, and add another - all fields are cleared")
        Me.btnSaveAddAnother.UseVisualStyleBackColor = True
        '
        'frmTypesAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 184)
        Me.Controls.Add(Me.btnSaveAddSimilar)
        Me.Controls.Add(Me.btnSaveAddAnother)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTypesAdd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Inventory Type"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtName As TextBox
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents InventoryTypesBindingSource As BindingSource
    Friend WithEvents InventoryTypesTableAdapter As DataSet1TableAdapters.InventoryTypesTableAdapter
    Friend WithEvents btnSaveAddSimilar As Button
    Friend WithEvents btnSaveAddAnother As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
