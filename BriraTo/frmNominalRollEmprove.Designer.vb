Partial Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNominalRollEmprove))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.txtCourseName = New System.Windows.Forms.TextBox()
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpSort = New System.Windows.Forms.GroupBox()
        Me.rdbStudName = New System.Windows.Forms.RadioButton()
        Me.rdbEnrollment = New System.Windows.Forms.RadioButton()
        Me.rdbRoll = New System.Windows.Forms.RadioButton()
        Me.CmbCPart = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdPrintPreview = New System.Windows.Forms.Button()
        Me.cmdPageSetting = New System.Windows.Forms.Button()
        Me.cmdPrintReport = New System.Windows.Forms.Button()
        Me.cmdSetup = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.chkMotherName = New System.Windows.Forms.CheckBox()
        Me.GridCat = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.GridSubject = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.chkNextPage = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdDelFromList = New System.Windows.Forms.Button()
        Me.cmdAddToList = New System.Windows.Forms.Button()
        Me.lstSubject = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRegNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.Subject_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNoCP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbReferenceID = New System.Windows.Forms.ComboBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblSemester = New System.Windows.Forms.Label()
        Me.cmbSemester = New System.Windows.Forms.ComboBox()
        Me.rbOldBill = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbNewBill = New System.Windows.Forms.RadioButton()
        Me.cmdShowBill = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSort.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(908, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Nominal Roll (Emprovment)"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(647, 116)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.FixedRows = 5
        Me.Grid.Size = New System.Drawing.Size(30, 24)
        Me.Grid.TabIndex = 15
        Me.Grid.Visible = False
        '
        'txtCourseName
        '
        Me.txtCourseName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseName.Enabled = False
        Me.txtCourseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseName.Location = New System.Drawing.Point(258, 34)
        Me.txtCourseName.Name = "txtCourseName"
        Me.txtCourseName.Size = New System.Drawing.Size(200, 22)
        Me.txtCourseName.TabIndex = 33
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(132, 32)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(122, 24)
        Me.cmbCourseCode.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(33, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 16)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Course Code"
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.rdbStudName)
        Me.grpSort.Controls.Add(Me.rdbEnrollment)
        Me.grpSort.Controls.Add(Me.rdbRoll)
        Me.grpSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSort.ForeColor = System.Drawing.Color.Navy
        Me.grpSort.Location = New System.Drawing.Point(733, 45)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(162, 98)
        Me.grpSort.TabIndex = 65
        Me.grpSort.TabStop = False
        Me.grpSort.Text = "Sort By"
        '
        'rdbStudName
        '
        Me.rdbStudName.AutoSize = True
        Me.rdbStudName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbStudName.ForeColor = System.Drawing.Color.Navy
        Me.rdbStudName.Location = New System.Drawing.Point(29, 71)
        Me.rdbStudName.Name = "rdbStudName"
        Me.rdbStudName.Size = New System.Drawing.Size(121, 20)
        Me.rdbStudName.TabIndex = 2
        Me.rdbStudName.Text = "Student's Name"
        Me.rdbStudName.UseVisualStyleBackColor = True
        '
        'rdbEnrollment
        '
        Me.rdbEnrollment.AutoSize = True
        Me.rdbEnrollment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbEnrollment.ForeColor = System.Drawing.Color.Navy
        Me.rdbEnrollment.Location = New System.Drawing.Point(29, 47)
        Me.rdbEnrollment.Name = "rdbEnrollment"
        Me.rdbEnrollment.Size = New System.Drawing.Size(113, 20)
        Me.rdbEnrollment.TabIndex = 1
        Me.rdbEnrollment.Text = "Enrollment No."
        Me.rdbEnrollment.UseVisualStyleBackColor = True
        '
        'rdbRoll
        '
        Me.rdbRoll.AutoSize = True
        Me.rdbRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRoll.ForeColor = System.Drawing.Color.Navy
        Me.rdbRoll.Location = New System.Drawing.Point(29, 21)
        Me.rdbRoll.Name = "rdbRoll"
        Me.rdbRoll.Size = New System.Drawing.Size(101, 20)
        Me.rdbRoll.TabIndex = 0
        Me.rdbRoll.Text = "Roll Number"
        Me.rdbRoll.UseVisualStyleBackColor = True
        '
        'CmbCPart
        '
        Me.CmbCPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbCPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCPart.FormattingEnabled = True
        Me.CmbCPart.Location = New System.Drawing.Point(132, 62)
        Me.CmbCPart.Name = "CmbCPart"
        Me.CmbCPart.Size = New System.Drawing.Size(101, 24)
        Me.CmbCPart.TabIndex = 67
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(94, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Part"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdPrintPreview)
        Me.GroupBox3.Controls.Add(Me.cmdPageSetting)
        Me.GroupBox3.Controls.Add(Me.cmdPrintReport)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(508, 184)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 60)
        Me.GroupBox3.TabIndex = 187
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Printer Setting"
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
        Me.cmdSetup.Location = New System.Drawing.Point(647, 149)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(133, 29)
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
        Me.cmdCancel.Location = New System.Drawing.Point(786, 149)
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
        Me.chkMotherName.Location = New System.Drawing.Point(517, 49)
        Me.chkMotherName.Name = "chkMotherName"
        Me.chkMotherName.Size = New System.Drawing.Size(154, 20)
        Me.chkMotherName.TabIndex = 14
        Me.chkMotherName.Text = "Show Mother's Name"
        Me.chkMotherName.UseVisualStyleBackColor = True
        '
        'GridCat
        '
        Me.GridCat.Location = New System.Drawing.Point(535, 111)
        Me.GridCat.Name = "GridCat"
        Me.GridCat.OcxState = CType(resources.GetObject("GridCat.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridCat.FixedRows = 5
        Me.GridCat.Size = New System.Drawing.Size(32, 24)
        Me.GridCat.TabIndex = 188
        Me.GridCat.Visible = False
        '
        'GridSubject
        '
        Me.GridSubject.Location = New System.Drawing.Point(598, 112)
        Me.GridSubject.Name = "GridSubject"
        Me.GridSubject.OcxState = CType(resources.GetObject("GridSubject.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridSubject.FixedRows = 5
        Me.GridSubject.Size = New System.Drawing.Size(32, 24)
        Me.GridSubject.TabIndex = 189
        Me.GridSubject.Visible = False
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(497, 150)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 26)
        Me.cmdSend.TabIndex = 190
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'chkNextPage
        '
        Me.chkNextPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNextPage.ForeColor = System.Drawing.Color.Navy
        Me.chkNextPage.Location = New System.Drawing.Point(517, 75)
        Me.chkNextPage.Name = "chkNextPage"
        Me.chkNextPage.Size = New System.Drawing.Size(210, 19)
        Me.chkNextPage.TabIndex = 192
        Me.chkNextPage.Text = "Show Summary On Next Page"
        Me.chkNextPage.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdDelFromList)
        Me.GroupBox1.Controls.Add(Me.cmdAddToList)
        Me.GroupBox1.Controls.Add(Me.lstSubject)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtRegNumber)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(24, 198)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 80)
        Me.GroupBox1.TabIndex = 193
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Student's Information"
        '
        'cmdDelFromList
        '
        Me.cmdDelFromList.BackColor = System.Drawing.Color.Tan
        Me.cmdDelFromList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDelFromList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelFromList.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDelFromList.Location = New System.Drawing.Point(324, 11)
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
        Me.cmdAddToList.Location = New System.Drawing.Point(324, 48)
        Me.cmdAddToList.Name = "cmdAddToList"
        Me.cmdAddToList.Size = New System.Drawing.Size(137, 29)
        Me.cmdAddToList.TabIndex = 186
        Me.cmdAddToList.Text = "Add To List"
        Me.cmdAddToList.UseVisualStyleBackColor = False
        '
        'lstSubject
        '
        Me.lstSubject.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lstSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSubject.FormattingEnabled = True
        Me.lstSubject.Location = New System.Drawing.Point(85, 51)
        Me.lstSubject.Name = "lstSubject"
        Me.lstSubject.Size = New System.Drawing.Size(172, 24)
        Me.lstSubject.TabIndex = 69
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(26, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 16)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Subject"
        '
        'txtRegNumber
        '
        Me.txtRegNumber.BackColor = System.Drawing.Color.White
        Me.txtRegNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNumber.Location = New System.Drawing.Point(85, 18)
        Me.txtRegNumber.MaxLength = 10
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(172, 22)
        Me.txtRegNumber.TabIndex = 54
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 16)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Reg. No."
        '
        'DGrid
        '
        Me.DGrid.AllowUserToAddRows = False
        Me.DGrid.AllowUserToDeleteRows = False
        Me.DGrid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Gender, Me.Category, Me.MotherName, Me.SeqNo, Me.Reg_No, Me.Stud_Name, Me.F_Name, Me.Enroll_No, Me.Roll_no, Me.Subject_Name})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid.GridColor = System.Drawing.Color.Navy
        Me.DGrid.Location = New System.Drawing.Point(12, 284)
        Me.DGrid.Name = "DGrid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid.RowHeadersVisible = False
        Me.DGrid.RowHeadersWidth = 30
        Me.DGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGrid.Size = New System.Drawing.Size(883, 309)
        Me.DGrid.TabIndex = 195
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
        '
        'F_Name
        '
        Me.F_Name.HeaderText = "Father Name"
        Me.F_Name.Name = "F_Name"
        Me.F_Name.ReadOnly = True
        '
        'Enroll_No
        '
        Me.Enroll_No.HeaderText = "Enrollment No."
        Me.Enroll_No.Name = "Enroll_No"
        Me.Enroll_No.ReadOnly = True
        '
        'Roll_no
        '
        Me.Roll_no.HeaderText = "Roll No."
        Me.Roll_no.Name = "Roll_no"
        Me.Roll_no.ReadOnly = True
        '
        'Subject_Name
        '
        Me.Subject_Name.HeaderText = "Subject Name"
        Me.Subject_Name.Name = "Subject_Name"
        Me.Subject_Name.ReadOnly = True
        '
        'txtNoCP
        '
        Me.txtNoCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoCP.Location = New System.Drawing.Point(433, 62)
        Me.txtNoCP.MaxLength = 2
        Me.txtNoCP.Name = "txtNoCP"
        Me.txtNoCP.Size = New System.Drawing.Size(24, 22)
        Me.txtNoCP.TabIndex = 197
        Me.txtNoCP.Text = "3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(340, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 196
        Me.Label3.Text = "No of Papers"
        '
        'cmbReferenceID
        '
        Me.cmbReferenceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReferenceID.FormattingEnabled = True
        Me.cmbReferenceID.Location = New System.Drawing.Point(128, 108)
        Me.cmbReferenceID.Name = "cmbReferenceID"
        Me.cmbReferenceID.Size = New System.Drawing.Size(180, 24)
        Me.cmbReferenceID.TabIndex = 198
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(381, 106)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(77, 27)
        Me.cmdSave.TabIndex = 200
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblSemester)
        Me.GroupBox2.Controls.Add(Me.cmbSemester)
        Me.GroupBox2.Controls.Add(Me.rbOldBill)
        Me.GroupBox2.Controls.Add(Me.txtNoCP)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmdSave)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbReferenceID)
        Me.GroupBox2.Controls.Add(Me.rbNewBill)
        Me.GroupBox2.Controls.Add(Me.cmdShowBill)
        Me.GroupBox2.Controls.Add(Me.cmbCourseCode)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.CmbCPart)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtCourseName)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(27, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(464, 143)
        Me.GroupBox2.TabIndex = 201
        Me.GroupBox2.TabStop = False
        '
        'lblSemester
        '
        Me.lblSemester.AutoSize = True
        Me.lblSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemester.ForeColor = System.Drawing.Color.Navy
        Me.lblSemester.Location = New System.Drawing.Point(241, 65)
        Me.lblSemester.Name = "lblSemester"
        Me.lblSemester.Size = New System.Drawing.Size(39, 16)
        Me.lblSemester.TabIndex = 204
        Me.lblSemester.Text = "Sem."
        '
        'cmbSemester
        '
        Me.cmbSemester.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSemester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemester.FormattingEnabled = True
        Me.cmbSemester.Location = New System.Drawing.Point(286, 62)
        Me.cmbSemester.Name = "cmbSemester"
        Me.cmbSemester.Size = New System.Drawing.Size(48, 24)
        Me.cmbSemester.TabIndex = 203
        '
        'rbOldBill
        '
        Me.rbOldBill.AutoSize = True
        Me.rbOldBill.ForeColor = System.Drawing.Color.Navy
        Me.rbOldBill.Location = New System.Drawing.Point(20, 88)
        Me.rbOldBill.Name = "rbOldBill"
        Me.rbOldBill.Size = New System.Drawing.Size(143, 20)
        Me.rbOldBill.TabIndex = 4
        Me.rbOldBill.Text = "Old Nominal Roll"
        Me.rbOldBill.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(23, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 16)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "Reference ID"
        '
        'rbNewBill
        '
        Me.rbNewBill.AutoSize = True
        Me.rbNewBill.Checked = True
        Me.rbNewBill.ForeColor = System.Drawing.Color.Navy
        Me.rbNewBill.Location = New System.Drawing.Point(20, 12)
        Me.rbNewBill.Name = "rbNewBill"
        Me.rbNewBill.Size = New System.Drawing.Size(141, 20)
        Me.rbNewBill.TabIndex = 2
        Me.rbNewBill.TabStop = True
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
        Me.cmdShowBill.Location = New System.Drawing.Point(314, 106)
        Me.cmdShowBill.Name = "cmdShowBill"
        Me.cmdShowBill.Size = New System.Drawing.Size(61, 27)
        Me.cmdShowBill.TabIndex = 17
        Me.cmdShowBill.Text = "Show"
        Me.cmdShowBill.UseVisualStyleBackColor = False
        '
        'frmNominalRollEmprove
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(907, 598)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkNextPage)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.GridSubject)
        Me.Controls.Add(Me.GridCat)
        Me.Controls.Add(Me.chkMotherName)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpSort)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmNominalRollEmprove"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nominal Roll (Emprovment)"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSubject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
