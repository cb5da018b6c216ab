<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckInNotes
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQtyOut = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtQtyIn = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtChkInNotes = New System.Windows.Forms.TextBox()
        Me.btnCheckIn = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Out:"
        '
        'txtQtyOut
        '
        Me.txtQtyOut.Enabled = False
        Me.txtQtyOut.Location = New System.Drawing.Point(60, 12)
        Me.txtQtyOut.Name = "txtQtyOut"
        Me.txtQtyOut.ReadOnly = True
        Me.txtQtyOut.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyOut.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(176, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Qty In:"
        '
        'txtQtyIn
        '
        Me.txtQtyIn.Location = New System.Drawing.Point(222, 12)
        Me.txtQtyIn.MaxLength = 8
        Me.txtQtyIn.Name = "txtQtyIn"
        Me.txtQtyIn.Size = New System.Drawing.Size(86, 20)
        Me.txtQtyIn.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Check In Notes:"
        '
        'txtChkInNotes
        '
        Me.txtChkInNotes.AcceptsReturn = True
        Me.txtChkInNotes.Location = New System.Drawing.Point(12, 60)
        Me.txtChkInNotes.MaxLength = 500
        Me.txtChkInNotes.Multiline = True
        Me.txtChkInNotes.Name = "txtChkInNotes"
        Me.txtChkInNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChkInNotes.Size = New System.Drawing.Size(358, 100)
        Me.txtChkInNotes.TabIndex = 5
        '
        'btnCheckIn
        '
        Me.btnCheckIn.Location = New System.Drawing.Point(146, 170)
        Me.btnCheckIn.Name = "btnCheckIn"
        Me.btnCheckIn.Size = New System.Drawing.Size(75, 48)
        Me.btnCheckIn.TabIndex = 6
        Me.btnCheckIn.Text = "Check In"
        Me.btnCheckIn.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(295, 170)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 48)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCheckInNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 230)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCheckIn)
        Me.Controls.Add(Me.txtChkInNotes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQtyIn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtQtyOut)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckInNotes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check In Item"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtQtyOut As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtQtyIn As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtChkInNotes As TextBox
    Friend WithEvents btnCheckIn As Button
    Friend WithEvents btnCancel As Button
End Class
