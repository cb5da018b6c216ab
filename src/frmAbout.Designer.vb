<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnkSellera = New System.Windows.Forms.LinkLabel()
        Me.lnkIM = New System.Windows.Forms.LinkLabel()
        Me.lnkTwitter = New System.Windows.Forms.LinkLabel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = ""
        Me.PictureBox1.AccessibleName = ""
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.tbLogo125
        Me.PictureBox1.Location = New System.Drawing.Point(233, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(125, 125)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "visit www.sellera.com")
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(19, 96)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(58, 15)
        Me.lblCopyright.TabIndex = 30
        Me.lblCopyright.Text = "Copyright"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(19, 68)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(48, 15)
        Me.lblVersion.TabIndex = 29
        Me.lblVersion.Text = "Version"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(19, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(30, 15)
        Me.lblTitle.TabIndex = 28
        Me.lblTitle.Text = "Title"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lnkSellera
        '
        Me.lnkSellera.AutoSize = True
        Me.lnkSellera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSellera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSellera.Location = New System.Drawing.Point(19, 126)
        Me.lnkSellera.Name = "lnkSellera"
        Me.lnkSellera.Size = New System.Drawing.Size(92, 15)
        Me.lnkSellera.TabIndex = 26
        Me.lnkSellera.TabStop = True
        Me.lnkSellera.Text = "www.sellera.com"
        Me.ToolTip1.SetToolTip(Me.lnkSellera, "visit www.sellera.com")
        '
        'lnkIM
        '
        Me.lnkIM.AutoSize = True
        Me.lnkIM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkIM.Location = New System.Drawing.Point(19, 153)
        Me.lnkIM.Name = "lnkIM"
        Me.lnkIM.Size = New System.Drawing.Size(119, 15)
        Me.lnkIM.TabIndex = 32
        Me.lnkIM.TabStop = True
        Me.lnkIM.Text = "www.simple-im.example"
        Me.ToolTip1.SetToolTip(Me.lnkIM, "visit project homepage")
        '
        'lnkTwitter
        '
        Me.lnkTwitter.AutoSize = True
        Me.lnkTwitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkTwitter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTwitter.Location = New System.Drawing.Point(19, 182)
        Me.lnkTwitter.Name = "lnkTwitter"
        Me.lnkTwitter.Size = New System.Drawing.Size(141, 15)
        Me.lnkTwitter.TabIndex = 33
        Me.lnkTwitter.TabStop = True
        Me.lnkTwitter.Text = "follow @t_bare on twitter"
        Me.ToolTip1.SetToolTip(Me.lnkTwitter, "follow @t_bare on twitter")
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(283, 179)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 25
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(19, 40)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(96, 15)
        Me.lblCompanyName.TabIndex = 27
        Me.lblCompanyName.Text = "Company Name"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(376, 217)
        Me.Controls.Add(Me.lnkTwitter)
        Me.Controls.Add(Me.lnkIM)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lnkSellera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Inventory Manager"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblCopyright As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lnkSellera As LinkLabel
    Friend WithEvents btnOK As Button
    Friend WithEvents lblCompanyName As Label
    Friend WithEvents lnkIM As LinkLabel
    Friend WithEvents lnkTwitter As LinkLabel
End Class
