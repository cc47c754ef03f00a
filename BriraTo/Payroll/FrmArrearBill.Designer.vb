Partial Class frmArrearBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArrearBill))
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdSetup = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtFootNote = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.cmbReferenceID = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdSelectEmp = New System.Windows.Forms.Button
        Me.cmbArrearFormatID = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbOldBill = New System.Windows.Forms.RadioButton
        Me.rbNewBill = New System.Windows.Forms.RadioButton
        Me.cmdShowBill = New System.Windows.Forms.Button
        Me.grpBillInformation = New System.Windows.Forms.GroupBox
        Me.chkMonthDetails = New System.Windows.Forms.CheckBox
        Me.txtBillTitle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtBillTo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtBillFrom = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPostingComments = New System.Windows.Forms.TextBox
        Me.lblPostingComments = New System.Windows.Forms.Label
        Me.dtPostOn = New System.Windows.Forms.DateTimePicker
        Me.lblPostOn = New System.Windows.Forms.Label
        Me.dtAsPerPay = New System.Windows.Forms.DateTimePicker
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbDistField = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.eduCessPan = New System.Windows.Forms.Panel
        Me.chkRemDecVal = New System.Windows.Forms.CheckBox
        Me.txtEduCess = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkRoundTen = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSrTo = New System.Windows.Forms.TextBox
        Me.txtSrFrom = New System.Windows.Forms.TextBox
        Me.rdbNetAmtMonth = New System.Windows.Forms.RadioButton
        Me.rdbNetAmtPer = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdGPFCalc = New System.Windows.Forms.Button
        Me.rdbNetAmtRs = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNetAmtPer = New System.Windows.Forms.TextBox
        Me.txtNetAmtRs = New System.Windows.Forms.TextBox
        Me.dtPostToGPFFrom = New System.Windows.Forms.DateTimePicker
        Me.lblPostFromGPF = New System.Windows.Forms.Label
        Me.dtPostToGPFTo = New System.Windows.Forms.DateTimePicker
        Me.lblPostToGPF = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdPrintPreview = New System.Windows.Forms.Button
        Me.cmdPageSetting = New System.Windows.Forms.Button
        Me.cmdPrintReport = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rdbPayBand = New System.Windows.Forms.RadioButton
        Me.rdbBasicPay = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdSedExcel = New System.Windows.Forms.Button
        Me.chkRestAmtToGPF = New System.Windows.Forms.CheckBox
        Me.Panel3.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpBillInformation.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.eduCessPan.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(143, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Arrear Bill"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(2, 297)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        ' The fixed rows and columns were kept in the lost OcxState.
        Me.Grid.Rows = 10
        Me.Grid.Cols = 10
        Me.Grid.FixedRows = 10
        Me.Grid.FixedCols = 10
        Me.Grid.Size = New System.Drawing.Size(988, 178)
        Me.Grid.TabIndex = 75
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(176, 407)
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
        Me.GroupBox2.Location = New System.Drawing.Point(597, 557)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 60)
        Me.GroupBox2.TabIndex = 118
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Arrear Bill Options"
        '
        'cmdSetup
        '
        Me.cmdSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSetup.Location = New System.Drawing.Point(114, 21)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(128, 28)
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
        Me.cmbExit.Location = New System.Drawing.Point(248, 21)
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
        Me.cmbReferenceID.Location = New System.Drawing.Point(110, 72)
        Me.cmbReferenceID.Name = "cmbReferenceID"
        Me.cmbReferenceID.Size = New System.Drawing.Size(183, 24)
        Me.cmbReferenceID.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(107, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 16)
        Me.Label6.TabIndex = 123
        Me.Label6.Text = "Bill Reference ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSelectEmp)
        Me.GroupBox1.Controls.Add(Me.cmbArrearFormatID)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.rbOldBill)
        Me.GroupBox1.Controls.Add(Me.cmbReferenceID)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.rbNewBill)
        Me.GroupBox1.Controls.Add(Me.cmdShowBill)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 130)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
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
        Me.cmdSelectEmp.Location = New System.Drawing.Point(173, 99)
        Me.cmdSelectEmp.Name = "cmdSelectEmp"
        Me.cmdSelectEmp.Size = New System.Drawing.Size(154, 25)
        Me.cmdSelectEmp.TabIndex = 15
        Me.cmdSelectEmp.Text = "Select Employees"
        Me.cmdSelectEmp.UseVisualStyleBackColor = False
        '
        'cmbArrearFormatID
        '
        Me.cmbArrearFormatID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArrearFormatID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArrearFormatID.FormattingEnabled = True
        Me.cmbArrearFormatID.Location = New System.Drawing.Point(110, 26)
        Me.cmbArrearFormatID.Name = "cmbArrearFormatID"
        Me.cmbArrearFormatID.Size = New System.Drawing.Size(183, 24)
        Me.cmbArrearFormatID.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(107, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 16)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "Arrear Format ID"
        '
        'rbOldBill
        '
        Me.rbOldBill.AutoSize = True
        Me.rbOldBill.ForeColor = System.Drawing.Color.Navy
        Me.rbOldBill.Location = New System.Drawing.Point(22, 64)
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
        Me.rbNewBill.Location = New System.Drawing.Point(22, 21)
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
        Me.cmdShowBill.Location = New System.Drawing.Point(24, 99)
        Me.cmdShowBill.Name = "cmdShowBill"
        Me.cmdShowBill.Size = New System.Drawing.Size(143, 25)
        Me.cmdShowBill.TabIndex = 17
        Me.cmdShowBill.Text = "Show Arrear Bill"
        Me.cmdShowBill.UseVisualStyleBackColor = False
        '
        'grpBillInformation
        '
        Me.grpBillInformation.Controls.Add(Me.chkMonthDetails)
        Me.grpBillInformation.Controls.Add(Me.txtBillTitle)
        Me.grpBillInformation.Controls.Add(Me.Label4)
        Me.grpBillInformation.Controls.Add(Me.dtBillTo)
        Me.grpBillInformation.Controls.Add(Me.Label2)
        Me.grpBillInformation.Controls.Add(Me.dtBillFrom)
        Me.grpBillInformation.Controls.Add(Me.Label5)
        Me.grpBillInformation.Controls.Add(Me.txtPostingComments)
        Me.grpBillInformation.Controls.Add(Me.lblPostingComments)
        Me.grpBillInformation.Controls.Add(Me.dtPostOn)
        Me.grpBillInformation.Controls.Add(Me.lblPostOn)
        Me.grpBillInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBillInformation.ForeColor = System.Drawing.Color.Navy
        Me.grpBillInformation.Location = New System.Drawing.Point(7, 210)
        Me.grpBillInformation.Name = "grpBillInformation"
        Me.grpBillInformation.Size = New System.Drawing.Size(771, 81)
        Me.grpBillInformation.TabIndex = 6
        Me.grpBillInformation.TabStop = False
        Me.grpBillInformation.Text = "Bill Information"
        '
        'chkMonthDetails
        '
        Me.chkMonthDetails.AutoSize = True
        Me.chkMonthDetails.Checked = True
        Me.chkMonthDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonthDetails.Location = New System.Drawing.Point(200, 53)
        Me.chkMonthDetails.Name = "chkMonthDetails"
        Me.chkMonthDetails.Size = New System.Drawing.Size(212, 20)
        Me.chkMonthDetails.TabIndex = 159
        Me.chkMonthDetails.Text = "Print Details of Each Month"
        Me.chkMonthDetails.UseVisualStyleBackColor = True
        '
        'txtBillTitle
        '
        Me.txtBillTitle.BackColor = System.Drawing.Color.White
        Me.txtBillTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillTitle.Location = New System.Drawing.Point(490, 51)
        Me.txtBillTitle.MaxLength = 50
        Me.txtBillTitle.Name = "txtBillTitle"
        Me.txtBillTitle.Size = New System.Drawing.Size(275, 22)
        Me.txtBillTitle.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(197, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 16)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "To"
        '
        'dtBillTo
        '
        Me.dtBillTo.CustomFormat = "MMM-yyyy      dd"
        Me.dtBillTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBillTo.Location = New System.Drawing.Point(230, 21)
        Me.dtBillTo.Name = "dtBillTo"
        Me.dtBillTo.Size = New System.Drawing.Size(103, 22)
        Me.dtBillTo.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(27, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "From"
        '
        'dtBillFrom
        '
        Me.dtBillFrom.CustomFormat = "MMM-yyyy       dd"
        Me.dtBillFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBillFrom.Location = New System.Drawing.Point(76, 21)
        Me.dtBillFrom.Name = "dtBillFrom"
        Me.dtBillFrom.Size = New System.Drawing.Size(103, 22)
        Me.dtBillFrom.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(425, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 16)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Bill Title"
        '
        'txtPostingComments
        '
        Me.txtPostingComments.BackColor = System.Drawing.Color.White
        Me.txtPostingComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostingComments.Location = New System.Drawing.Point(490, 18)
        Me.txtPostingComments.MaxLength = 100
        Me.txtPostingComments.Name = "txtPostingComments"
        Me.txtPostingComments.Size = New System.Drawing.Size(275, 22)
        Me.txtPostingComments.TabIndex = 14
        '
        'lblPostingComments
        '
        Me.lblPostingComments.AutoSize = True
        Me.lblPostingComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostingComments.ForeColor = System.Drawing.Color.Navy
        Me.lblPostingComments.Location = New System.Drawing.Point(354, 21)
        Me.lblPostingComments.Name = "lblPostingComments"
        Me.lblPostingComments.Size = New System.Drawing.Size(136, 16)
        Me.lblPostingComments.TabIndex = 155
        Me.lblPostingComments.Text = "Posting Comments"
        '
        'dtPostOn
        '
        Me.dtPostOn.CustomFormat = "MMM-yyyy      dd"
        Me.dtPostOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPostOn.Location = New System.Drawing.Point(76, 51)
        Me.dtPostOn.Name = "dtPostOn"
        Me.dtPostOn.Size = New System.Drawing.Size(103, 22)
        Me.dtPostOn.TabIndex = 13
        '
        'lblPostOn
        '
        Me.lblPostOn.AutoSize = True
        Me.lblPostOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostOn.ForeColor = System.Drawing.Color.Navy
        Me.lblPostOn.Location = New System.Drawing.Point(14, 54)
        Me.lblPostOn.Name = "lblPostOn"
        Me.lblPostOn.Size = New System.Drawing.Size(58, 16)
        Me.lblPostOn.TabIndex = 158
        Me.lblPostOn.Text = "Pay On"
        '
        'dtAsPerPay
        '
        Me.dtAsPerPay.CustomFormat = "MMM-yyyy      dd"
        Me.dtAsPerPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtAsPerPay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAsPerPay.Location = New System.Drawing.Point(7, 46)
        Me.dtAsPerPay.Name = "dtAsPerPay"
        Me.dtAsPerPay.Size = New System.Drawing.Size(91, 22)
        Me.dtAsPerPay.TabIndex = 160
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbDistField)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(389, 49)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(599, 155)
        Me.GroupBox3.TabIndex = 141
        Me.GroupBox3.TabStop = False
        '
        'cmbDistField
        '
        Me.cmbDistField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistField.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistField.FormattingEnabled = True
        Me.cmbDistField.Items.AddRange(New Object() {"Income Tax", "GPF/EPF"})
        Me.cmbDistField.Location = New System.Drawing.Point(289, 12)
        Me.cmbDistField.Name = "cmbDistField"
        Me.cmbDistField.Size = New System.Drawing.Size(204, 24)
        Me.cmbDistField.TabIndex = 154
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(6, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(277, 16)
        Me.Label14.TabIndex = 153
        Me.Label14.Text = "Distribute Some Amount From Net Amount To"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkRestAmtToGPF)
        Me.GroupBox5.Controls.Add(Me.eduCessPan)
        Me.GroupBox5.Controls.Add(Me.chkRoundTen)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtSrTo)
        Me.GroupBox5.Controls.Add(Me.txtSrFrom)
        Me.GroupBox5.Controls.Add(Me.rdbNetAmtMonth)
        Me.GroupBox5.Controls.Add(Me.rdbNetAmtPer)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.cmdGPFCalc)
        Me.GroupBox5.Controls.Add(Me.rdbNetAmtRs)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtNetAmtPer)
        Me.GroupBox5.Controls.Add(Me.txtNetAmtRs)
        Me.GroupBox5.Controls.Add(Me.dtPostToGPFFrom)
        Me.GroupBox5.Controls.Add(Me.lblPostFromGPF)
        Me.GroupBox5.Controls.Add(Me.dtPostToGPFTo)
        Me.GroupBox5.Controls.Add(Me.lblPostToGPF)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 37)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(586, 112)
        Me.GroupBox5.TabIndex = 143
        Me.GroupBox5.TabStop = False
        '
        'eduCessPan
        '
        Me.eduCessPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eduCessPan.Controls.Add(Me.chkRemDecVal)
        Me.eduCessPan.Controls.Add(Me.txtEduCess)
        Me.eduCessPan.Controls.Add(Me.Label17)
        Me.eduCessPan.Controls.Add(Me.Label16)
        Me.eduCessPan.Location = New System.Drawing.Point(370, 14)
        Me.eduCessPan.Name = "eduCessPan"
        Me.eduCessPan.Size = New System.Drawing.Size(209, 53)
        Me.eduCessPan.TabIndex = 191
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
        'chkRoundTen
        '
        Me.chkRoundTen.AutoSize = True
        Me.chkRoundTen.Checked = True
        Me.chkRoundTen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRoundTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRoundTen.ForeColor = System.Drawing.Color.Navy
        Me.chkRoundTen.Location = New System.Drawing.Point(11, 93)
        Me.chkRoundTen.Name = "chkRoundTen"
        Me.chkRoundTen.Size = New System.Drawing.Size(196, 20)
        Me.chkRoundTen.TabIndex = 190
        Me.chkRoundTen.Text = "Round down at 10'th position"
        Me.chkRoundTen.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(280, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 16)
        Me.Label15.TabIndex = 188
        Me.Label15.Text = "to"
        '
        'txtSrTo
        '
        Me.txtSrTo.BackColor = System.Drawing.Color.White
        Me.txtSrTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrTo.Location = New System.Drawing.Point(302, 9)
        Me.txtSrTo.MaxLength = 10
        Me.txtSrTo.Name = "txtSrTo"
        Me.txtSrTo.Size = New System.Drawing.Size(62, 22)
        Me.txtSrTo.TabIndex = 187
        '
        'txtSrFrom
        '
        Me.txtSrFrom.BackColor = System.Drawing.Color.White
        Me.txtSrFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrFrom.Location = New System.Drawing.Point(215, 9)
        Me.txtSrFrom.MaxLength = 10
        Me.txtSrFrom.Name = "txtSrFrom"
        Me.txtSrFrom.Size = New System.Drawing.Size(62, 22)
        Me.txtSrFrom.TabIndex = 186
        '
        'rdbNetAmtMonth
        '
        Me.rdbNetAmtMonth.AutoSize = True
        Me.rdbNetAmtMonth.Checked = True
        Me.rdbNetAmtMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbNetAmtMonth.ForeColor = System.Drawing.Color.Navy
        Me.rdbNetAmtMonth.Location = New System.Drawing.Point(9, 45)
        Me.rdbNetAmtMonth.Name = "rdbNetAmtMonth"
        Me.rdbNetAmtMonth.Size = New System.Drawing.Size(60, 20)
        Me.rdbNetAmtMonth.TabIndex = 185
        Me.rdbNetAmtMonth.TabStop = True
        Me.rdbNetAmtMonth.Text = "From "
        Me.rdbNetAmtMonth.UseVisualStyleBackColor = True
        '
        'rdbNetAmtPer
        '
        Me.rdbNetAmtPer.AutoSize = True
        Me.rdbNetAmtPer.ForeColor = System.Drawing.Color.Navy
        Me.rdbNetAmtPer.Location = New System.Drawing.Point(9, 72)
        Me.rdbNetAmtPer.Name = "rdbNetAmtPer"
        Me.rdbNetAmtPer.Size = New System.Drawing.Size(14, 13)
        Me.rdbNetAmtPer.TabIndex = 179
        Me.rdbNetAmtPer.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(335, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 16)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "from Net Amount"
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
        Me.cmdGPFCalc.Location = New System.Drawing.Point(468, 81)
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
        Me.rdbNetAmtRs.Location = New System.Drawing.Point(193, 68)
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
        Me.Label13.Location = New System.Drawing.Point(70, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 16)
        Me.Label13.TabIndex = 183
        Me.Label13.Text = "% of Net Amount"
        '
        'txtNetAmtPer
        '
        Me.txtNetAmtPer.BackColor = System.Drawing.Color.White
        Me.txtNetAmtPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmtPer.Location = New System.Drawing.Point(29, 66)
        Me.txtNetAmtPer.MaxLength = 5
        Me.txtNetAmtPer.Name = "txtNetAmtPer"
        Me.txtNetAmtPer.Size = New System.Drawing.Size(35, 22)
        Me.txtNetAmtPer.TabIndex = 181
        '
        'txtNetAmtRs
        '
        Me.txtNetAmtRs.BackColor = System.Drawing.Color.White
        Me.txtNetAmtRs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmtRs.Location = New System.Drawing.Point(239, 67)
        Me.txtNetAmtRs.MaxLength = 10
        Me.txtNetAmtRs.Name = "txtNetAmtRs"
        Me.txtNetAmtRs.Size = New System.Drawing.Size(93, 22)
        Me.txtNetAmtRs.TabIndex = 182
        '
        'dtPostToGPFFrom
        '
        Me.dtPostToGPFFrom.CustomFormat = "MMM-yyyy     dd"
        Me.dtPostToGPFFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPostToGPFFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPostToGPFFrom.Location = New System.Drawing.Point(72, 43)
        Me.dtPostToGPFFrom.Name = "dtPostToGPFFrom"
        Me.dtPostToGPFFrom.Size = New System.Drawing.Size(86, 22)
        Me.dtPostToGPFFrom.TabIndex = 11
        '
        'lblPostFromGPF
        '
        Me.lblPostFromGPF.AutoSize = True
        Me.lblPostFromGPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostFromGPF.ForeColor = System.Drawing.Color.Navy
        Me.lblPostFromGPF.Location = New System.Drawing.Point(6, 12)
        Me.lblPostFromGPF.Name = "lblPostFromGPF"
        Me.lblPostFromGPF.Size = New System.Drawing.Size(203, 16)
        Me.lblPostFromGPF.TabIndex = 151
        Me.lblPostFromGPF.Text = "For the employees at Sr.No. from"
        '
        'dtPostToGPFTo
        '
        Me.dtPostToGPFTo.CustomFormat = "MMM-yyyy      dd"
        Me.dtPostToGPFTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPostToGPFTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPostToGPFTo.Location = New System.Drawing.Point(195, 44)
        Me.dtPostToGPFTo.Name = "dtPostToGPFTo"
        Me.dtPostToGPFTo.Size = New System.Drawing.Size(86, 22)
        Me.dtPostToGPFTo.TabIndex = 12
        '
        'lblPostToGPF
        '
        Me.lblPostToGPF.AutoSize = True
        Me.lblPostToGPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostToGPF.ForeColor = System.Drawing.Color.Navy
        Me.lblPostToGPF.Location = New System.Drawing.Point(164, 47)
        Me.lblPostToGPF.Name = "lblPostToGPF"
        Me.lblPostToGPF.Size = New System.Drawing.Size(25, 16)
        Me.lblPostToGPF.TabIndex = 153
        Me.lblPostToGPF.Text = "To"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdPrintPreview)
        Me.GroupBox4.Controls.Add(Me.cmdPageSetting)
        Me.GroupBox4.Controls.Add(Me.cmdPrintReport)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(189, 557)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(377, 60)
        Me.GroupBox4.TabIndex = 142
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
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rdbPayBand)
        Me.GroupBox7.Controls.Add(Me.rdbBasicPay)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.dtAsPerPay)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox7.Location = New System.Drawing.Point(784, 204)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(205, 87)
        Me.GroupBox7.TabIndex = 180
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Pay Arrear For"
        '
        'rdbPayBand
        '
        Me.rdbPayBand.AutoSize = True
        Me.rdbPayBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbPayBand.Location = New System.Drawing.Point(115, 37)
        Me.rdbPayBand.Name = "rdbPayBand"
        Me.rdbPayBand.Size = New System.Drawing.Size(85, 20)
        Me.rdbPayBand.TabIndex = 163
        Me.rdbPayBand.TabStop = True
        Me.rdbPayBand.Text = "Pay Band"
        Me.rdbPayBand.UseVisualStyleBackColor = True
        '
        'rdbBasicPay
        '
        Me.rdbBasicPay.AutoSize = True
        Me.rdbBasicPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbBasicPay.Location = New System.Drawing.Point(115, 15)
        Me.rdbBasicPay.Name = "rdbBasicPay"
        Me.rdbBasicPay.Size = New System.Drawing.Size(87, 20)
        Me.rdbBasicPay.TabIndex = 162
        Me.rdbBasicPay.TabStop = True
        Me.rdbBasicPay.Text = "Basic Pay"
        Me.rdbBasicPay.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(5, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Due As On"
        '
        'cmdSedExcel
        '
        Me.cmdSedExcel.BackColor = System.Drawing.Color.Tan
        Me.cmdSedExcel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSedExcel.FlatAppearance.BorderSize = 2
        Me.cmdSedExcel.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSedExcel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSedExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSedExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSedExcel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSedExcel.Location = New System.Drawing.Point(12, 578)
        Me.cmdSedExcel.Name = "cmdSedExcel"
        Me.cmdSedExcel.Size = New System.Drawing.Size(169, 28)
        Me.cmdSedExcel.TabIndex = 181
        Me.cmdSedExcel.Text = "Send In MS-Excel"
        Me.cmdSedExcel.UseVisualStyleBackColor = False
        '
        'chkRestAmtToGPF
        '
        Me.chkRestAmtToGPF.AutoSize = True
        Me.chkRestAmtToGPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRestAmtToGPF.ForeColor = System.Drawing.Color.Navy
        Me.chkRestAmtToGPF.Location = New System.Drawing.Point(242, 93)
        Me.chkRestAmtToGPF.Name = "chkRestAmtToGPF"
        Me.chkRestAmtToGPF.Size = New System.Drawing.Size(193, 20)
        Me.chkRestAmtToGPF.TabIndex = 192
        Me.chkRestAmtToGPF.Text = "Transfer rest amount to GPF"
        Me.chkRestAmtToGPF.UseVisualStyleBackColor = True
        Me.chkRestAmtToGPF.Visible = False
        '
        'frmArrearBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1002, 640)
        Me.Controls.Add(Me.cmdSedExcel)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpBillInformation)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFootNote)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmArrearBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Arrear Bill"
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
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.eduCessPan.ResumeLayout(False)
        Me.eduCessPan.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
