<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenseInfo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRegistrationStatus = New System.Windows.Forms.Label()
        Me.lblLicenceDetails = New System.Windows.Forms.Label()
        Me.btnBuyNow = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "License:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Current Registration status:"
        '
        'lblRegistrationStatus
        '
        Me.lblRegistrationStatus.AutoSize = True
        Me.lblRegistrationStatus.Location = New System.Drawing.Point(153, 241)
        Me.lblRegistrationStatus.Name = "lblRegistrationStatus"
        Me.lblRegistrationStatus.Size = New System.Drawing.Size(123, 13)
        Me.lblRegistrationStatus.TabIndex = 2
        Me.lblRegistrationStatus.Text = "Registered/Unregistered"
        '
        'lblLicenceDetails
        '
        Me.lblLicenceDetails.AutoSize = True
        Me.lblLicenceDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenceDetails.Location = New System.Drawing.Point(39, 46)
        Me.lblLicenceDetails.Name = "lblLicenceDetails"
        Me.lblLicenceDetails.Size = New System.Drawing.Size(104, 15)
        Me.lblLicenceDetails.TabIndex = 3
        Me.lblLicenceDetails.Text = "This program is ..."
        '
        'btnBuyNow
        '
        Me.btnBuyNow.Location = New System.Drawing.Point(238, 236)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(75, 23)
        Me.btnBuyNow.TabIndex = 4
        Me.btnBuyNow.Text = "Buy Now!"
        Me.btnBuyNow.UseVisualStyleBackColor = True
        '
        'frmLicenseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 285)
        Me.Controls.Add(Me.btnBuyNow)
        Me.Controls.Add(Me.lblLicenceDetails)
        Me.Controls.Add(Me.lblRegistrationStatus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicenseInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblRegistrationStatus As Label
    Friend WithEvents lblLicenceDetails As Label
    Friend WithEvents btnBuyNow As Button
End Class
