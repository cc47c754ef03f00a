Partial Class frmNominalRole
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNominalRole))
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtCourseName = New System.Windows.Forms.TextBox()
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox()
        Me.grpSort = New System.Windows.Forms.GroupBox()
        Me.chkFemaleFirst = New System.Windows.Forms.CheckBox()
        Me.rdbStudName = New System.Windows.Forms.RadioButton()
        Me.rdbEnrollment = New System.Windows.Forms.RadioButton()
        Me.rdbReg = New System.Windows.Forms.RadioButton()
        Me.CmbCPart = New System.Windows.Forms.ComboBox()
        Me.txtNoCP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoOP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpPrintSetup = New System.Windows.Forms.GroupBox()
        Me.cmdPrintPreview = New System.Windows.Forms.Button()
        Me.cmdPageSetting = New System.Windows.Forms.Button()
        Me.cmdPrintReport = New System.Windows.Forms.Button()
        Me.cmdSetup = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.chkMotherName = New System.Windows.Forms.CheckBox()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkMarksInfo3 = New System.Windows.Forms.CheckBox()
        Me.chkMarksInfo2 = New System.Windows.Forms.CheckBox()
        Me.chkMarksInfo1 = New System.Windows.Forms.CheckBox()
        Me.chkNextPage = New System.Windows.Forms.CheckBox()
        Me.grpForStudents = New System.Windows.Forms.GroupBox()
        Me.rdbPrivate = New System.Windows.Forms.RadioButton()
        Me.rdbExStudent = New System.Windows.Forms.RadioButton()
        Me.rdbRegular = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblSemester = New System.Windows.Forms.Label()
        Me.cmbSemester = New System.Windows.Forms.ComboBox()
        Me.rbOldBill = New System.Windows.Forms.RadioButton()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbReferenceID = New System.Windows.Forms.ComboBox()
        Me.rbNewBill = New System.Windows.Forms.RadioButton()
        Me.cmdShowBill = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpStudInfo = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFormNo = New System.Windows.Forms.TextBox()
        Me.cmdAddAllStudents = New System.Windows.Forms.Button()
        Me.cmdDelFromList = New System.Windows.Forms.Button()
        Me.cmdAddToList = New System.Windows.Forms.Button()
        Me.txtRegNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGrid = New System.Windows.Forms.DataGridView()
        Me.Gender = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MotherName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeqNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reg_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stud_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enroll_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Roll_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkShowRoll = New System.Windows.Forms.CheckBox()
        Me.GridSubject = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.GridCat = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.chkShowFormNo = New System.Windows.Forms.CheckBox()
        Me.chkShowRemark = New System.Windows.Forms.CheckBox()
        Me.grpSort.SuspendLayout()
        Me.grpPrintSetup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpForStudents.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpStudInfo.SuspendLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(938, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Nominal Roll"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCourseName
        '
        Me.txtCourseName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseName.Enabled = False
        Me.txtCourseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseName.Location = New System.Drawing.Point(262, 32)
        Me.txtCourseName.Name = "txtCourseName"
        Me.txtCourseName.Size = New System.Drawing.Size(218, 22)
        Me.txtCourseName.TabIndex = 33
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(134, 32)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(122, 24)
        Me.cmbCourseCode.TabIndex = 3
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.chkFemaleFirst)
        Me.grpSort.Controls.Add(Me.rdbStudName)
        Me.grpSort.Controls.Add(Me.rdbEnrollment)
        Me.grpSort.Controls.Add(Me.rdbReg)
        Me.grpSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSort.ForeColor = System.Drawing.Color.Navy
        Me.grpSort.Location = New System.Drawing.Point(765, 108)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(162, 115)
        Me.grpSort.TabIndex = 65
        Me.grpSort.TabStop = False
        Me.grpSort.Text = "Sort By"
        '
        'chkFemaleFirst
        '
        Me.chkFemaleFirst.AutoSize = True
        Me.chkFemaleFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFemaleFirst.Location = New System.Drawing.Point(22, 24)
        Me.chkFemaleFirst.Name = "chkFemaleFirst"
        Me.chkFemaleFirst.Size = New System.Drawing.Size(101, 20)
        Me.chkFemaleFirst.TabIndex = 4
        Me.chkFemaleFirst.Text = "Female First"
        Me.chkFemaleFirst.UseVisualStyleBackColor = True
        '
        'rdbStudName
        '
        Me.rdbStudName.AutoSize = True
        Me.rdbStudName.Checked = True
        Me.rdbStudName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbStudName.ForeColor = System.Drawing.Color.Navy
        Me.rdbStudName.Location = New System.Drawing.Point(22, 48)
        Me.rdbStudName.Name = "rdbStudName"
        Me.rdbStudName.Size = New System.Drawing.Size(121, 20)
        Me.rdbStudName.TabIndex = 2
        Me.rdbStudName.TabStop = True
        Me.rdbStudName.Text = "Student's Name"
        Me.rdbStudName.UseVisualStyleBackColor = True
        '
        'rdbEnrollment
        '
        Me.rdbEnrollment.AutoSize = True
        Me.rdbEnrollment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbEnrollment.ForeColor = System.Drawing.Color.Navy
        Me.rdbEnrollment.Location = New System.Drawing.Point(22, 70)
        Me.rdbEnrollment.Name = "rdbEnrollment"
        Me.rdbEnrollment.Size = New System.Drawing.Size(113, 20)
        Me.rdbEnrollment.TabIndex = 1
        Me.rdbEnrollment.Text = "Enrollment No."
        Me.rdbEnrollment.UseVisualStyleBackColor = True
        '
        'rdbReg
        '
        Me.rdbReg.AutoSize = True
        Me.rdbReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbReg.ForeColor = System.Drawing.Color.Navy
        Me.rdbReg.Location = New System.Drawing.Point(23, 91)
        Me.rdbReg.Name = "rdbReg"
        Me.rdbReg.Size = New System.Drawing.Size(122, 20)
        Me.rdbReg.TabIndex = 0
        Me.rdbReg.Text = "Registration No."
        Me.rdbReg.UseVisualStyleBackColor = True
        '
        'CmbCPart
        '
        Me.CmbCPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbCPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCPart.FormattingEnabled = True
        Me.CmbCPart.Location = New System.Drawing.Point(134, 62)
        Me.CmbCPart.Name = "CmbCPart"
        Me.CmbCPart.Size = New System.Drawing.Size(125, 24)
        Me.CmbCPart.TabIndex = 67
        '
        'txtNoCP
        '
        Me.txtNoCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoCP.Location = New System.Drawing.Point(433, 60)
        Me.txtNoCP.MaxLength = 2
        Me.txtNoCP.Name = "txtNoCP"
        Me.txtNoCP.Size = New System.Drawing.Size(47, 22)
        Me.txtNoCP.TabIndex = 70
        Me.txtNoCP.Text = "3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(265, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "No of Compulsory Papers"
        '
        'txtNoOP
        '
        Me.txtNoOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoOP.Location = New System.Drawing.Point(433, 84)
        Me.txtNoOP.MaxLength = 2
        Me.txtNoOP.Name = "txtNoOP"
        Me.txtNoOP.Size = New System.Drawing.Size(47, 22)
        Me.txtNoOP.TabIndex = 72
        Me.txtNoOP.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(287, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "No of Optional Papers"
        '
        'grpPrintSetup
        '
        Me.grpPrintSetup.Controls.Add(Me.cmdPrintPreview)
        Me.grpPrintSetup.Controls.Add(Me.cmdPageSetting)
        Me.grpPrintSetup.Controls.Add(Me.cmdPrintReport)
        Me.grpPrintSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintSetup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpPrintSetup.Location = New System.Drawing.Point(544, 270)
        Me.grpPrintSetup.Name = "grpPrintSetup"
        Me.grpPrintSetup.Size = New System.Drawing.Size(377, 60)
        Me.grpPrintSetup.TabIndex = 187
        Me.grpPrintSetup.TabStop = False
        Me.grpPrintSetup.Text = "Printer Setting"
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
        Me.cmdPrintPreview.TabIndex = 12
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
        Me.cmdPageSetting.TabIndex = 11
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
        Me.cmdPrintReport.TabIndex = 13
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
        Me.cmdSetup.Location = New System.Drawing.Point(670, 235)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(146, 29)
        Me.cmdSetup.TabIndex = 186
        Me.cmdSetup.Text = "&Report Setting"
        Me.cmdSetup.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Tan
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCancel.Location = New System.Drawing.Point(822, 235)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(113, 29)
        Me.cmdCancel.TabIndex = 185
        Me.cmdCancel.Text = "E&xit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'chkMotherName
        '
        Me.chkMotherName.AutoSize = True
        Me.chkMotherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMotherName.ForeColor = System.Drawing.Color.Navy
        Me.chkMotherName.Location = New System.Drawing.Point(518, 53)
        Me.chkMotherName.Name = "chkMotherName"
        Me.chkMotherName.Size = New System.Drawing.Size(154, 20)
        Me.chkMotherName.TabIndex = 14
        Me.chkMotherName.Text = "Show Mother's Name"
        Me.chkMotherName.UseVisualStyleBackColor = True
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(520, 236)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 28)
        Me.cmdSend.TabIndex = 190
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMarksInfo3)
        Me.GroupBox1.Controls.Add(Me.chkMarksInfo2)
        Me.GroupBox1.Controls.Add(Me.chkMarksInfo1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(502, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 121)
        Me.GroupBox1.TabIndex = 191
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Marks Sheet Information"
        '
        'chkMarksInfo3
        '
        Me.chkMarksInfo3.AutoSize = True
        Me.chkMarksInfo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarksInfo3.ForeColor = System.Drawing.Color.Navy
        Me.chkMarksInfo3.Location = New System.Drawing.Point(16, 91)
        Me.chkMarksInfo3.Name = "chkMarksInfo3"
        Me.chkMarksInfo3.Size = New System.Drawing.Size(230, 20)
        Me.chkMarksInfo3.TabIndex = 17
        Me.chkMarksInfo3.Text = "Do Not Show Grand Total Column."
        Me.chkMarksInfo3.UseVisualStyleBackColor = True
        '
        'chkMarksInfo2
        '
        Me.chkMarksInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarksInfo2.ForeColor = System.Drawing.Color.Navy
        Me.chkMarksInfo2.Location = New System.Drawing.Point(16, 50)
        Me.chkMarksInfo2.Name = "chkMarksInfo2"
        Me.chkMarksInfo2.Size = New System.Drawing.Size(237, 41)
        Me.chkMarksInfo2.TabIndex = 16
        Me.chkMarksInfo2.Text = "Only Show Details of Previous Year With Marks Total of Previous Years."
        Me.chkMarksInfo2.UseVisualStyleBackColor = True
        '
        'chkMarksInfo1
        '
        Me.chkMarksInfo1.AutoSize = True
        Me.chkMarksInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarksInfo1.ForeColor = System.Drawing.Color.Navy
        Me.chkMarksInfo1.Location = New System.Drawing.Point(16, 24)
        Me.chkMarksInfo1.Name = "chkMarksInfo1"
        Me.chkMarksInfo1.Size = New System.Drawing.Size(237, 20)
        Me.chkMarksInfo1.TabIndex = 15
        Me.chkMarksInfo1.Text = "Only Show Details of Previous Year"
        Me.chkMarksInfo1.UseVisualStyleBackColor = True
        '
        'chkNextPage
        '
        Me.chkNextPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNextPage.ForeColor = System.Drawing.Color.Navy
        Me.chkNextPage.Location = New System.Drawing.Point(518, 79)
        Me.chkNextPage.Name = "chkNextPage"
        Me.chkNextPage.Size = New System.Drawing.Size(210, 19)
        Me.chkNextPage.TabIndex = 192
        Me.chkNextPage.Text = "Show Summary On Next Page"
        Me.chkNextPage.UseVisualStyleBackColor = True
        '
        'grpForStudents
        '
        Me.grpForStudents.Controls.Add(Me.rdbPrivate)
        Me.grpForStudents.Controls.Add(Me.rdbExStudent)
        Me.grpForStudents.Controls.Add(Me.rdbRegular)
        Me.grpForStudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpForStudents.ForeColor = System.Drawing.Color.Navy
        Me.grpForStudents.Location = New System.Drawing.Point(97, 119)
        Me.grpForStudents.Name = "grpForStudents"
        Me.grpForStudents.Size = New System.Drawing.Size(383, 45)
        Me.grpForStudents.TabIndex = 193
        Me.grpForStudents.TabStop = False
        Me.grpForStudents.Text = "For Students As"
        '
        'rdbPrivate
        '
        Me.rdbPrivate.AutoSize = True
        Me.rdbPrivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbPrivate.ForeColor = System.Drawing.Color.Navy
        Me.rdbPrivate.Location = New System.Drawing.Point(284, 19)
        Me.rdbPrivate.Name = "rdbPrivate"
        Me.rdbPrivate.Size = New System.Drawing.Size(84, 20)
        Me.rdbPrivate.TabIndex = 2
        Me.rdbPrivate.Text = "PRIVATE"
        Me.rdbPrivate.UseVisualStyleBackColor = True
        '
        'rdbExStudent
        '
        Me.rdbExStudent.AutoSize = True
        Me.rdbExStudent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbExStudent.ForeColor = System.Drawing.Color.Navy
        Me.rdbExStudent.Location = New System.Drawing.Point(168, 19)
        Me.rdbExStudent.Name = "rdbExStudent"
        Me.rdbExStudent.Size = New System.Drawing.Size(111, 20)
        Me.rdbExStudent.TabIndex = 1
        Me.rdbExStudent.Text = "Ex-STUDENT"
        Me.rdbExStudent.UseVisualStyleBackColor = True
        '
        'rdbRegular
        '
        Me.rdbRegular.AutoSize = True
        Me.rdbRegular.Checked = True
        Me.rdbRegular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRegular.ForeColor = System.Drawing.Color.Navy
        Me.rdbRegular.Location = New System.Drawing.Point(67, 19)
        Me.rdbRegular.Name = "rdbRegular"
        Me.rdbRegular.Size = New System.Drawing.Size(91, 20)
        Me.rdbRegular.TabIndex = 0
        Me.rdbRegular.TabStop = True
        Me.rdbRegular.Text = "REGULAR"
        Me.rdbRegular.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblSemester)
        Me.GroupBox4.Controls.Add(Me.cmbSemester)
        Me.GroupBox4.Controls.Add(Me.rbOldBill)
        Me.GroupBox4.Controls.Add(Me.cmdSave)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.grpForStudents)
        Me.GroupBox4.Controls.Add(Me.cmbReferenceID)
        Me.GroupBox4.Controls.Add(Me.rbNewBill)
        Me.GroupBox4.Controls.Add(Me.cmdShowBill)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.cmbCourseCode)
        Me.GroupBox4.Controls.Add(Me.txtCourseName)
        Me.GroupBox4.Controls.Add(Me.CmbCPart)
        Me.GroupBox4.Controls.Add(Me.txtNoOP)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtNoCP)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 45)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(491, 213)
        Me.GroupBox4.TabIndex = 202
        Me.GroupBox4.TabStop = False
        '
        'lblSemester
        '
        Me.lblSemester.AutoSize = True
        Me.lblSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemester.ForeColor = System.Drawing.Color.Navy
        Me.lblSemester.Location = New System.Drawing.Point(89, 92)
        Me.lblSemester.Name = "lblSemester"
        Me.lblSemester.Size = New System.Drawing.Size(39, 16)
        Me.lblSemester.TabIndex = 202
        Me.lblSemester.Text = "Sem."
        '
        'cmbSemester
        '
        Me.cmbSemester.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSemester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemester.FormattingEnabled = True
        Me.cmbSemester.Location = New System.Drawing.Point(134, 89)
        Me.cmbSemester.Name = "cmbSemester"
        Me.cmbSemester.Size = New System.Drawing.Size(48, 24)
        Me.cmbSemester.TabIndex = 201
        '
        'rbOldBill
        '
        Me.rbOldBill.AutoSize = True
        Me.rbOldBill.ForeColor = System.Drawing.Color.Navy
        Me.rbOldBill.Location = New System.Drawing.Point(7, 164)
        Me.rbOldBill.Name = "rbOldBill"
        Me.rbOldBill.Size = New System.Drawing.Size(143, 20)
        Me.rbOldBill.TabIndex = 4
        Me.rbOldBill.Text = "Old Nominal Roll"
        Me.rbOldBill.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(381, 182)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 27)
        Me.cmdSave.TabIndex = 200
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(23, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "Reference ID"
        '
        'cmbReferenceID
        '
        Me.cmbReferenceID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReferenceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReferenceID.FormattingEnabled = True
        Me.cmbReferenceID.Location = New System.Drawing.Point(128, 184)
        Me.cmbReferenceID.Name = "cmbReferenceID"
        Me.cmbReferenceID.Size = New System.Drawing.Size(180, 24)
        Me.cmbReferenceID.TabIndex = 198
        '
        'rbNewBill
        '
        Me.rbNewBill.AutoSize = True
        Me.rbNewBill.ForeColor = System.Drawing.Color.Navy
        Me.rbNewBill.Location = New System.Drawing.Point(7, 12)
        Me.rbNewBill.Name = "rbNewBill"
        Me.rbNewBill.Size = New System.Drawing.Size(141, 20)
        Me.rbNewBill.TabIndex = 2
        Me.rbNewBill.Text = "New Nomila Roll"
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
        Me.cmdShowBill.Location = New System.Drawing.Point(314, 182)
        Me.cmdShowBill.Name = "cmdShowBill"
        Me.cmdShowBill.Size = New System.Drawing.Size(61, 27)
        Me.cmdShowBill.TabIndex = 17
        Me.cmdShowBill.Text = "Show"
        Me.cmdShowBill.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(33, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 16)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Course Code"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(94, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "Part"
        '
        'grpStudInfo
        '
        Me.grpStudInfo.Controls.Add(Me.Label1)
        Me.grpStudInfo.Controls.Add(Me.txtFormNo)
        Me.grpStudInfo.Controls.Add(Me.cmdAddAllStudents)
        Me.grpStudInfo.Controls.Add(Me.cmdDelFromList)
        Me.grpStudInfo.Controls.Add(Me.cmdAddToList)
        Me.grpStudInfo.Controls.Add(Me.txtRegNumber)
        Me.grpStudInfo.Controls.Add(Me.Label2)
        Me.grpStudInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStudInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpStudInfo.Location = New System.Drawing.Point(5, 260)
        Me.grpStudInfo.Name = "grpStudInfo"
        Me.grpStudInfo.Size = New System.Drawing.Size(509, 73)
        Me.grpStudInfo.TabIndex = 203
        Me.grpStudInfo.TabStop = False
        Me.grpStudInfo.Text = "Student's Information"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(217, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 16)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "Form Number"
        '
        'txtFormNo
        '
        Me.txtFormNo.BackColor = System.Drawing.Color.White
        Me.txtFormNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormNo.Location = New System.Drawing.Point(218, 43)
        Me.txtFormNo.MaxLength = 30
        Me.txtFormNo.Name = "txtFormNo"
        Me.txtFormNo.Size = New System.Drawing.Size(141, 22)
        Me.txtFormNo.TabIndex = 55
        '
        'cmdAddAllStudents
        '
        Me.cmdAddAllStudents.BackColor = System.Drawing.Color.Tan
        Me.cmdAddAllStudents.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddAllStudents.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddAllStudents.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddAllStudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddAllStudents.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdAddAllStudents.Location = New System.Drawing.Point(37, 16)
        Me.cmdAddAllStudents.Name = "cmdAddAllStudents"
        Me.cmdAddAllStudents.Size = New System.Drawing.Size(174, 24)
        Me.cmdAddAllStudents.TabIndex = 188
        Me.cmdAddAllStudents.Text = "Retrive All Students"
        Me.cmdAddAllStudents.UseVisualStyleBackColor = False
        '
        'cmdDelFromList
        '
        Me.cmdDelFromList.BackColor = System.Drawing.Color.Tan
        Me.cmdDelFromList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelFromList.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDelFromList.Location = New System.Drawing.Point(363, 11)
        Me.cmdDelFromList.Name = "cmdDelFromList"
        Me.cmdDelFromList.Size = New System.Drawing.Size(137, 29)
        Me.cmdDelFromList.TabIndex = 187
        Me.cmdDelFromList.Text = "Delete From List"
        Me.cmdDelFromList.UseVisualStyleBackColor = False
        '
        'cmdAddToList
        '
        Me.cmdAddToList.BackColor = System.Drawing.Color.Tan
        Me.cmdAddToList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddToList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddToList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddToList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddToList.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdAddToList.Location = New System.Drawing.Point(363, 43)
        Me.cmdAddToList.Name = "cmdAddToList"
        Me.cmdAddToList.Size = New System.Drawing.Size(137, 29)
        Me.cmdAddToList.TabIndex = 56
        Me.cmdAddToList.Text = "Add To List"
        Me.cmdAddToList.UseVisualStyleBackColor = False
        '
        'txtRegNumber
        '
        Me.txtRegNumber.BackColor = System.Drawing.Color.White
        Me.txtRegNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNumber.Location = New System.Drawing.Point(71, 43)
        Me.txtRegNumber.MaxLength = 10
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(141, 22)
        Me.txtRegNumber.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(5, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Reg. No."
        '
        'DGrid
        '
        Me.DGrid.AllowUserToAddRows = False
        Me.DGrid.AllowUserToDeleteRows = False
        Me.DGrid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Gender, Me.Category, Me.MotherName, Me.SeqNo, Me.Reg_No, Me.Stud_Name, Me.F_Name, Me.Enroll_No, Me.Roll_no, Me.FormNo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid.GridColor = System.Drawing.Color.Navy
        Me.DGrid.Location = New System.Drawing.Point(5, 336)
        Me.DGrid.Name = "DGrid"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGrid.RowHeadersVisible = False
        Me.DGrid.RowHeadersWidth = 30
        Me.DGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGrid.Size = New System.Drawing.Size(926, 265)
        Me.DGrid.TabIndex = 295
        '
        'Gender
        '
        Me.Gender.Frozen = True
        Me.Gender.HeaderText = "Gender"
        Me.Gender.Name = "Gender"
        Me.Gender.Visible = False
        '
        'Category
        '
        Me.Category.Frozen = True
        Me.Category.HeaderText = "Category"
        Me.Category.Name = "Category"
        Me.Category.Visible = False
        '
        'MotherName
        '
        Me.MotherName.Frozen = True
        Me.MotherName.HeaderText = "Mother Name"
        Me.MotherName.Name = "MotherName"
        Me.MotherName.Visible = False
        '
        'SeqNo
        '
        Me.SeqNo.Frozen = True
        Me.SeqNo.HeaderText = "Sr. No."
        Me.SeqNo.Name = "SeqNo"
        Me.SeqNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.SeqNo.Width = 60
        '
        'Reg_No
        '
        Me.Reg_No.Frozen = True
        Me.Reg_No.HeaderText = "Registration Number"
        Me.Reg_No.Name = "Reg_No"
        Me.Reg_No.ReadOnly = True
        '
        'Stud_Name
        '
        Me.Stud_Name.Frozen = True
        Me.Stud_Name.HeaderText = "Student Name"
        Me.Stud_Name.Name = "Stud_Name"
        Me.Stud_Name.ReadOnly = True
        Me.Stud_Name.Width = 220
        '
        'F_Name
        '
        Me.F_Name.HeaderText = "Father Name"
        Me.F_Name.Name = "F_Name"
        Me.F_Name.ReadOnly = True
        Me.F_Name.Width = 220
        '
        'Enroll_No
        '
        Me.Enroll_No.HeaderText = "Enrollment No."
        Me.Enroll_No.Name = "Enroll_No"
        Me.Enroll_No.ReadOnly = True
        Me.Enroll_No.Width = 200
        '
        'Roll_no
        '
        Me.Roll_no.HeaderText = "Roll Number"
        Me.Roll_no.Name = "Roll_no"
        Me.Roll_no.ReadOnly = True
        '
        'FormNo
        '
        Me.FormNo.HeaderText = "Form Number"
        Me.FormNo.MaxInputLength = 30
        Me.FormNo.Name = "FormNo"
        '
        'chkShowRoll
        '
        Me.chkShowRoll.AutoSize = True
        Me.chkShowRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowRoll.ForeColor = System.Drawing.Color.Navy
        Me.chkShowRoll.Location = New System.Drawing.Point(735, 45)
        Me.chkShowRoll.Name = "chkShowRoll"
        Me.chkShowRoll.Size = New System.Drawing.Size(138, 20)
        Me.chkShowRoll.TabIndex = 296
        Me.chkShowRoll.Text = "Show Roll Number"
        Me.chkShowRoll.UseVisualStyleBackColor = True
        '
        'GridSubject
        '
        Me.GridSubject.Location = New System.Drawing.Point(895, 53)
        Me.GridSubject.Name = "GridSubject"
        Me.GridSubject.OcxState = CType(resources.GetObject("GridSubject.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridSubject.FixedRows = 5
        Me.GridSubject.Size = New System.Drawing.Size(26, 16)
        Me.GridSubject.TabIndex = 189
        Me.GridSubject.Visible = False
        '
        'GridCat
        '
        Me.GridCat.Location = New System.Drawing.Point(678, 53)
        Me.GridCat.Name = "GridCat"
        Me.GridCat.OcxState = CType(resources.GetObject("GridCat.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridCat.FixedRows = 5
        Me.GridCat.Size = New System.Drawing.Size(26, 16)
        Me.GridCat.TabIndex = 188
        Me.GridCat.Visible = False
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(892, 75)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.FixedRows = 5
        Me.Grid.Size = New System.Drawing.Size(29, 19)
        Me.Grid.TabIndex = 15
        Me.Grid.Visible = False
        '
        'chkShowFormNo
        '
        Me.chkShowFormNo.AutoSize = True
        Me.chkShowFormNo.Checked = True
        Me.chkShowFormNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowFormNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowFormNo.ForeColor = System.Drawing.Color.Navy
        Me.chkShowFormNo.Location = New System.Drawing.Point(735, 68)
        Me.chkShowFormNo.Name = "chkShowFormNo"
        Me.chkShowFormNo.Size = New System.Drawing.Size(145, 20)
        Me.chkShowFormNo.TabIndex = 297
        Me.chkShowFormNo.Text = "Show Form Number"
        Me.chkShowFormNo.UseVisualStyleBackColor = True
        '
        'chkShowRemark
        '
        Me.chkShowRemark.AutoSize = True
        Me.chkShowRemark.Checked = True
        Me.chkShowRemark.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowRemark.ForeColor = System.Drawing.Color.Navy
        Me.chkShowRemark.Location = New System.Drawing.Point(735, 89)
        Me.chkShowRemark.Name = "chkShowRemark"
        Me.chkShowRemark.Size = New System.Drawing.Size(159, 20)
        Me.chkShowRemark.TabIndex = 298
        Me.chkShowRemark.Text = "Show Remark Column"
        Me.chkShowRemark.UseVisualStyleBackColor = True
        '
        'frmNominalRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(936, 604)
        Me.Controls.Add(Me.chkShowRemark)
        Me.Controls.Add(Me.chkShowFormNo)
        Me.Controls.Add(Me.chkShowRoll)
        Me.Controls.Add(Me.DGrid)
        Me.Controls.Add(Me.grpStudInfo)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.chkNextPage)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.GridSubject)
        Me.Controls.Add(Me.GridCat)
        Me.Controls.Add(Me.chkMotherName)
        Me.Controls.Add(Me.grpPrintSetup)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpSort)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmNominalRole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nominal Roll"
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.grpPrintSetup.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpForStudents.ResumeLayout(False)
        Me.grpForStudents.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpStudInfo.ResumeLayout(False)
        Me.grpStudInfo.PerformLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
