<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostAmountToLedgers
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtVoucherDate = New System.Windows.Forms.DateTimePicker
        Me.DGrid = New System.Windows.Forms.DataGridView
        Me.TransType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AllreadyPosted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HeadID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransactionHead = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmtBank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmtCash = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Narration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Post = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.cmdShow = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbBank = New System.Windows.Forms.RadioButton
        Me.rdbCash = New System.Windows.Forms.RadioButton
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.lblTotalAmtBank = New System.Windows.Forms.Label
        Me.lblTotalAmtCash = New System.Windows.Forms.Label
        Me.lblTotalAmt = New System.Windows.Forms.Label
        Me.cmdPrintPreview = New System.Windows.Forms.Button
        Me.cmdPageSetting = New System.Windows.Forms.Button
        Me.cmdPrintReport = New System.Windows.Forms.Button
        Me.cmdSetup = New System.Windows.Forms.Button
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdLockerToBank = New System.Windows.Forms.Button
        Me.dtLockerToBank = New System.Windows.Forms.DateTimePicker
        Me.txtTotalAmtBank = New System.Windows.Forms.Label
        Me.txtTotalAmtCash = New System.Windows.Forms.Label
        Me.txtTotalAmt = New System.Windows.Forms.Label
        Me.dtVoucherDateTo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdbTransferList = New System.Windows.Forms.RadioButton
        Me.rdbPostingAmt = New System.Windows.Forms.RadioButton
        Me.lnkExtSetting = New System.Windows.Forms.LinkLabel
        Me.cmdSend = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(887, 38)
        Me.Panel3.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(541, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Post Amount To Ledgers From Vouchers"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.BorderSize = 2
        Me.cmdSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(327, 123)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(116, 28)
        Me.cmdSave.TabIndex = 18
        Me.cmdSave.Text = "Post"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.Tan
        Me.cmbExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.BorderSize = 2
        Me.cmbExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmbExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExit.Location = New System.Drawing.Point(594, 124)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(116, 28)
        Me.cmbExit.TabIndex = 20
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 16)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Fee Vouchers Date From"
        '
        'dtVoucherDate
        '
        Me.dtVoucherDate.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDate.Location = New System.Drawing.Point(15, 74)
        Me.dtVoucherDate.Name = "dtVoucherDate"
        Me.dtVoucherDate.Size = New System.Drawing.Size(136, 22)
        Me.dtVoucherDate.TabIndex = 133
        '
        'DGrid
        '
        Me.DGrid.AllowUserToAddRows = False
        Me.DGrid.AllowUserToDeleteRows = False
        Me.DGrid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TransType, Me.TransNo, Me.AllreadyPosted, Me.LedgerID, Me.HeadID, Me.LedgerDesc, Me.TransactionHead, Me.AmtBank, Me.AmtCash, Me.Narration, Me.Post})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DGrid.Location = New System.Drawing.Point(14, 158)
        Me.DGrid.Name = "DGrid"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGrid.RowHeadersVisible = False
        Me.DGrid.RowHeadersWidth = 30
        Me.DGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGrid.Size = New System.Drawing.Size(1046, 422)
        Me.DGrid.TabIndex = 134
        '
        'TransType
        '
        Me.TransType.HeaderText = "TransactionType"
        Me.TransType.Name = "TransType"
        Me.TransType.Visible = False
        '
        'TransNo
        '
        Me.TransNo.HeaderText = "TransNo"
        Me.TransNo.Name = "TransNo"
        Me.TransNo.Visible = False
        '
        'AllreadyPosted
        '
        Me.AllreadyPosted.HeaderText = "AllreadyPosted"
        Me.AllreadyPosted.Name = "AllreadyPosted"
        Me.AllreadyPosted.Visible = False
        '
        'LedgerID
        '
        Me.LedgerID.HeaderText = "LedgerID"
        Me.LedgerID.Name = "LedgerID"
        Me.LedgerID.Visible = False
        '
        'HeadID
        '
        Me.HeadID.HeaderText = "HeadID"
        Me.HeadID.Name = "HeadID"
        Me.HeadID.Visible = False
        '
        'LedgerDesc
        '
        Me.LedgerDesc.HeaderText = "Ledger Description"
        Me.LedgerDesc.Name = "LedgerDesc"
        '
        'TransactionHead
        '
        Me.TransactionHead.HeaderText = "Transaction Head"
        Me.TransactionHead.Name = "TransactionHead"
        Me.TransactionHead.ReadOnly = True
        '
        'AmtBank
        '
        Me.AmtBank.HeaderText = "Amount (Bank)"
        Me.AmtBank.Name = "AmtBank"
        '
        'AmtCash
        '
        Me.AmtCash.HeaderText = "Amount (Locker)"
        Me.AmtCash.Name = "AmtCash"
        '
        'Narration
        '
        Me.Narration.HeaderText = "Narration"
        Me.Narration.Name = "Narration"
        Me.Narration.Width = 200
        '
        'Post
        '
        Me.Post.HeaderText = "Post"
        Me.Post.Name = "Post"
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Tan
        Me.cmdShow.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.FlatAppearance.BorderSize = 2
        Me.cmdShow.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdShow.Location = New System.Drawing.Point(174, 106)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(125, 43)
        Me.cmdShow.TabIndex = 135
        Me.cmdShow.Text = "Retrieve Posting Amount"
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbBank)
        Me.GroupBox1.Controls.Add(Me.rdbCash)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(15, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(153, 48)
        Me.GroupBox1.TabIndex = 136
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Retrieve In Column"
        '
        'rdbBank
        '
        Me.rdbBank.AutoSize = True
        Me.rdbBank.Checked = True
        Me.rdbBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbBank.ForeColor = System.Drawing.Color.Navy
        Me.rdbBank.Location = New System.Drawing.Point(7, 21)
        Me.rdbBank.Name = "rdbBank"
        Me.rdbBank.Size = New System.Drawing.Size(61, 20)
        Me.rdbBank.TabIndex = 4
        Me.rdbBank.TabStop = True
        Me.rdbBank.Text = "Bank"
        Me.rdbBank.UseVisualStyleBackColor = True
        '
        'rdbCash
        '
        Me.rdbCash.AutoSize = True
        Me.rdbCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbCash.ForeColor = System.Drawing.Color.Navy
        Me.rdbCash.Location = New System.Drawing.Point(74, 21)
        Me.rdbCash.Name = "rdbCash"
        Me.rdbCash.Size = New System.Drawing.Size(73, 20)
        Me.rdbCash.TabIndex = 5
        Me.rdbCash.Text = "Locker"
        Me.rdbCash.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.Tan
        Me.cmdDelete.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelete.FlatAppearance.BorderSize = 2
        Me.cmdDelete.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDelete.Location = New System.Drawing.Point(461, 124)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(116, 28)
        Me.cmdDelete.TabIndex = 137
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'lblTotalAmtBank
        '
        Me.lblTotalAmtBank.AutoSize = True
        Me.lblTotalAmtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmtBank.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalAmtBank.Location = New System.Drawing.Point(17, 587)
        Me.lblTotalAmtBank.Name = "lblTotalAmtBank"
        Me.lblTotalAmtBank.Size = New System.Drawing.Size(105, 16)
        Me.lblTotalAmtBank.TabIndex = 138
        Me.lblTotalAmtBank.Text = "Total (Bank)  :"
        '
        'lblTotalAmtCash
        '
        Me.lblTotalAmtCash.AutoSize = True
        Me.lblTotalAmtCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmtCash.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalAmtCash.Location = New System.Drawing.Point(269, 587)
        Me.lblTotalAmtCash.Name = "lblTotalAmtCash"
        Me.lblTotalAmtCash.Size = New System.Drawing.Size(105, 16)
        Me.lblTotalAmtCash.TabIndex = 139
        Me.lblTotalAmtCash.Text = "Total (Cash)  :"
        '
        'lblTotalAmt
        '
        Me.lblTotalAmt.AutoSize = True
        Me.lblTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmt.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalAmt.Location = New System.Drawing.Point(516, 587)
        Me.lblTotalAmt.Name = "lblTotalAmt"
        Me.lblTotalAmt.Size = New System.Drawing.Size(102, 16)
        Me.lblTotalAmt.TabIndex = 140
        Me.lblTotalAmt.Text = "Grand Total  :"
        '
        'cmdPrintPreview
        '
        Me.cmdPrintPreview.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintPreview.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.FlatAppearance.BorderSize = 2
        Me.cmdPrintPreview.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdPrintPreview.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintPreview.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintPreview.Location = New System.Drawing.Point(145, 13)
        Me.cmdPrintPreview.Name = "cmdPrintPreview"
        Me.cmdPrintPreview.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintPreview.TabIndex = 188
        Me.cmdPrintPreview.Text = "Print Preview"
        Me.cmdPrintPreview.UseVisualStyleBackColor = False
        '
        'cmdPageSetting
        '
        Me.cmdPageSetting.BackColor = System.Drawing.Color.Tan
        Me.cmdPageSetting.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPageSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPageSetting.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPageSetting.Location = New System.Drawing.Point(267, 13)
        Me.cmdPageSetting.Name = "cmdPageSetting"
        Me.cmdPageSetting.Size = New System.Drawing.Size(116, 28)
        Me.cmdPageSetting.TabIndex = 187
        Me.cmdPageSetting.Text = "&Page Setting"
        Me.cmdPageSetting.UseVisualStyleBackColor = False
        '
        'cmdPrintReport
        '
        Me.cmdPrintReport.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintReport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.FlatAppearance.BorderSize = 2
        Me.cmdPrintReport.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdPrintReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrintReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintReport.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintReport.Location = New System.Drawing.Point(145, 43)
        Me.cmdPrintReport.Name = "cmdPrintReport"
        Me.cmdPrintReport.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintReport.TabIndex = 189
        Me.cmdPrintReport.Text = "&Print"
        Me.cmdPrintReport.UseVisualStyleBackColor = False
        '
        'cmdSetup
        '
        Me.cmdSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSetup.Location = New System.Drawing.Point(267, 43)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(116, 28)
        Me.cmdSetup.TabIndex = 190
        Me.cmdSetup.Text = "&Report Setting"
        Me.cmdSetup.UseVisualStyleBackColor = False
        '
        'PD
        '
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAll.Location = New System.Drawing.Point(821, 135)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(42, 20)
        Me.chkAll.TabIndex = 191
        Me.chkAll.Text = "All"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdLockerToBank)
        Me.GroupBox2.Controls.Add(Me.dtLockerToBank)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(893, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(204, 110)
        Me.GroupBox2.TabIndex = 192
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transfer These Amount From Locker To Bank On Date"
        '
        'cmdLockerToBank
        '
        Me.cmdLockerToBank.BackColor = System.Drawing.Color.Tan
        Me.cmdLockerToBank.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdLockerToBank.FlatAppearance.BorderSize = 2
        Me.cmdLockerToBank.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdLockerToBank.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdLockerToBank.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdLockerToBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLockerToBank.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdLockerToBank.Location = New System.Drawing.Point(18, 77)
        Me.cmdLockerToBank.Name = "cmdLockerToBank"
        Me.cmdLockerToBank.Size = New System.Drawing.Size(137, 28)
        Me.cmdLockerToBank.TabIndex = 135
        Me.cmdLockerToBank.Text = "Transfer To Bank"
        Me.cmdLockerToBank.UseVisualStyleBackColor = False
        '
        'dtLockerToBank
        '
        Me.dtLockerToBank.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtLockerToBank.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtLockerToBank.CustomFormat = "dd-MMM-yyyy"
        Me.dtLockerToBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtLockerToBank.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLockerToBank.Location = New System.Drawing.Point(30, 49)
        Me.dtLockerToBank.Name = "dtLockerToBank"
        Me.dtLockerToBank.Size = New System.Drawing.Size(137, 22)
        Me.dtLockerToBank.TabIndex = 134
        '
        'txtTotalAmtBank
        '
        Me.txtTotalAmtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmtBank.ForeColor = System.Drawing.Color.Navy
        Me.txtTotalAmtBank.Location = New System.Drawing.Point(128, 587)
        Me.txtTotalAmtBank.Name = "txtTotalAmtBank"
        Me.txtTotalAmtBank.Size = New System.Drawing.Size(135, 16)
        Me.txtTotalAmtBank.TabIndex = 193
        '
        'txtTotalAmtCash
        '
        Me.txtTotalAmtCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmtCash.ForeColor = System.Drawing.Color.Navy
        Me.txtTotalAmtCash.Location = New System.Drawing.Point(378, 587)
        Me.txtTotalAmtCash.Name = "txtTotalAmtCash"
        Me.txtTotalAmtCash.Size = New System.Drawing.Size(132, 16)
        Me.txtTotalAmtCash.TabIndex = 194
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmt.ForeColor = System.Drawing.Color.Navy
        Me.txtTotalAmt.Location = New System.Drawing.Point(624, 587)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.Size = New System.Drawing.Size(164, 16)
        Me.txtTotalAmt.TabIndex = 195
        '
        'dtVoucherDateTo
        '
        Me.dtVoucherDateTo.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDateTo.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDateTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDateTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDateTo.Location = New System.Drawing.Point(187, 73)
        Me.dtVoucherDateTo.Name = "dtVoucherDateTo"
        Me.dtVoucherDateTo.Size = New System.Drawing.Size(134, 22)
        Me.dtVoucherDateTo.TabIndex = 196
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(152, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 16)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "To"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbTransferList)
        Me.GroupBox3.Controls.Add(Me.rdbPostingAmt)
        Me.GroupBox3.Controls.Add(Me.cmdPrintPreview)
        Me.GroupBox3.Controls.Add(Me.cmdPrintReport)
        Me.GroupBox3.Controls.Add(Me.cmdSetup)
        Me.GroupBox3.Controls.Add(Me.cmdPageSetting)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(327, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(393, 76)
        Me.GroupBox3.TabIndex = 198
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Print"
        '
        'rdbTransferList
        '
        Me.rdbTransferList.AutoSize = True
        Me.rdbTransferList.Checked = True
        Me.rdbTransferList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbTransferList.ForeColor = System.Drawing.Color.Navy
        Me.rdbTransferList.Location = New System.Drawing.Point(6, 21)
        Me.rdbTransferList.Name = "rdbTransferList"
        Me.rdbTransferList.Size = New System.Drawing.Size(112, 20)
        Me.rdbTransferList.TabIndex = 4
        Me.rdbTransferList.TabStop = True
        Me.rdbTransferList.Text = "Transfer List"
        Me.rdbTransferList.UseVisualStyleBackColor = True
        '
        'rdbPostingAmt
        '
        Me.rdbPostingAmt.AutoSize = True
        Me.rdbPostingAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbPostingAmt.ForeColor = System.Drawing.Color.Navy
        Me.rdbPostingAmt.Location = New System.Drawing.Point(6, 41)
        Me.rdbPostingAmt.Name = "rdbPostingAmt"
        Me.rdbPostingAmt.Size = New System.Drawing.Size(133, 20)
        Me.rdbPostingAmt.TabIndex = 5
        Me.rdbPostingAmt.Text = "Posting Amount"
        Me.rdbPostingAmt.UseVisualStyleBackColor = True
        '
        'lnkExtSetting
        '
        Me.lnkExtSetting.AutoSize = True
        Me.lnkExtSetting.Location = New System.Drawing.Point(776, 596)
        Me.lnkExtSetting.Name = "lnkExtSetting"
        Me.lnkExtSetting.Size = New System.Drawing.Size(122, 13)
        Me.lnkExtSetting.TabIndex = 199
        Me.lnkExtSetting.TabStop = True
        Me.lnkExtSetting.Text = "Header/Footer Setting..."
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(726, 52)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 38)
        Me.cmdSend.TabIndex = 200
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'frmPostAmountToLedgers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1109, 618)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.lnkExtSetting)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtVoucherDateTo)
        Me.Controls.Add(Me.txtTotalAmt)
        Me.Controls.Add(Me.txtTotalAmtCash)
        Me.Controls.Add(Me.txtTotalAmtBank)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.lblTotalAmt)
        Me.Controls.Add(Me.lblTotalAmtCash)
        Me.Controls.Add(Me.lblTotalAmtBank)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.DGrid)
        Me.Controls.Add(Me.dtVoucherDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmPostAmountToLedgers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Post Amount To Ledgers From Vouchers"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DGrid As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbBank As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCash As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lblTotalAmtBank As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmtCash As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmt As System.Windows.Forms.Label
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtLockerToBank As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdLockerToBank As System.Windows.Forms.Button
    Friend WithEvents txtTotalAmtBank As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmtCash As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As System.Windows.Forms.Label
    Friend WithEvents dtVoucherDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TransType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AllreadyPosted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeadID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransactionHead As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmtBank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmtCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Narration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Post As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbTransferList As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPostingAmt As System.Windows.Forms.RadioButton
    Friend WithEvents lnkExtSetting As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSend As System.Windows.Forms.Button
End Class
