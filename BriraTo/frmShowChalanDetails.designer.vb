<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowChalanDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ChalanNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChalanAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Chalan_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaidAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Registration_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CourseName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FatherName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayRefId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Remark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdShow = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtChalanNoT = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtChalanNoF = New System.Windows.Forms.TextBox
        Me.cmdSend = New System.Windows.Forms.Button
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(941, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Show Chalan Details"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChalanNo, Me.PayStatus, Me.ChalanAmount, Me.Chalan_Date, Me.PayDate, Me.PaidAmount, Me.Registration_No, Me.CourseName, Me.PartName, Me.StudentName, Me.FatherName, Me.VoucherName, Me.PayRefId, Me.Remark})
        Me.DGV1.Location = New System.Drawing.Point(12, 115)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(912, 443)
        Me.DGV1.TabIndex = 15
        '
        'ChalanNo
        '
        Me.ChalanNo.Frozen = True
        Me.ChalanNo.HeaderText = "ChalanNo"
        Me.ChalanNo.Name = "ChalanNo"
        Me.ChalanNo.ReadOnly = True
        '
        'PayStatus
        '
        Me.PayStatus.HeaderText = "PayStatus"
        Me.PayStatus.Name = "PayStatus"
        Me.PayStatus.ReadOnly = True
        '
        'ChalanAmount
        '
        Me.ChalanAmount.HeaderText = "ChalanAmount"
        Me.ChalanAmount.Name = "ChalanAmount"
        Me.ChalanAmount.ReadOnly = True
        '
        'Chalan_Date
        '
        Me.Chalan_Date.HeaderText = "Chalan_Date"
        Me.Chalan_Date.Name = "Chalan_Date"
        Me.Chalan_Date.ReadOnly = True
        '
        'PayDate
        '
        Me.PayDate.HeaderText = "PayDate"
        Me.PayDate.Name = "PayDate"
        Me.PayDate.ReadOnly = True
        '
        'PaidAmount
        '
        Me.PaidAmount.HeaderText = "PaidAmount"
        Me.PaidAmount.Name = "PaidAmount"
        Me.PaidAmount.ReadOnly = True
        '
        'Registration_No
        '
        Me.Registration_No.HeaderText = "Registration_No"
        Me.Registration_No.Name = "Registration_No"
        Me.Registration_No.ReadOnly = True
        '
        'CourseName
        '
        Me.CourseName.HeaderText = "CourseName"
        Me.CourseName.Name = "CourseName"
        Me.CourseName.ReadOnly = True
        '
        'PartName
        '
        Me.PartName.HeaderText = "PartName"
        Me.PartName.Name = "PartName"
        Me.PartName.ReadOnly = True
        '
        'StudentName
        '
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        '
        'FatherName
        '
        Me.FatherName.HeaderText = "FatherName"
        Me.FatherName.Name = "FatherName"
        Me.FatherName.ReadOnly = True
        '
        'VoucherName
        '
        Me.VoucherName.HeaderText = "VoucherName"
        Me.VoucherName.Name = "VoucherName"
        Me.VoucherName.ReadOnly = True
        '
        'PayRefId
        '
        Me.PayRefId.HeaderText = "PayRefId"
        Me.PayRefId.Name = "PayRefId"
        Me.PayRefId.ReadOnly = True
        '
        'Remark
        '
        Me.Remark.HeaderText = "Remark"
        Me.Remark.Name = "Remark"
        Me.Remark.ReadOnly = True
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Tan
        Me.cmdShow.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdShow.Location = New System.Drawing.Point(456, 72)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(116, 32)
        Me.cmdShow.TabIndex = 19
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(278, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "To"
        '
        'txtChalanNoT
        '
        Me.txtChalanNoT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChalanNoT.Location = New System.Drawing.Point(315, 82)
        Me.txtChalanNoT.Name = "txtChalanNoT"
        Me.txtChalanNoT.Size = New System.Drawing.Size(110, 22)
        Me.txtChalanNoT.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(46, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 16)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "From Chalan No."
        '
        'txtChalanNoF
        '
        Me.txtChalanNoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChalanNoF.Location = New System.Drawing.Point(160, 82)
        Me.txtChalanNoF.Name = "txtChalanNoF"
        Me.txtChalanNoF.Size = New System.Drawing.Size(110, 22)
        Me.txtChalanNoF.TabIndex = 27
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(593, 70)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 34)
        Me.cmdSend.TabIndex = 31
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'frmShowChalanDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(936, 570)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtChalanNoT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtChalanNoF)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmShowChalanDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Show Chalan Details"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtChalanNoT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtChalanNoF As System.Windows.Forms.TextBox
    Friend WithEvents ChalanNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChalanAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chalan_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Registration_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CourseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FatherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayRefId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSend As System.Windows.Forms.Button
End Class
