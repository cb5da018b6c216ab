<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterProduct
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegisterProduct))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegistrationCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnLater = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnBuyNow = New System.Windows.Forms.Button()
        Me.imgCheck = New System.Windows.Forms.PictureBox()
        Me.imgX = New System.Windows.Forms.PictureBox()
        CType(Me.imgCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Registration Code:"
        '
        'txtRegistrationCode
        '
        Me.txtRegistrationCode.Location = New System.Drawing.Point(112, 31)
        Me.txtRegistrationCode.Name = "txtRegistrationCode"
        Me.txtRegistrationCode.ReadOnly = True
        Me.txtRegistrationCode.Size = New System.Drawing.Size(352, 20)
        Me.txtRegistrationCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Serial Number:"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(112, 84)
        Me.txtSerialNumber.MaxLength = 21
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(318, 20)
        Me.txtSerialNumber.TabIndex = 3
        '
        'btnRegister
        '
        Me.btnRegister.Image = My.Resources.Resources.Unlock_40
        Me.btnRegister.Location = New System.Drawing.Point(12, 130)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(219, 80)
        Me.btnRegister.TabIndex = 6
        Me.btnRegister.Text = "  Register!"
        Me.btnRegister.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnLater
        '
        Me.btnLater.Location = New System.Drawing.Point(253, 249)
        Me.btnLater.Name = "btnLater"
        Me.btnLater.Size = New System.Drawing.Size(219, 50)
        Me.btnLater.TabIndex = 8
        Me.btnLater.Text = "Later"
        Me.btnLater.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'btnBuyNow
        '
        Me.btnBuyNow.Image = My.Resources.Resources.Paypal_40h
        Me.btnBuyNow.Location = New System.Drawing.Point(253, 130)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(219, 80)
        Me.btnBuyNow.TabIndex = 7
        Me.btnBuyNow.Text = "  Buy Now!"
        Me.btnBuyNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuyNow.UseVisualStyleBackColor = True
        '
        'imgCheck
        '
        Me.imgCheck.Image = My.Resources.Resources.checkmark
        Me.imgCheck.Location = New System.Drawing.Point(436, 64)
        Me.imgCheck.Name = "imgCheck"
        Me.imgCheck.Size = New System.Drawing.Size(40, 40)
        Me.imgCheck.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgCheck.TabIndex = 4
        Me.imgCheck.TabStop = False
        '
        'imgX
        '
        Me.imgX.Image = My.Resources.Resources.x
        Me.imgX.Location = New System.Drawing.Point(436, 64)
        Me.imgX.Name = "imgX"
        Me.imgX.Size = New System.Drawing.Size(40, 40)
        Me.imgX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgX.TabIndex = 5
        Me.imgX.TabStop = False
        '
        'frmRegisterProduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 311)
        Me.Controls.Add(Me.btnBuyNow)
        Me.Controls.Add(Me.btnLater)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.imgCheck)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRegistrationCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgX)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterProduct"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Inventory Manger"
        CType(Me.imgCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRegistrationCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents imgCheck As System.Windows.Forms.PictureBox
    Friend WithEvents imgX As System.Windows.Forms.PictureBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnLater As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnBuyNow As System.Windows.Forms.Button
End Class
