Partial Class frmBonusBil
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBonusBil))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grpOparation = New System.Windows.Forms.GroupBox()
        Me.txtOperation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.TxtTemp = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdSetup = New System.Windows.Forms.Button()
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.cmbReferenceID = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbBonusFormatID = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rbOldBill = New System.Windows.Forms.RadioButton()
        Me.rbNewBill = New System.Windows.Forms.RadioButton()
        Me.cmdShowBill = New System.Windows.Forms.Button()
        Me.grpBillInformation = New System.Windows.Forms.GroupBox()
        Me.dtBonusMonthYear = New System.Windows.Forms.DateTimePicker()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmdSelectEmp = New System.Windows.Forms.Button()
        Me.txtBillTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblPostOn = New System.Windows.Forms.Label()
        Me.dtPostOn = New System.Windows.Forms.DateTimePicker()
        Me.txtPostingComments = New System.Windows.Forms.TextBox()
        Me.lblPostingComments = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdPrintPreview = New System.Windows.Forms.Button()
        Me.cmdPageSetting = New System.Windows.Forms.Button()
        Me.cmdPrintReport = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkRoundTen = New System.Windows.Forms.CheckBox()
        Me.eduCessPan = New System.Windows.Forms.Panel()
        Me.chkRemDecVal = New System.Windows.Forms.CheckBox()
        Me.txtEduCess = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSrTo = New System.Windows.Forms.TextBox()
        Me.txtSrFrom = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rdbNetAmtPer = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdGPFCalc = New System.Windows.Forms.Button()
        Me.rdbNetAmtRs = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtNetAmtPer = New System.Windows.Forms.TextBox()
        Me.txtNetAmtRs = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbDistField = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkRestAmtToGPF = New System.Windows.Forms.CheckBox()
        Me.Panel3.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpBillInformation.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.eduCessPan.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.grpOparation)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 43)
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
        Me.grpOparation.Size = New System.Drawing.Size(108, 44)
        Me.grpOparation.TabIndex = 43
        Me.grpOparation.TabStop = False
        Me.grpOparation.Text = "Operation"
        '
        'txtOperation
        '
        Me.txtOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation.Location = New System.Drawing.Point(3, 17)
        Me.txtOperation.Name = "txtOperation"
        Me.txtOperation.Size = New System.Drawing.Size(99, 21)
        Me.txtOperation.TabIndex = 0
        Me.txtOperation.Text = "NEW"
        Me.txtOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(365, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Bonus Bill"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(2, 275)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        ' The fixed rows and columns were kept in the lost OcxState.
        Me.Grid.Rows = 10
        Me.Grid.Cols = 10
        Me.Grid.FixedRows = 10
        Me.Grid.FixedCols = 10
        Me.Grid.Size = New System.Drawing.Size(988, 200)
        Me.Grid.TabIndex = 75
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(323, 380)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(131, 22)
        Me.TxtTemp.TabIndex = 18
        Me.TxtTemp.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdSetup)
        Me.GroupBox2.Controls.Add(Me.cmbExit)
        Me.GroupBox2.Controls.Add(Me.cmdSave)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(540, 555)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 60)
        Me.GroupBox2.TabIndex = 118
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bonus Bill Options"
        '
        'cmdSetup
        '
        Me.cmdSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSetup.Location = New System.Drawing.Point(113, 21)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(132, 28)
        Me.cmdSetup.TabIndex = 23
        Me.cmdSetup.Text = "Report Setting"
        Me.cmdSetup.UseVisualStyleBackColor = False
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
        Me.cmbExit.Location = New System.Drawing.Point(251, 21)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(102, 28)
        Me.cmbExit.TabIndex = 24
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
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
        Me.cmdSave.Location = New System.Drawing.Point(6, 21)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtFootNote
        '
        Me.txtFootNote.BackColor = System.Drawing.Color.White
        Me.txtFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFootNote.Location = New System.Drawing.Point(5, 495)
        Me.txtFootNote.MaxLength = 500
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(983, 54)
        Me.txtFootNote.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(3, 477)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Foot Note If Any"
        '
        'cmbReferenceID
        '
        Me.cmbReferenceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReferenceID.FormattingEnabled = True
        Me.cmbReferenceID.Location = New System.Drawing.Point(108, 72)
        Me.cmbReferenceID.Name = "cmbReferenceID"
        Me.cmbReferenceID.Size = New System.Drawing.Size(183, 24)
        Me.cmbReferenceID.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(105, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 16)
        Me.Label6.TabIndex = 123
        Me.Label6.Text = "Bill Reference ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbBonusFormatID)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.rbOldBill)
        Me.GroupBox1.Controls.Add(Me.cmbReferenceID)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.rbNewBill)
        Me.GroupBox1.Controls.Add(Me.cmdShowBill)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 130)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'cmbBonusFormatID
        '
        Me.cmbBonusFormatID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBonusFormatID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBonusFormatID.FormattingEnabled = True
        Me.cmbBonusFormatID.Location = New System.Drawing.Point(108, 26)
        Me.cmbBonusFormatID.Name = "cmbBonusFormatID"
        Me.cmbBonusFormatID.Size = New System.Drawing.Size(183, 24)
        Me.cmbBonusFormatID.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(105, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 16)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "Bonus Format ID"
        '
        'rbOldBill
        '
        Me.rbOldBill.AutoSize = True
        Me.rbOldBill.ForeColor = System.Drawing.Color.Navy
        Me.rbOldBill.Location = New System.Drawing.Point(20, 64)
        Me.rbOldBill.Name = "rbOldBill"
        Me.rbOldBill.Size = New System.Drawing.Size(76, 20)
        Me.rbOldBill.TabIndex = 4
        Me.rbOldBill.Text = "Old Bill"
        Me.rbOldBill.UseVisualStyleBackColor = True
        '
        'rbNewBill
        '
        Me.rbNewBill.AutoSize = True
        Me.rbNewBill.Checked = True
        Me.rbNewBill.ForeColor = System.Drawing.Color.Navy
        Me.rbNewBill.Location = New System.Drawing.Point(20, 21)
        Me.rbNewBill.Name = "rbNewBill"
        Me.rbNewBill.Size = New System.Drawing.Size(82, 20)
        Me.rbNewBill.TabIndex = 2
        Me.rbNewBill.TabStop = True
        Me.rbNewBill.Text = "New Bill"
        Me.rbNewBill.UseVisualStyleBackColor = True
        '
        'cmdShowBill
        '
        Me.cmdShowBill.BackColor = System.Drawing.Color.Tan
        Me.cmdShowBill.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowBill.FlatAppearance.BorderSize = 2
        Me.cmdShowBill.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdShowBill.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowBill.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowBill.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdShowBill.Location = New System.Drawing.Point(108, 98)
        Me.cmdShowBill.Name = "cmdShowBill"
        Me.cmdShowBill.Size = New System.Drawing.Size(143, 25)
        Me.cmdShowBill.TabIndex = 17
        Me.cmdShowBill.Text = "Show Bonus Bill"
        Me.cmdShowBill.UseVisualStyleBackColor = False
        '
        'grpBillInformation
        '
        Me.grpBillInformation.Controls.Add(Me.dtBonusMonthYear)
        Me.grpBillInformation.Controls.Add(Me.cmbCategory)
        Me.grpBillInformation.Controls.Add(Me.Label23)
        Me.grpBillInformation.Controls.Add(Me.cmdSelectEmp)
        Me.grpBillInformation.Controls.Add(Me.txtBillTitle)
        Me.grpBillInformation.Controls.Add(Me.Label2)
        Me.grpBillInformation.Controls.Add(Me.Label5)
        Me.grpBillInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBillInformation.ForeColor = System.Drawing.Color.Navy
        Me.grpBillInformation.Location = New System.Drawing.Point(7, 185)
        Me.grpBillInformation.Name = "grpBillInformation"
        Me.grpBillInformation.Size = New System.Drawing.Size(625, 84)
        Me.grpBillInformation.TabIndex = 6
        Me.grpBillInformation.TabStop = False
        Me.grpBillInformation.Text = "Bill Information"
        '
        'dtBonusMonthYear
        '
        Me.dtBonusMonthYear.CustomFormat = "MMM-yyyy     dd"
        Me.dtBonusMonthYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBonusMonthYear.Location = New System.Drawing.Point(125, 21)
        Me.dtBonusMonthYear.Name = "dtBonusMonthYear"
        Me.dtBonusMonthYear.Size = New System.Drawing.Size(93, 22)
        Me.dtBonusMonthYear.TabIndex = 151
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.ItemHeight = 16
        Me.cmbCategory.Location = New System.Drawing.Point(309, 17)
        Me.cmbCategory.MaxLength = 20
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(147, 24)
        Me.cmbCategory.TabIndex = 149
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(232, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 16)
        Me.Label23.TabIndex = 150
        Me.Label23.Text = "Category"
        '
        'cmdSelectEmp
        '
        Me.cmdSelectEmp.BackColor = System.Drawing.Color.Tan
        Me.cmdSelectEmp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.FlatAppearance.BorderSize = 2
        Me.cmdSelectEmp.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSelectEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSelectEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectEmp.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSelectEmp.Location = New System.Drawing.Point(463, 15)
        Me.cmdSelectEmp.Name = "cmdSelectEmp"
        Me.cmdSelectEmp.Size = New System.Drawing.Size(154, 28)
        Me.cmdSelectEmp.TabIndex = 15
        Me.cmdSelectEmp.Text = "Select Employees"
        Me.cmdSelectEmp.UseVisualStyleBackColor = False
        '
        'txtBillTitle
        '
        Me.txtBillTitle.BackColor = System.Drawing.Color.White
        Me.txtBillTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillTitle.Location = New System.Drawing.Point(124, 48)
        Me.txtBillTitle.MaxLength = 50
        Me.txtBillTitle.Name = "txtBillTitle"
        Me.txtBillTitle.Size = New System.Drawing.Size(493, 22)
        Me.txtBillTitle.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(27, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Bonus As On"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(27, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 16)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Bill Title"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblPostOn)
        Me.GroupBox3.Controls.Add(Me.dtPostOn)
        Me.GroupBox3.Controls.Add(Me.txtPostingComments)
        Me.GroupBox3.Controls.Add(Me.lblPostingComments)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(638, 185)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 84)
        Me.GroupBox3.TabIndex = 141
        Me.GroupBox3.TabStop = False
        '
        'lblPostOn
        '
        Me.lblPostOn.AutoSize = True
        Me.lblPostOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostOn.ForeColor = System.Drawing.Color.Navy
        Me.lblPostOn.Location = New System.Drawing.Point(17, 23)
        Me.lblPostOn.Name = "lblPostOn"
        Me.lblPostOn.Size = New System.Drawing.Size(58, 16)
        Me.lblPostOn.TabIndex = 158
        Me.lblPostOn.Text = "Pay On"
        '
        'dtPostOn
        '
        Me.dtPostOn.CustomFormat = "MMM-yyyy     dd"
        Me.dtPostOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPostOn.Location = New System.Drawing.Point(82, 19)
        Me.dtPostOn.Name = "dtPostOn"
        Me.dtPostOn.Size = New System.Drawing.Size(103, 22)
        Me.dtPostOn.TabIndex = 13
        '
        'txtPostingComments
        '
        Me.txtPostingComments.BackColor = System.Drawing.Color.White
        Me.txtPostingComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostingComments.Location = New System.Drawing.Point(164, 48)
        Me.txtPostingComments.MaxLength = 100
        Me.txtPostingComments.Name = "txtPostingComments"
        Me.txtPostingComments.Size = New System.Drawing.Size(185, 22)
        Me.txtPostingComments.TabIndex = 14
        '
        'lblPostingComments
        '
        Me.lblPostingComments.AutoSize = True
        Me.lblPostingComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostingComments.ForeColor = System.Drawing.Color.Navy
        Me.lblPostingComments.Location = New System.Drawing.Point(22, 51)
        Me.lblPostingComments.Name = "lblPostingComments"
        Me.lblPostingComments.Size = New System.Drawing.Size(136, 16)
        Me.lblPostingComments.TabIndex = 155
        Me.lblPostingComments.Text = "Posting Comments"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdPrintPreview)
        Me.GroupBox4.Controls.Add(Me.cmdPageSetting)
        Me.GroupBox4.Controls.Add(Me.cmdPrintReport)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(132, 555)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(377, 60)
        Me.GroupBox4.TabIndex = 127
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Printer Setting"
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
        Me.cmdPrintPreview.Location = New System.Drawing.Point(128, 21)
        Me.cmdPrintPreview.Name = "cmdPrintPreview"
        Me.cmdPrintPreview.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintPreview.TabIndex = 20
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
        Me.cmdPageSetting.Location = New System.Drawing.Point(6, 21)
        Me.cmdPageSetting.Name = "cmdPageSetting"
        Me.cmdPageSetting.Size = New System.Drawing.Size(116, 28)
        Me.cmdPageSetting.TabIndex = 19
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
        Me.cmdPrintReport.Location = New System.Drawing.Point(250, 21)
        Me.cmdPrintReport.Name = "cmdPrintReport"
        Me.cmdPrintReport.Size = New System.Drawing.Size(116, 28)
        Me.cmdPrintReport.TabIndex = 21
        Me.cmdPrintReport.Text = "&Print"
        Me.cmdPrintReport.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkRestAmtToGPF)
        Me.GroupBox5.Controls.Add(Me.chkRoundTen)
        Me.GroupBox5.Controls.Add(Me.eduCessPan)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtSrTo)
        Me.GroupBox5.Controls.Add(Me.txtSrFrom)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.rdbNetAmtPer)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.cmdGPFCalc)
        Me.GroupBox5.Controls.Add(Me.rdbNetAmtRs)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtNetAmtPer)
        Me.GroupBox5.Controls.Add(Me.txtNetAmtRs)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(23, 30)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(616, 100)
        Me.GroupBox5.TabIndex = 144
        Me.GroupBox5.TabStop = False
        '
        'chkRoundTen
        '
        Me.chkRoundTen.AutoSize = True
        Me.chkRoundTen.Checked = True
        Me.chkRoundTen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRoundTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRoundTen.ForeColor = System.Drawing.Color.Navy
        Me.chkRoundTen.Location = New System.Drawing.Point(9, 40)
        Me.chkRoundTen.Name = "chkRoundTen"
        Me.chkRoundTen.Size = New System.Drawing.Size(196, 20)
        Me.chkRoundTen.TabIndex = 194
        Me.chkRoundTen.Text = "Round down at 10'th position"
        Me.chkRoundTen.UseVisualStyleBackColor = True
        '
        'eduCessPan
        '
        Me.eduCessPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eduCessPan.Controls.Add(Me.chkRemDecVal)
        Me.eduCessPan.Controls.Add(Me.txtEduCess)
        Me.eduCessPan.Controls.Add(Me.Label17)
        Me.eduCessPan.Controls.Add(Me.Label16)
        Me.eduCessPan.Location = New System.Drawing.Point(391, 11)
        Me.eduCessPan.Name = "eduCessPan"
        Me.eduCessPan.Size = New System.Drawing.Size(209, 53)
        Me.eduCessPan.TabIndex = 193
        Me.eduCessPan.Visible = False
        '
        'chkRemDecVal
        '
        Me.chkRemDecVal.AutoSize = True
        Me.chkRemDecVal.Checked = True
        Me.chkRemDecVal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRemDecVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemDecVal.ForeColor = System.Drawing.Color.Navy
        Me.chkRemDecVal.Location = New System.Drawing.Point(6, 29)
        Me.chkRemDecVal.Name = "chkRemDecVal"
        Me.chkRemDecVal.Size = New System.Drawing.Size(166, 20)
        Me.chkRemDecVal.TabIndex = 191
        Me.chkRemDecVal.Text = "Remove decimal value"
        Me.chkRemDecVal.UseVisualStyleBackColor = True
        '
        'txtEduCess
        '
        Me.txtEduCess.BackColor = System.Drawing.Color.White
        Me.txtEduCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEduCess.Location = New System.Drawing.Point(110, 6)
        Me.txtEduCess.MaxLength = 10
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtEduCess.Size = New System.Drawing.Size(43, 22)
        Me.txtEduCess.TabIndex = 188
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(159, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 16)
        Me.Label17.TabIndex = 185
        Me.Label17.Text = "%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(3, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 16)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "Education Cess"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(281, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 16)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "to"
        '
        'txtSrTo
        '
        Me.txtSrTo.BackColor = System.Drawing.Color.White
        Me.txtSrTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrTo.Location = New System.Drawing.Point(303, 11)
        Me.txtSrTo.MaxLength = 10
        Me.txtSrTo.Name = "txtSrTo"
        Me.txtSrTo.Size = New System.Drawing.Size(62, 22)
        Me.txtSrTo.TabIndex = 191
        '
        'txtSrFrom
        '
        Me.txtSrFrom.BackColor = System.Drawing.Color.White
        Me.txtSrFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrFrom.Location = New System.Drawing.Point(216, 11)
        Me.txtSrFrom.MaxLength = 10
        Me.txtSrFrom.Name = "txtSrFrom"
        Me.txtSrFrom.Size = New System.Drawing.Size(62, 22)
        Me.txtSrFrom.TabIndex = 190
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(7, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 16)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "For the employees at Sr.No. from"
        '
        'rdbNetAmtPer
        '
        Me.rdbNetAmtPer.AutoSize = True
        Me.rdbNetAmtPer.Checked = True
        Me.rdbNetAmtPer.ForeColor = System.Drawing.Color.Navy
        Me.rdbNetAmtPer.Location = New System.Drawing.Point(9, 73)
        Me.rdbNetAmtPer.Name = "rdbNetAmtPer"
        Me.rdbNetAmtPer.Size = New System.Drawing.Size(14, 13)
        Me.rdbNetAmtPer.TabIndex = 179
        Me.rdbNetAmtPer.TabStop = True
        Me.rdbNetAmtPer.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(362, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 16)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "from Bonus Amount"
        '
        'cmdGPFCalc
        '
        Me.cmdGPFCalc.BackColor = System.Drawing.Color.Tan
        Me.cmdGPFCalc.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGPFCalc.FlatAppearance.BorderSize = 2
        Me.cmdGPFCalc.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdGPFCalc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGPFCalc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGPFCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGPFCalc.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdGPFCalc.Location = New System.Drawing.Point(491, 69)
        Me.cmdGPFCalc.Name = "cmdGPFCalc"
        Me.cmdGPFCalc.Size = New System.Drawing.Size(111, 25)
        Me.cmdGPFCalc.TabIndex = 121
        Me.cmdGPFCalc.Text = "Calculate"
        Me.cmdGPFCalc.UseVisualStyleBackColor = False
        '
        'rdbNetAmtRs
        '
        Me.rdbNetAmtRs.AutoSize = True
        Me.rdbNetAmtRs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbNetAmtRs.ForeColor = System.Drawing.Color.Navy
        Me.rdbNetAmtRs.Location = New System.Drawing.Point(220, 71)
        Me.rdbNetAmtRs.Name = "rdbNetAmtRs"
        Me.rdbNetAmtRs.Size = New System.Drawing.Size(46, 20)
        Me.rdbNetAmtRs.TabIndex = 180
        Me.rdbNetAmtRs.Text = "Rs."
        Me.rdbNetAmtRs.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(67, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 16)
        Me.Label13.TabIndex = 183
        Me.Label13.Text = "% of Bonus Amount"
        '
        'txtNetAmtPer
        '
        Me.txtNetAmtPer.BackColor = System.Drawing.Color.White
        Me.txtNetAmtPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmtPer.Location = New System.Drawing.Point(29, 69)
        Me.txtNetAmtPer.MaxLength = 5
        Me.txtNetAmtPer.Name = "txtNetAmtPer"
        Me.txtNetAmtPer.Size = New System.Drawing.Size(35, 22)
        Me.txtNetAmtPer.TabIndex = 181
        '
        'txtNetAmtRs
        '
        Me.txtNetAmtRs.BackColor = System.Drawing.Color.White
        Me.txtNetAmtRs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmtRs.Location = New System.Drawing.Point(266, 70)
        Me.txtNetAmtRs.MaxLength = 10
        Me.txtNetAmtRs.Name = "txtNetAmtRs"
        Me.txtNetAmtRs.Size = New System.Drawing.Size(93, 22)
        Me.txtNetAmtRs.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbDistField)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Location = New System.Drawing.Point(323, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(663, 138)
        Me.Panel1.TabIndex = 145
        '
        'cmbDistField
        '
        Me.cmbDistField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistField.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistField.FormattingEnabled = True
        Me.cmbDistField.Items.AddRange(New Object() {"Income Tax", "GPF/EPF"})
        Me.cmbDistField.Location = New System.Drawing.Point(323, 5)
        Me.cmbDistField.Name = "cmbDistField"
        Me.cmbDistField.Size = New System.Drawing.Size(204, 24)
        Me.cmbDistField.TabIndex = 156
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(21, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(294, 16)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "Distribute Some Amount From Bonus Amount To"
        '
        'chkRestAmtToGPF
        '
        Me.chkRestAmtToGPF.AutoSize = True
        Me.chkRestAmtToGPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRestAmtToGPF.ForeColor = System.Drawing.Color.Navy
        Me.chkRestAmtToGPF.Location = New System.Drawing.Point(213, 41)
        Me.chkRestAmtToGPF.Name = "chkRestAmtToGPF"
        Me.chkRestAmtToGPF.Size = New System.Drawing.Size(193, 20)
        Me.chkRestAmtToGPF.TabIndex = 195
        Me.chkRestAmtToGPF.Text = "Transfer rest amount to GPF"
        Me.chkRestAmtToGPF.UseVisualStyleBackColor = True
        Me.chkRestAmtToGPF.Visible = False
        '
        'frmBonusBil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1002, 640)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpBillInformation)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFootNote)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBonusBil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bonus Bill"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpBillInformation.ResumeLayout(False)
        Me.grpBillInformation.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.eduCessPan.ResumeLayout(False)
        Me.eduCessPan.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
