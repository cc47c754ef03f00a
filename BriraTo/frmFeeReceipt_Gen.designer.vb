Partial Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeeReceipt_Gen))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.grpOparation = New System.Windows.Forms.GroupBox()
        Me.txtOperation = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtReceiptNumber = New System.Windows.Forms.TextBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblRegularPrivate = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtSection = New System.Windows.Forms.Label()
        Me.txtPart = New System.Windows.Forms.Label()
        Me.txtCourse = New System.Windows.Forms.Label()
        Me.txtFatherName = New System.Windows.Forms.Label()
        Me.txtStudentName = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNarration = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grpTransMode = New System.Windows.Forms.GroupBox()
        Me.rdbOnline = New System.Windows.Forms.RadioButton()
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
        Me.txtBallanceAmt = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDepositedAmt = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtConsession = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotalAmt = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDepositingAmt = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.Label()
        Me.txtInWord = New System.Windows.Forms.Label()
        Me.TxtTemp = New System.Windows.Forms.TextBox()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.PP = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVSrNo = New System.Windows.Forms.TextBox()
        Me.txtBookNo = New System.Windows.Forms.TextBox()
        Me.lblCancelVoucher = New System.Windows.Forms.Label()
        Me.lblInsMsg = New System.Windows.Forms.Label()
        Me.cmbToInstallment = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbInstallment = New System.Windows.Forms.ComboBox()
        Me.txtRegistrationNumber = New System.Windows.Forms.TextBox()
        Me.dtVoucherDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ChkGenChalan = New System.Windows.Forms.CheckBox()
        Me.txtChallanNo = New System.Windows.Forms.TextBox()
        Me.cmdPrintChallan = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOparation.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.grpTransMode.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(229, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(325, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fee Receipt (General)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(18, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Student's Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(18, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Father's Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(18, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Course"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(308, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Part"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(568, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Section"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(548, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 16)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Depositing Amt."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(7, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 16)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "In Words"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(3, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 16)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "User Name"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(0, 235)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.Size = New System.Drawing.Size(677, 202)
        Me.Grid.TabIndex = 26
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(3, 0)
        Me.grpOparation.Name = "grpOparation"
        Me.grpOparation.Size = New System.Drawing.Size(108, 60)
        Me.grpOparation.TabIndex = 41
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.grpOparation)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtReceiptNumber)
        Me.Panel1.Location = New System.Drawing.Point(-3, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(891, 60)
        Me.Panel1.TabIndex = 42
        '
        'txtReceiptNumber
        '
        Me.txtReceiptNumber.BackColor = System.Drawing.Color.White
        Me.txtReceiptNumber.Enabled = False
        Me.txtReceiptNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber.Location = New System.Drawing.Point(117, 35)
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.Size = New System.Drawing.Size(26, 22)
        Me.txtReceiptNumber.TabIndex = 8
        Me.txtReceiptNumber.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Tan
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrint.Location = New System.Drawing.Point(679, 29)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(87, 28)
        Me.cmdPrint.TabIndex = 33
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblRegularPrivate)
        Me.Panel3.Controls.Add(Me.cmdExit)
        Me.Panel3.Controls.Add(Me.cmdSave)
        Me.Panel3.Controls.Add(Me.cmdPrint)
        Me.Panel3.Controls.Add(Me.txtSection)
        Me.Panel3.Controls.Add(Me.txtPart)
        Me.Panel3.Controls.Add(Me.txtCourse)
        Me.Panel3.Controls.Add(Me.txtFatherName)
        Me.Panel3.Controls.Add(Me.txtStudentName)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(0, 129)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(888, 108)
        Me.Panel3.TabIndex = 2
        '
        'lblRegularPrivate
        '
        Me.lblRegularPrivate.AutoSize = True
        Me.lblRegularPrivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegularPrivate.ForeColor = System.Drawing.Color.Maroon
        Me.lblRegularPrivate.Location = New System.Drawing.Point(456, 69)
        Me.lblRegularPrivate.Name = "lblRegularPrivate"
        Me.lblRegularPrivate.Size = New System.Drawing.Size(63, 16)
        Me.lblRegularPrivate.TabIndex = 51
        Me.lblRegularPrivate.Text = "Regular"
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
        Me.cmdExit.Location = New System.Drawing.Point(571, 29)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 50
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
        Me.cmdSave.Location = New System.Drawing.Point(462, 29)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 48
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtSection
        '
        Me.txtSection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.ForeColor = System.Drawing.Color.Black
        Me.txtSection.Location = New System.Drawing.Point(627, 65)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(38, 25)
        Me.txtSection.TabIndex = 23
        Me.txtSection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPart
        '
        Me.txtPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPart.ForeColor = System.Drawing.Color.Black
        Me.txtPart.Location = New System.Drawing.Point(346, 65)
        Me.txtPart.Name = "txtPart"
        Me.txtPart.Size = New System.Drawing.Size(88, 25)
        Me.txtPart.TabIndex = 22
        Me.txtPart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCourse
        '
        Me.txtCourse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCourse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourse.ForeColor = System.Drawing.Color.Black
        Me.txtCourse.Location = New System.Drawing.Point(71, 65)
        Me.txtCourse.Name = "txtCourse"
        Me.txtCourse.Size = New System.Drawing.Size(229, 25)
        Me.txtCourse.TabIndex = 21
        Me.txtCourse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFatherName
        '
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.ForeColor = System.Drawing.Color.Black
        Me.txtFatherName.Location = New System.Drawing.Point(155, 36)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(300, 25)
        Me.txtFatherName.TabIndex = 20
        Me.txtFatherName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStudentName
        '
        Me.txtStudentName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStudentName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudentName.ForeColor = System.Drawing.Color.Black
        Me.txtStudentName.Location = New System.Drawing.Point(155, 8)
        Me.txtStudentName.Name = "txtStudentName"
        Me.txtStudentName.Size = New System.Drawing.Size(300, 25)
        Me.txtStudentName.TabIndex = 19
        Me.txtStudentName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtNarration)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.grpTransMode)
        Me.Panel4.Controls.Add(Me.txtBallanceAmt)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.txtDepositedAmt)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.txtConsession)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.txtTotalAmt)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.txtDepositingAmt)
        Me.Panel4.Controls.Add(Me.txtUser)
        Me.Panel4.Controls.Add(Me.txtInWord)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Location = New System.Drawing.Point(0, 434)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(817, 172)
        Me.Panel4.TabIndex = 3
        '
        'txtNarration
        '
        Me.txtNarration.BackColor = System.Drawing.Color.White
        Me.txtNarration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNarration.Location = New System.Drawing.Point(71, 125)
        Me.txtNarration.MaxLength = 300
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.Size = New System.Drawing.Size(313, 22)
        Me.txtNarration.TabIndex = 44
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(7, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Narration"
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
        Me.grpTransMode.Location = New System.Drawing.Point(392, 62)
        Me.grpTransMode.Name = "grpTransMode"
        Me.grpTransMode.Size = New System.Drawing.Size(417, 105)
        Me.grpTransMode.TabIndex = 46
        Me.grpTransMode.TabStop = False
        Me.grpTransMode.Text = "Trans. Mode"
        '
        'rdbOnline
        '
        Me.rdbOnline.AutoSize = True
        Me.rdbOnline.ForeColor = System.Drawing.Color.Navy
        Me.rdbOnline.Location = New System.Drawing.Point(287, 10)
        Me.rdbOnline.Name = "rdbOnline"
        Me.rdbOnline.Size = New System.Drawing.Size(55, 17)
        Me.rdbOnline.TabIndex = 53
        Me.rdbOnline.Text = "Online"
        Me.rdbOnline.UseVisualStyleBackColor = True
        '
        'cmbFavorof
        '
        Me.cmbFavorof.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFavorof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFavorof.FormattingEnabled = True
        Me.cmbFavorof.ItemHeight = 13
        Me.cmbFavorof.Location = New System.Drawing.Point(55, 84)
        Me.cmbFavorof.MaxLength = 30
        Me.cmbFavorof.Name = "cmbFavorof"
        Me.cmbFavorof.Size = New System.Drawing.Size(344, 21)
        Me.cmbFavorof.TabIndex = 52
        '
        'lblInFavor
        '
        Me.lblInFavor.AutoSize = True
        Me.lblInFavor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInFavor.ForeColor = System.Drawing.Color.Navy
        Me.lblInFavor.Location = New System.Drawing.Point(6, 86)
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
        Me.cmbBankName.Location = New System.Drawing.Point(55, 59)
        Me.cmbBankName.MaxLength = 30
        Me.cmbBankName.Name = "cmbBankName"
        Me.cmbBankName.Size = New System.Drawing.Size(344, 21)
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
        Me.txtCheqNo.Size = New System.Drawing.Size(297, 20)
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
        'txtBallanceAmt
        '
        Me.txtBallanceAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBallanceAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBallanceAmt.ForeColor = System.Drawing.Color.Black
        Me.txtBallanceAmt.Location = New System.Drawing.Point(401, 37)
        Me.txtBallanceAmt.Name = "txtBallanceAmt"
        Me.txtBallanceAmt.Size = New System.Drawing.Size(118, 25)
        Me.txtBallanceAmt.TabIndex = 37
        Me.txtBallanceAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(382, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 16)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "Amt. To Be Deposited"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 16)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Installment Summary :-"
        '
        'txtDepositedAmt
        '
        Me.txtDepositedAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepositedAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepositedAmt.ForeColor = System.Drawing.Color.Black
        Me.txtDepositedAmt.Location = New System.Drawing.Point(266, 37)
        Me.txtDepositedAmt.Name = "txtDepositedAmt"
        Me.txtDepositedAmt.Size = New System.Drawing.Size(118, 25)
        Me.txtDepositedAmt.TabIndex = 34
        Me.txtDepositedAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(270, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Deposited Amt."
        '
        'txtConsession
        '
        Me.txtConsession.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConsession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsession.ForeColor = System.Drawing.Color.Black
        Me.txtConsession.Location = New System.Drawing.Point(133, 37)
        Me.txtConsession.Name = "txtConsession"
        Me.txtConsession.Size = New System.Drawing.Size(118, 25)
        Me.txtConsession.TabIndex = 32
        Me.txtConsession.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(162, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 16)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Consession"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmt.ForeColor = System.Drawing.Color.Black
        Me.txtTotalAmt.Location = New System.Drawing.Point(3, 37)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.Size = New System.Drawing.Size(118, 25)
        Me.txtTotalAmt.TabIndex = 30
        Me.txtTotalAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(22, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 16)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Total Amount"
        '
        'txtDepositingAmt
        '
        Me.txtDepositingAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepositingAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepositingAmt.ForeColor = System.Drawing.Color.Navy
        Me.txtDepositingAmt.Location = New System.Drawing.Point(538, 37)
        Me.txtDepositingAmt.Name = "txtDepositingAmt"
        Me.txtDepositingAmt.Size = New System.Drawing.Size(126, 25)
        Me.txtDepositingAmt.TabIndex = 28
        Me.txtDepositingAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.ForeColor = System.Drawing.Color.Black
        Me.txtUser.Location = New System.Drawing.Point(86, 96)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(298, 25)
        Me.txtUser.TabIndex = 27
        Me.txtUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInWord
        '
        Me.txtInWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInWord.ForeColor = System.Drawing.Color.Black
        Me.txtInWord.Location = New System.Drawing.Point(86, 68)
        Me.txtInWord.Name = "txtInWord"
        Me.txtInWord.Size = New System.Drawing.Size(298, 25)
        Me.txtInWord.TabIndex = 26
        Me.txtInWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(523, 253)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(131, 22)
        Me.TxtTemp.TabIndex = 12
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtVSrNo)
        Me.Panel2.Controls.Add(Me.txtBookNo)
        Me.Panel2.Controls.Add(Me.lblCancelVoucher)
        Me.Panel2.Controls.Add(Me.lblInsMsg)
        Me.Panel2.Controls.Add(Me.cmbToInstallment)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.cmbInstallment)
        Me.Panel2.Controls.Add(Me.txtRegistrationNumber)
        Me.Panel2.Controls.Add(Me.dtVoucherDate)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(0, 57)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(678, 75)
        Me.Panel2.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 16)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Book No."
        '
        'txtVSrNo
        '
        Me.txtVSrNo.BackColor = System.Drawing.Color.White
        Me.txtVSrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVSrNo.Location = New System.Drawing.Point(95, 20)
        Me.txtVSrNo.Name = "txtVSrNo"
        Me.txtVSrNo.Size = New System.Drawing.Size(156, 22)
        Me.txtVSrNo.TabIndex = 15
        '
        'txtBookNo
        '
        Me.txtBookNo.BackColor = System.Drawing.Color.White
        Me.txtBookNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBookNo.Location = New System.Drawing.Point(11, 19)
        Me.txtBookNo.Name = "txtBookNo"
        Me.txtBookNo.Size = New System.Drawing.Size(78, 22)
        Me.txtBookNo.TabIndex = 14
        '
        'lblCancelVoucher
        '
        Me.lblCancelVoucher.AutoSize = True
        Me.lblCancelVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCancelVoucher.Location = New System.Drawing.Point(333, -3)
        Me.lblCancelVoucher.Name = "lblCancelVoucher"
        Me.lblCancelVoucher.Size = New System.Drawing.Size(85, 25)
        Me.lblCancelVoucher.TabIndex = 17
        Me.lblCancelVoucher.Text = "Cancel"
        Me.lblCancelVoucher.Visible = False
        '
        'lblInsMsg
        '
        Me.lblInsMsg.AutoSize = True
        Me.lblInsMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInsMsg.Location = New System.Drawing.Point(313, 22)
        Me.lblInsMsg.Name = "lblInsMsg"
        Me.lblInsMsg.Size = New System.Drawing.Size(155, 16)
        Me.lblInsMsg.TabIndex = 16
        Me.lblInsMsg.Text = "New Installment From"
        Me.lblInsMsg.Visible = False
        '
        'cmbToInstallment
        '
        Me.cmbToInstallment.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbToInstallment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbToInstallment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbToInstallment.FormattingEnabled = True
        Me.cmbToInstallment.Location = New System.Drawing.Point(542, 44)
        Me.cmbToInstallment.Name = "cmbToInstallment"
        Me.cmbToInstallment.Size = New System.Drawing.Size(123, 24)
        Me.cmbToInstallment.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(519, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "To"
        '
        'cmbInstallment
        '
        Me.cmbInstallment.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbInstallment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInstallment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInstallment.FormattingEnabled = True
        Me.cmbInstallment.Location = New System.Drawing.Point(390, 44)
        Me.cmbInstallment.Name = "cmbInstallment"
        Me.cmbInstallment.Size = New System.Drawing.Size(123, 24)
        Me.cmbInstallment.TabIndex = 10
        '
        'txtRegistrationNumber
        '
        Me.txtRegistrationNumber.BackColor = System.Drawing.Color.White
        Me.txtRegistrationNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegistrationNumber.Location = New System.Drawing.Point(155, 44)
        Me.txtRegistrationNumber.Name = "txtRegistrationNumber"
        Me.txtRegistrationNumber.Size = New System.Drawing.Size(141, 22)
        Me.txtRegistrationNumber.TabIndex = 9
        '
        'dtVoucherDate
        '
        Me.dtVoucherDate.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDate.Location = New System.Drawing.Point(562, 13)
        Me.dtVoucherDate.Name = "dtVoucherDate"
        Me.dtVoucherDate.Size = New System.Drawing.Size(103, 22)
        Me.dtVoucherDate.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(313, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Installment"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Registration Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(519, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(95, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Receipt Number"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(681, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 16)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Challan No:"
        '
        'ChkGenChalan
        '
        Me.ChkGenChalan.AutoSize = True
        Me.ChkGenChalan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGenChalan.ForeColor = System.Drawing.Color.Maroon
        Me.ChkGenChalan.Location = New System.Drawing.Point(470, 132)
        Me.ChkGenChalan.Name = "ChkGenChalan"
        Me.ChkGenChalan.Size = New System.Drawing.Size(248, 24)
        Me.ChkGenChalan.TabIndex = 55
        Me.ChkGenChalan.Text = "Generate bank chalan only."
        Me.ChkGenChalan.UseVisualStyleBackColor = True
        '
        'txtChallanNo
        '
        Me.txtChallanNo.BackColor = System.Drawing.Color.White
        Me.txtChallanNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChallanNo.Location = New System.Drawing.Point(770, 69)
        Me.txtChallanNo.Name = "txtChallanNo"
        Me.txtChallanNo.Size = New System.Drawing.Size(108, 22)
        Me.txtChallanNo.TabIndex = 52
        '
        'cmdPrintChallan
        '
        Me.cmdPrintChallan.BackColor = System.Drawing.Color.Tan
        Me.cmdPrintChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintChallan.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrintChallan.Location = New System.Drawing.Point(755, 95)
        Me.cmdPrintChallan.Name = "cmdPrintChallan"
        Me.cmdPrintChallan.Size = New System.Drawing.Size(123, 26)
        Me.cmdPrintChallan.TabIndex = 53
        Me.cmdPrintChallan.Text = "Print Challan"
        Me.cmdPrintChallan.UseVisualStyleBackColor = False
        '
        'frmFeeReceipt_Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(888, 608)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ChkGenChalan)
        Me.Controls.Add(Me.txtChallanNo)
        Me.Controls.Add(Me.cmdPrintChallan)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Grid)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFeeReceipt_Gen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fee Receipt (General)"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOparation.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.grpTransMode.ResumeLayout(False)
        Me.grpTransMode.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
