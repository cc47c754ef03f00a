Partial Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceiptVoucher))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grpOparation = New System.Windows.Forms.GroupBox()
        Me.txtOperation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtReceiptNumber = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSession = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.dtVoucherDate = New System.Windows.Forms.DateTimePicker()
        Me.PP = New System.Windows.Forms.PrintPreviewDialog()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.txtUser = New System.Windows.Forms.Label()
        Me.txtInWord = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.txtRegNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.TxtTemp = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GridFind = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.txtGrandTot = New System.Windows.Forms.TextBox()
        Me.lblCancelVoucher = New System.Windows.Forms.Label()
        Me.txtNarration = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVSrNo = New System.Windows.Forms.TextBox()
        Me.txtBookNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.grpTransMode = New System.Windows.Forms.GroupBox()
        Me.cmbFavorof = New System.Windows.Forms.ComboBox()
        Me.lblInFavor = New System.Windows.Forms.Label()
        Me.cmbBankName = New System.Windows.Forms.ComboBox()
        Me.dtDated = New System.Windows.Forms.DateTimePicker()
        Me.txtCheqNo = New System.Windows.Forms.TextBox()
        Me.lblCheqNo = New System.Windows.Forms.Label()
        Me.lblBank = New System.Windows.Forms.Label()
        Me.lblDated = New System.Windows.Forms.Label()
        Me.rdbDD = New System.Windows.Forms.RadioButton()
        Me.rdbCash = New System.Windows.Forms.RadioButton()
        Me.rdbCheque = New System.Windows.Forms.RadioButton()
        Me.cmbPart = New System.Windows.Forms.ComboBox()
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCourseDescription = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAdditionalInfo = New System.Windows.Forms.TextBox()
        Me.cmbEnrollmentType = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ChkGenChalan = New System.Windows.Forms.CheckBox()
        Me.txtChallanNo = New System.Windows.Forms.TextBox()
        Me.cmdPrintChallan = New System.Windows.Forms.Button()
        Me.rdbOnline = New System.Windows.Forms.RadioButton()
        Me.Panel3.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.grpOparation)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtReceiptNumber)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(887, 60)
        Me.Panel3.TabIndex = 48
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(0, 0)
        Me.grpOparation.Name = "grpOparation"
        Me.grpOparation.Size = New System.Drawing.Size(108, 60)
        Me.grpOparation.TabIndex = 40
        Me.grpOparation.TabStop = False
        Me.grpOparation.Text = "Operation"
        '
        'txtOperation
        '
        Me.txtOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation.Location = New System.Drawing.Point(3, 18)
        Me.txtOperation.Name = "txtOperation"
        Me.txtOperation.Size = New System.Drawing.Size(99, 27)
        Me.txtOperation.TabIndex = 0
        Me.txtOperation.Text = "NEW"
        Me.txtOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(173, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Receipt Voucher"
        '
        'txtReceiptNumber
        '
        Me.txtReceiptNumber.BackColor = System.Drawing.Color.White
        Me.txtReceiptNumber.Enabled = False
        Me.txtReceiptNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber.ForeColor = System.Drawing.Color.Black
        Me.txtReceiptNumber.Location = New System.Drawing.Point(114, 35)
        Me.txtReceiptNumber.MaxLength = 8
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.Size = New System.Drawing.Size(35, 22)
        Me.txtReceiptNumber.TabIndex = 1
        Me.txtReceiptNumber.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(610, 10)
        Me.Panel1.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 16)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Student's Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(392, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 16)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Receipt Date"
        '
        'lblSession
        '
        Me.lblSession.AutoSize = True
        Me.lblSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSession.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSession.Location = New System.Drawing.Point(226, 63)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.Size = New System.Drawing.Size(81, 16)
        Me.lblSession.TabIndex = 55
        Me.lblSession.Text = "lblSession"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(20, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Father's Name"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(133, 153)
        Me.txtName.MaxLength = 35
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(214, 22)
        Me.txtName.TabIndex = 4
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.Color.White
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.ForeColor = System.Drawing.Color.Black
        Me.txtFatherName.Location = New System.Drawing.Point(133, 178)
        Me.txtFatherName.MaxLength = 35
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(214, 22)
        Me.txtFatherName.TabIndex = 5
        '
        'dtVoucherDate
        '
        Me.dtVoucherDate.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDate.Location = New System.Drawing.Point(485, 82)
        Me.dtVoucherDate.Name = "dtVoucherDate"
        Me.dtVoucherDate.Size = New System.Drawing.Size(103, 22)
        Me.dtVoucherDate.TabIndex = 9
        '
        'PP
        '
        Me.PP.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PP.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PP.ClientSize = New System.Drawing.Size(400, 300)
        Me.PP.Enabled = True
        Me.PP.Icon = CType(resources.GetObject("PP.Icon"), System.Drawing.Icon)
        Me.PP.Name = "PrintPreviewDialog1"
        Me.PP.Visible = False
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.ForeColor = System.Drawing.Color.Black
        Me.txtUser.Location = New System.Drawing.Point(134, 514)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(314, 25)
        Me.txtUser.TabIndex = 65
        Me.txtUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInWord
        '
        Me.txtInWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInWord.ForeColor = System.Drawing.Color.Black
        Me.txtInWord.Location = New System.Drawing.Point(133, 458)
        Me.txtInWord.Name = "txtInWord"
        Me.txtInWord.Size = New System.Drawing.Size(315, 25)
        Me.txtInWord.TabIndex = 64
        Me.txtInWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(51, 518)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 16)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "User Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(18, 462)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 16)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Amount In Words"
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Tan
        Me.cmdPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrint.Location = New System.Drawing.Point(586, 151)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(85, 26)
        Me.cmdPrint.TabIndex = 73
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'txtRegNumber
        '
        Me.txtRegNumber.BackColor = System.Drawing.Color.White
        Me.txtRegNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNumber.Location = New System.Drawing.Point(179, 128)
        Me.txtRegNumber.MaxLength = 10
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(127, 22)
        Me.txtRegNumber.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 16)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Registration Number"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(53, 310)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.Size = New System.Drawing.Size(500, 111)
        Me.Grid.TabIndex = 10
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(363, 368)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(131, 22)
        Me.TxtTemp.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(23, 428)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 16)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Total Amount"
        '
        'GridFind
        '
        Me.GridFind.Location = New System.Drawing.Point(353, 185)
        Me.GridFind.Name = "GridFind"
        Me.GridFind.OcxState = CType(resources.GetObject("GridFind.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridFind.Size = New System.Drawing.Size(249, 119)
        Me.GridFind.TabIndex = 80
        Me.GridFind.Visible = False
        '
        'txtGrandTot
        '
        Me.txtGrandTot.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtGrandTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtGrandTot.Location = New System.Drawing.Point(135, 430)
        Me.txtGrandTot.Name = "txtGrandTot"
        Me.txtGrandTot.ReadOnly = True
        Me.txtGrandTot.Size = New System.Drawing.Size(127, 22)
        Me.txtGrandTot.TabIndex = 11
        '
        'lblCancelVoucher
        '
        Me.lblCancelVoucher.AutoSize = True
        Me.lblCancelVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCancelVoucher.Location = New System.Drawing.Point(6, 56)
        Me.lblCancelVoucher.Name = "lblCancelVoucher"
        Me.lblCancelVoucher.Size = New System.Drawing.Size(85, 25)
        Me.lblCancelVoucher.TabIndex = 81
        Me.lblCancelVoucher.Text = "Cancel"
        Me.lblCancelVoucher.Visible = False
        '
        'txtNarration
        '
        Me.txtNarration.BackColor = System.Drawing.Color.White
        Me.txtNarration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNarration.Location = New System.Drawing.Point(133, 487)
        Me.txtNarration.MaxLength = 300
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.Size = New System.Drawing.Size(315, 22)
        Me.txtNarration.TabIndex = 83
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(69, 490)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Narration"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(227, 88)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 16)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "Book No."
        Me.Label20.Visible = False
        '
        'txtVSrNo
        '
        Me.txtVSrNo.BackColor = System.Drawing.Color.White
        Me.txtVSrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVSrNo.Location = New System.Drawing.Point(91, 82)
        Me.txtVSrNo.Name = "txtVSrNo"
        Me.txtVSrNo.Size = New System.Drawing.Size(118, 22)
        Me.txtVSrNo.TabIndex = 10
        '
        'txtBookNo
        '
        Me.txtBookNo.BackColor = System.Drawing.Color.White
        Me.txtBookNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBookNo.Location = New System.Drawing.Point(297, 85)
        Me.txtBookNo.Name = "txtBookNo"
        Me.txtBookNo.Size = New System.Drawing.Size(10, 22)
        Me.txtBookNo.TabIndex = 2
        Me.txtBookNo.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 16)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Receipt No."
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.BorderSize = 2
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(479, 150)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 89
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.BorderSize = 2
        Me.cmdSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(374, 150)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 88
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'grpTransMode
        '
        Me.grpTransMode.Controls.Add(Me.rdbOnline)
        Me.grpTransMode.Controls.Add(Me.cmbFavorof)
        Me.grpTransMode.Controls.Add(Me.lblInFavor)
        Me.grpTransMode.Controls.Add(Me.cmbBankName)
        Me.grpTransMode.Controls.Add(Me.dtDated)
        Me.grpTransMode.Controls.Add(Me.txtCheqNo)
        Me.grpTransMode.Controls.Add(Me.lblCheqNo)
        Me.grpTransMode.Controls.Add(Me.lblBank)
        Me.grpTransMode.Controls.Add(Me.lblDated)
        Me.grpTransMode.Controls.Add(Me.rdbDD)
        Me.grpTransMode.Controls.Add(Me.rdbCash)
        Me.grpTransMode.Controls.Add(Me.rdbCheque)
        Me.grpTransMode.ForeColor = System.Drawing.Color.Navy
        Me.grpTransMode.Location = New System.Drawing.Point(460, 427)
        Me.grpTransMode.Name = "grpTransMode"
        Me.grpTransMode.Size = New System.Drawing.Size(373, 108)
        Me.grpTransMode.TabIndex = 90
        Me.grpTransMode.TabStop = False
        Me.grpTransMode.Text = "Trans. Mode"
        '
        'cmbFavorof
        '
        Me.cmbFavorof.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFavorof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFavorof.FormattingEnabled = True
        Me.cmbFavorof.ItemHeight = 13
        Me.cmbFavorof.Location = New System.Drawing.Point(52, 85)
        Me.cmbFavorof.MaxLength = 30
        Me.cmbFavorof.Name = "cmbFavorof"
        Me.cmbFavorof.Size = New System.Drawing.Size(315, 21)
        Me.cmbFavorof.TabIndex = 52
        '
        'lblInFavor
        '
        Me.lblInFavor.AutoSize = True
        Me.lblInFavor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInFavor.ForeColor = System.Drawing.Color.Navy
        Me.lblInFavor.Location = New System.Drawing.Point(6, 87)
        Me.lblInFavor.Name = "lblInFavor"
        Me.lblInFavor.Size = New System.Drawing.Size(46, 13)
        Me.lblInFavor.TabIndex = 51
        Me.lblInFavor.Text = "Favor of"
        '
        'cmbBankName
        '
        Me.cmbBankName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankName.FormattingEnabled = True
        Me.cmbBankName.ItemHeight = 13
        Me.cmbBankName.Location = New System.Drawing.Point(53, 60)
        Me.cmbBankName.MaxLength = 30
        Me.cmbBankName.Name = "cmbBankName"
        Me.cmbBankName.Size = New System.Drawing.Size(314, 21)
        Me.cmbBankName.TabIndex = 48
        '
        'dtDated
        '
        Me.dtDated.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtDated.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtDated.CustomFormat = "dd-MMM-yyyy"
        Me.dtDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDated.Location = New System.Drawing.Point(6, 37)
        Me.dtDated.Name = "dtDated"
        Me.dtDated.Size = New System.Drawing.Size(90, 20)
        Me.dtDated.TabIndex = 47
        '
        'txtCheqNo
        '
        Me.txtCheqNo.Location = New System.Drawing.Point(102, 38)
        Me.txtCheqNo.MaxLength = 30
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.txtCheqNo.Size = New System.Drawing.Size(265, 20)
        Me.txtCheqNo.TabIndex = 45
        '
        'lblCheqNo
        '
        Me.lblCheqNo.AutoSize = True
        Me.lblCheqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheqNo.ForeColor = System.Drawing.Color.Navy
        Me.lblCheqNo.Location = New System.Drawing.Point(102, 25)
        Me.lblCheqNo.Name = "lblCheqNo"
        Me.lblCheqNo.Size = New System.Drawing.Size(225, 13)
        Me.lblCheqNo.TabIndex = 44
        Me.lblCheqNo.Text = "Cheque No. / DD No. / Online Reference No."
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBank.ForeColor = System.Drawing.Color.Navy
        Me.lblBank.Location = New System.Drawing.Point(6, 62)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(32, 13)
        Me.lblBank.TabIndex = 43
        Me.lblBank.Text = "Bank"
        '
        'lblDated
        '
        Me.lblDated.AutoSize = True
        Me.lblDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDated.ForeColor = System.Drawing.Color.Navy
        Me.lblDated.Location = New System.Drawing.Point(6, 23)
        Me.lblDated.Name = "lblDated"
        Me.lblDated.Size = New System.Drawing.Size(36, 13)
        Me.lblDated.TabIndex = 42
        Me.lblDated.Text = "Dated"
        '
        'rdbDD
        '
        Me.rdbDD.AutoSize = True
        Me.rdbDD.ForeColor = System.Drawing.Color.Navy
        Me.rdbDD.Location = New System.Drawing.Point(226, 9)
        Me.rdbDD.Name = "rdbDD"
        Me.rdbDD.Size = New System.Drawing.Size(41, 17)
        Me.rdbDD.TabIndex = 38
        Me.rdbDD.Text = "DD"
        Me.rdbDD.UseVisualStyleBackColor = True
        '
        'rdbCash
        '
        Me.rdbCash.AutoSize = True
        Me.rdbCash.Checked = True
        Me.rdbCash.ForeColor = System.Drawing.Color.Navy
        Me.rdbCash.Location = New System.Drawing.Point(77, 9)
        Me.rdbCash.Name = "rdbCash"
        Me.rdbCash.Size = New System.Drawing.Size(49, 17)
        Me.rdbCash.TabIndex = 36
        Me.rdbCash.TabStop = True
        Me.rdbCash.Text = "Cash"
        Me.rdbCash.UseVisualStyleBackColor = True
        '
        'rdbCheque
        '
        Me.rdbCheque.AutoSize = True
        Me.rdbCheque.ForeColor = System.Drawing.Color.Navy
        Me.rdbCheque.Location = New System.Drawing.Point(146, 9)
        Me.rdbCheque.Name = "rdbCheque"
        Me.rdbCheque.Size = New System.Drawing.Size(62, 17)
        Me.rdbCheque.TabIndex = 37
        Me.rdbCheque.Text = "Cheque"
        Me.rdbCheque.UseVisualStyleBackColor = True
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(245, 204)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(102, 24)
        Me.cmbPart.TabIndex = 7
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(81, 203)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(116, 24)
        Me.cmbCourseCode.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(207, 207)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "Part"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(27, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 16)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "Course"
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.Location = New System.Drawing.Point(81, 231)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.Size = New System.Drawing.Size(266, 22)
        Me.txtCourseDescription.TabIndex = 96
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(4, 287)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 16)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Additional Info."
        '
        'txtAdditionalInfo
        '
        Me.txtAdditionalInfo.BackColor = System.Drawing.Color.White
        Me.txtAdditionalInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdditionalInfo.ForeColor = System.Drawing.Color.Black
        Me.txtAdditionalInfo.Location = New System.Drawing.Point(101, 284)
        Me.txtAdditionalInfo.MaxLength = 30
        Me.txtAdditionalInfo.Name = "txtAdditionalInfo"
        Me.txtAdditionalInfo.Size = New System.Drawing.Size(246, 22)
        Me.txtAdditionalInfo.TabIndex = 9
        '
        'cmbEnrollmentType
        '
        Me.cmbEnrollmentType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbEnrollmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnrollmentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnrollmentType.FormattingEnabled = True
        Me.cmbEnrollmentType.Items.AddRange(New Object() {"Regular", "Private"})
        Me.cmbEnrollmentType.Location = New System.Drawing.Point(133, 257)
        Me.cmbEnrollmentType.Name = "cmbEnrollmentType"
        Me.cmbEnrollmentType.Size = New System.Drawing.Size(132, 24)
        Me.cmbEnrollmentType.TabIndex = 8
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(21, 260)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 16)
        Me.Label32.TabIndex = 97
        Me.Label32.Text = "Enrollment Type"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(637, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 16)
        Me.Label23.TabIndex = 100
        Me.Label23.Text = "Challan No:"
        '
        'ChkGenChalan
        '
        Me.ChkGenChalan.AutoSize = True
        Me.ChkGenChalan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGenChalan.ForeColor = System.Drawing.Color.Maroon
        Me.ChkGenChalan.Location = New System.Drawing.Point(374, 120)
        Me.ChkGenChalan.Name = "ChkGenChalan"
        Me.ChkGenChalan.Size = New System.Drawing.Size(248, 24)
        Me.ChkGenChalan.TabIndex = 101
        Me.ChkGenChalan.Text = "Generate bank chalan only."
        Me.ChkGenChalan.UseVisualStyleBackColor = True
        '
        'txtChallanNo
        '
        Me.txtChallanNo.BackColor = System.Drawing.Color.White
        Me.txtChallanNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChallanNo.Location = New System.Drawing.Point(725, 82)
        Me.txtChallanNo.Name = "txtChallanNo"
        Me.txtChallanNo.Size = New System.Drawing.Size(108, 22)
        Me.txtChallanNo.TabIndex = 98
        '
        'cmdPrintChallan
        '
        Me.cmdPrintChallan.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintChallan.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintChallan.Location = New System.Drawing.Point(710, 110)
        Me.cmdPrintChallan.Name = "cmdPrintChallan"
        Me.cmdPrintChallan.Size = New System.Drawing.Size(123, 26)
        Me.cmdPrintChallan.TabIndex = 99
        Me.cmdPrintChallan.Text = "Print Challan"
        Me.cmdPrintChallan.UseVisualStyleBackColor = False
        '
        'rdbOnline
        '
        Me.rdbOnline.AutoSize = True
        Me.rdbOnline.ForeColor = System.Drawing.Color.Navy
        Me.rdbOnline.Location = New System.Drawing.Point(285, 9)
        Me.rdbOnline.Name = "rdbOnline"
        Me.rdbOnline.Size = New System.Drawing.Size(55, 17)
        Me.rdbOnline.TabIndex = 54
        Me.rdbOnline.Text = "Online"
        Me.rdbOnline.UseVisualStyleBackColor = True
        '
        'frmReceiptVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(842, 559)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ChkGenChalan)
        Me.Controls.Add(Me.txtChallanNo)
        Me.Controls.Add(Me.cmdPrintChallan)
        Me.Controls.Add(Me.cmbEnrollmentType)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtAdditionalInfo)
        Me.Controls.Add(Me.txtCourseDescription)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbPart)
        Me.Controls.Add(Me.cmbCourseCode)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.grpTransMode)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtNarration)
        Me.Controls.Add(Me.txtVSrNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtBookNo)
        Me.Controls.Add(Me.lblCancelVoucher)
        Me.Controls.Add(Me.txtGrandTot)
        Me.Controls.Add(Me.GridFind)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.txtRegNumber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.txtInWord)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtVoucherDate)
        Me.Controls.Add(Me.txtFatherName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmReceiptVoucher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Voucher"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransMode.ResumeLayout(False)
        Me.grpTransMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
