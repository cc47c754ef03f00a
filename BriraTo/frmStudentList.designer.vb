Partial Class frmStudentList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkHostel = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkAll1 = New System.Windows.Forms.CheckBox()
        Me.txtRegNoTo = New System.Windows.Forms.TextBox()
        Me.txtRegNoFrom = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lstSubjects = New System.Windows.Forms.CheckedListBox()
        Me.txtSection = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPart = New System.Windows.Forms.ComboBox()
        Me.txtCourseDescription = New System.Windows.Forms.TextBox()
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmbCity = New System.Windows.Forms.ComboBox()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkWithinSession = New System.Windows.Forms.CheckBox()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbFHCode = New System.Windows.Forms.ComboBox()
        Me.txtHeadDescription = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmbGender = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbReligion = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbCitizenship = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtIncomeTo = New System.Windows.Forms.TextBox()
        Me.txtIncomeFrom = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmbP_State = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbP_City = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbP_Location = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbP_Designation = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbP_Occupation = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cmbMedia = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.rdbNotSubmitted = New System.Windows.Forms.RadioButton()
        Me.rdbSubmitted = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbDocument = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbOfCourse = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.cmbBoard = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbExamination = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.cmbInExam = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbSubject = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.txtMarksTo = New System.Windows.Forms.TextBox()
        Me.txtMarksFrom = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmbInTheExam = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.cmbPreSchool = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox()
        Me.lblSessionDesc = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.chkShowInDetail = New System.Windows.Forms.CheckBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkLeft = New System.Windows.Forms.CheckBox()
        Me.chkComplete = New System.Windows.Forms.CheckBox()
        Me.chkFail = New System.Windows.Forms.CheckBox()
        Me.chkContinue = New System.Windows.Forms.CheckBox()
        Me.cmbEnrollmentType = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbCourseCodeG = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbPartG = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtCourseDescriptionG = New System.Windows.Forms.TextBox()
        Me.cmbStudentType = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.isFeeSubmitted = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(553, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "List of Students"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Location = New System.Drawing.Point(12, 141)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(525, 316)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.chkAll1)
        Me.TabPage1.Controls.Add(Me.txtRegNoTo)
        Me.TabPage1.Controls.Add(Me.txtRegNoFrom)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 88)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(517, 224)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Registration Wise"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHostel)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(176, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 62)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Only the students"
        '
        'chkHostel
        '
        Me.chkHostel.AutoSize = True
        Me.chkHostel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHostel.ForeColor = System.Drawing.Color.Navy
        Me.chkHostel.Location = New System.Drawing.Point(32, 21)
        Me.chkHostel.Name = "chkHostel"
        Me.chkHostel.Size = New System.Drawing.Size(174, 20)
        Me.chkHostel.TabIndex = 6
        Me.chkHostel.Text = "Who have allotted hostel"
        Me.chkHostel.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(217, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "------Or------"
        '
        'chkAll1
        '
        Me.chkAll1.AutoSize = True
        Me.chkAll1.ForeColor = System.Drawing.Color.Navy
        Me.chkAll1.Location = New System.Drawing.Point(177, 77)
        Me.chkAll1.Name = "chkAll1"
        Me.chkAll1.Size = New System.Drawing.Size(220, 20)
        Me.chkAll1.TabIndex = 4
        Me.chkAll1.Text = "&All Students of Selected Session"
        Me.chkAll1.UseVisualStyleBackColor = True
        '
        'txtRegNoTo
        '
        Me.txtRegNoTo.BackColor = System.Drawing.Color.White
        Me.txtRegNoTo.Location = New System.Drawing.Point(359, 33)
        Me.txtRegNoTo.Name = "txtRegNoTo"
        Me.txtRegNoTo.Size = New System.Drawing.Size(145, 22)
        Me.txtRegNoTo.TabIndex = 3
        '
        'txtRegNoFrom
        '
        Me.txtRegNoFrom.BackColor = System.Drawing.Color.White
        Me.txtRegNoFrom.Location = New System.Drawing.Point(177, 33)
        Me.txtRegNoFrom.Name = "txtRegNoFrom"
        Me.txtRegNoFrom.Size = New System.Drawing.Size(145, 22)
        Me.txtRegNoFrom.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(328, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Registration Number From"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.lstSubjects)
        Me.TabPage2.Controls.Add(Me.txtSection)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.cmbPart)
        Me.TabPage2.Controls.Add(Me.txtCourseDescription)
        Me.TabPage2.Controls.Add(Me.cmbCourseCode)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 88)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(517, 224)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Course Wise"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(283, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 16)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "Subjects Choosen"
        '
        'lstSubjects
        '
        Me.lstSubjects.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lstSubjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSubjects.FormattingEnabled = True
        Me.lstSubjects.Location = New System.Drawing.Point(281, 29)
        Me.lstSubjects.Name = "lstSubjects"
        Me.lstSubjects.Size = New System.Drawing.Size(227, 191)
        Me.lstSubjects.TabIndex = 54
        '
        'txtSection
        '
        Me.txtSection.BackColor = System.Drawing.Color.White
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.Location = New System.Drawing.Point(129, 114)
        Me.txtSection.MaxLength = 1
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(37, 22)
        Me.txtSection.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(70, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Section"
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(129, 84)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(142, 24)
        Me.cmbPart.TabIndex = 46
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescription.Location = New System.Drawing.Point(46, 54)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.ReadOnly = True
        Me.txtCourseDescription.Size = New System.Drawing.Size(229, 22)
        Me.txtCourseDescription.TabIndex = 47
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(129, 24)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(142, 24)
        Me.cmbCourseCode.TabIndex = 45
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(91, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Part"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(31, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Select Course"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage3.Controls.Add(Me.cmbCity)
        Me.TabPage3.Controls.Add(Me.cmbLocation)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 88)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(517, 224)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Location Wise"
        '
        'cmbCity
        '
        Me.cmbCity.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.ItemHeight = 16
        Me.cmbCity.Location = New System.Drawing.Point(198, 56)
        Me.cmbCity.MaxLength = 15
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.Size = New System.Drawing.Size(171, 24)
        Me.cmbCity.TabIndex = 31
        '
        'cmbLocation
        '
        Me.cmbLocation.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.ItemHeight = 16
        Me.cmbLocation.Location = New System.Drawing.Point(198, 86)
        Me.cmbLocation.MaxLength = 15
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(171, 24)
        Me.cmbLocation.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(162, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 16)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "City"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(133, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Location"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.chkWithinSession)
        Me.TabPage4.Controls.Add(Me.dtTo)
        Me.TabPage4.Controls.Add(Me.dtFrom)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.cmbFHCode)
        Me.TabPage4.Controls.Add(Me.txtHeadDescription)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 88)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(517, 224)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fee Head Submission"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(260, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 16)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "------Or------"
        '
        'chkWithinSession
        '
        Me.chkWithinSession.AutoSize = True
        Me.chkWithinSession.ForeColor = System.Drawing.Color.Navy
        Me.chkWithinSession.Location = New System.Drawing.Point(195, 142)
        Me.chkWithinSession.Name = "chkWithinSession"
        Me.chkWithinSession.Size = New System.Drawing.Size(209, 20)
        Me.chkWithinSession.TabIndex = 30
        Me.chkWithinSession.Text = "&Within Entire Selected Session"
        Me.chkWithinSession.UseVisualStyleBackColor = True
        '
        'dtTo
        '
        Me.dtTo.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtTo.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(318, 96)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(102, 22)
        Me.dtTo.TabIndex = 29
        '
        'dtFrom
        '
        Me.dtFrom.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtFrom.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(170, 96)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(102, 22)
        Me.dtFrom.TabIndex = 28
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(88, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 16)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "From Date"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(287, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 16)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "To"
        '
        'cmbFHCode
        '
        Me.cmbFHCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFHCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFHCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFHCode.FormattingEnabled = True
        Me.cmbFHCode.Location = New System.Drawing.Point(170, 21)
        Me.cmbFHCode.Name = "cmbFHCode"
        Me.cmbFHCode.Size = New System.Drawing.Size(94, 24)
        Me.cmbFHCode.TabIndex = 22
        '
        'txtHeadDescription
        '
        Me.txtHeadDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtHeadDescription.Enabled = False
        Me.txtHeadDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeadDescription.Location = New System.Drawing.Point(170, 57)
        Me.txtHeadDescription.Name = "txtHeadDescription"
        Me.txtHeadDescription.Size = New System.Drawing.Size(319, 22)
        Me.txtHeadDescription.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(46, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 16)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Head Description"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(53, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 16)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Fee Head Code"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage5.Controls.Add(Me.cmbGender)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.cmbCategory)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.cmbReligion)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.cmbCitizenship)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Location = New System.Drawing.Point(4, 88)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(517, 224)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Category Wise"
        '
        'cmbGender
        '
        Me.cmbGender.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGender.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Items.AddRange(New Object() {"All", "Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(170, 169)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(211, 24)
        Me.cmbGender.TabIndex = 53
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(72, 174)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 16)
        Me.Label39.TabIndex = 52
        Me.Label39.Text = "Gender"
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(170, 123)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(211, 24)
        Me.cmbCategory.TabIndex = 51
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(72, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 16)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Category"
        '
        'cmbReligion
        '
        Me.cmbReligion.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReligion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbReligion.FormattingEnabled = True
        Me.cmbReligion.Location = New System.Drawing.Point(170, 74)
        Me.cmbReligion.Name = "cmbReligion"
        Me.cmbReligion.Size = New System.Drawing.Size(211, 24)
        Me.cmbReligion.TabIndex = 49
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(72, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 16)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Religion"
        '
        'cmbCitizenship
        '
        Me.cmbCitizenship.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCitizenship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCitizenship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCitizenship.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCitizenship.FormattingEnabled = True
        Me.cmbCitizenship.Location = New System.Drawing.Point(170, 26)
        Me.cmbCitizenship.Name = "cmbCitizenship"
        Me.cmbCitizenship.Size = New System.Drawing.Size(211, 24)
        Me.cmbCitizenship.TabIndex = 47
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(72, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 16)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Citizenship"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage6.Controls.Add(Me.txtIncomeTo)
        Me.TabPage6.Controls.Add(Me.txtIncomeFrom)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.cmbP_State)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.cmbP_City)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.cmbP_Location)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.cmbP_Designation)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.cmbP_Occupation)
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Location = New System.Drawing.Point(4, 88)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(517, 224)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Parent Information"
        '
        'txtIncomeTo
        '
        Me.txtIncomeTo.BackColor = System.Drawing.Color.White
        Me.txtIncomeTo.Location = New System.Drawing.Point(351, 192)
        Me.txtIncomeTo.Name = "txtIncomeTo"
        Me.txtIncomeTo.Size = New System.Drawing.Size(104, 22)
        Me.txtIncomeTo.TabIndex = 66
        '
        'txtIncomeFrom
        '
        Me.txtIncomeFrom.BackColor = System.Drawing.Color.White
        Me.txtIncomeFrom.Location = New System.Drawing.Point(203, 192)
        Me.txtIncomeFrom.Name = "txtIncomeFrom"
        Me.txtIncomeFrom.Size = New System.Drawing.Size(103, 22)
        Me.txtIncomeFrom.TabIndex = 65
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(320, 195)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(27, 16)
        Me.Label37.TabIndex = 64
        Me.Label37.Text = "To"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(46, 195)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(148, 16)
        Me.Label38.TabIndex = 63
        Me.Label38.Text = "Annual Income From"
        '
        'cmbP_State
        '
        Me.cmbP_State.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbP_State.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_State.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbP_State.FormattingEnabled = True
        Me.cmbP_State.Location = New System.Drawing.Point(202, 162)
        Me.cmbP_State.Name = "cmbP_State"
        Me.cmbP_State.Size = New System.Drawing.Size(211, 24)
        Me.cmbP_State.TabIndex = 62
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(157, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 16)
        Me.Label24.TabIndex = 61
        Me.Label24.Text = "State"
        '
        'cmbP_City
        '
        Me.cmbP_City.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbP_City.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_City.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbP_City.FormattingEnabled = True
        Me.cmbP_City.Location = New System.Drawing.Point(202, 132)
        Me.cmbP_City.Name = "cmbP_City"
        Me.cmbP_City.Size = New System.Drawing.Size(211, 24)
        Me.cmbP_City.TabIndex = 60
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(166, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 16)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "City"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(57, 83)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(145, 16)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "Parent Belongs To :"
        '
        'cmbP_Location
        '
        Me.cmbP_Location.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbP_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_Location.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbP_Location.FormattingEnabled = True
        Me.cmbP_Location.Location = New System.Drawing.Point(202, 102)
        Me.cmbP_Location.Name = "cmbP_Location"
        Me.cmbP_Location.Size = New System.Drawing.Size(211, 24)
        Me.cmbP_Location.TabIndex = 57
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(137, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 16)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "Location"
        '
        'cmbP_Designation
        '
        Me.cmbP_Designation.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbP_Designation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_Designation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_Designation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbP_Designation.FormattingEnabled = True
        Me.cmbP_Designation.Location = New System.Drawing.Point(202, 49)
        Me.cmbP_Designation.Name = "cmbP_Designation"
        Me.cmbP_Designation.Size = New System.Drawing.Size(211, 24)
        Me.cmbP_Designation.TabIndex = 55
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(74, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 16)
        Me.Label20.TabIndex = 54
        Me.Label20.Text = "Parent Designation"
        '
        'cmbP_Occupation
        '
        Me.cmbP_Occupation.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbP_Occupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_Occupation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbP_Occupation.FormattingEnabled = True
        Me.cmbP_Occupation.Location = New System.Drawing.Point(202, 19)
        Me.cmbP_Occupation.Name = "cmbP_Occupation"
        Me.cmbP_Occupation.Size = New System.Drawing.Size(211, 24)
        Me.cmbP_Occupation.TabIndex = 53
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(78, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(118, 16)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Parent Occupation"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage7.Controls.Add(Me.cmbMedia)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Location = New System.Drawing.Point(4, 88)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(517, 224)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Advetisaments Info."
        '
        'cmbMedia
        '
        Me.cmbMedia.BackColor = System.Drawing.SystemColors.Info
        Me.cmbMedia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbMedia.FormattingEnabled = True
        Me.cmbMedia.Location = New System.Drawing.Point(145, 83)
        Me.cmbMedia.Name = "cmbMedia"
        Me.cmbMedia.Size = New System.Drawing.Size(260, 28)
        Me.cmbMedia.TabIndex = 55
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(102, 51)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(303, 20)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "The students learn about this institute by :"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage8.Controls.Add(Me.rdbNotSubmitted)
        Me.TabPage8.Controls.Add(Me.rdbSubmitted)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.cmbDocument)
        Me.TabPage8.Controls.Add(Me.Label27)
        Me.TabPage8.Controls.Add(Me.cmbOfCourse)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Location = New System.Drawing.Point(4, 88)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(517, 224)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Submission of Documents"
        '
        'rdbNotSubmitted
        '
        Me.rdbNotSubmitted.AutoSize = True
        Me.rdbNotSubmitted.Checked = True
        Me.rdbNotSubmitted.ForeColor = System.Drawing.Color.Navy
        Me.rdbNotSubmitted.Location = New System.Drawing.Point(277, 78)
        Me.rdbNotSubmitted.Name = "rdbNotSubmitted"
        Me.rdbNotSubmitted.Size = New System.Drawing.Size(105, 20)
        Me.rdbNotSubmitted.TabIndex = 52
        Me.rdbNotSubmitted.TabStop = True
        Me.rdbNotSubmitted.Text = "not submitted"
        Me.rdbNotSubmitted.UseVisualStyleBackColor = True
        '
        'rdbSubmitted
        '
        Me.rdbSubmitted.AutoSize = True
        Me.rdbSubmitted.ForeColor = System.Drawing.Color.Navy
        Me.rdbSubmitted.Location = New System.Drawing.Point(177, 76)
        Me.rdbSubmitted.Name = "rdbSubmitted"
        Me.rdbSubmitted.Size = New System.Drawing.Size(97, 20)
        Me.rdbSubmitted.TabIndex = 51
        Me.rdbSubmitted.Text = "submitted   /"
        Me.rdbSubmitted.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(103, 78)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 16)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = "who have "
        '
        'cmbDocument
        '
        Me.cmbDocument.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocument.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbDocument.FormattingEnabled = True
        Me.cmbDocument.Location = New System.Drawing.Point(184, 104)
        Me.cmbDocument.Name = "cmbDocument"
        Me.cmbDocument.Size = New System.Drawing.Size(216, 24)
        Me.cmbDocument.TabIndex = 49
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(111, 104)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 16)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "document"
        '
        'cmbOfCourse
        '
        Me.cmbOfCourse.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbOfCourse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOfCourse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOfCourse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbOfCourse.FormattingEnabled = True
        Me.cmbOfCourse.Location = New System.Drawing.Point(264, 46)
        Me.cmbOfCourse.Name = "cmbOfCourse"
        Me.cmbOfCourse.Size = New System.Drawing.Size(165, 24)
        Me.cmbOfCourse.TabIndex = 47
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(81, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(177, 16)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "List all the students of course"
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage9.Controls.Add(Me.cmbBoard)
        Me.TabPage9.Controls.Add(Me.Label30)
        Me.TabPage9.Controls.Add(Me.cmbExamination)
        Me.TabPage9.Controls.Add(Me.Label31)
        Me.TabPage9.Location = New System.Drawing.Point(4, 88)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(517, 224)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Previous Board/University"
        '
        'cmbBoard
        '
        Me.cmbBoard.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbBoard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbBoard.FormattingEnabled = True
        Me.cmbBoard.Location = New System.Drawing.Point(171, 102)
        Me.cmbBoard.Name = "cmbBoard"
        Me.cmbBoard.Size = New System.Drawing.Size(216, 24)
        Me.cmbBoard.TabIndex = 56
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(3, 102)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 16)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "from the Board/Univercsty"
        '
        'cmbExamination
        '
        Me.cmbExamination.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExamination.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExamination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExamination.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbExamination.FormattingEnabled = True
        Me.cmbExamination.Location = New System.Drawing.Point(340, 61)
        Me.cmbExamination.Name = "cmbExamination"
        Me.cmbExamination.Size = New System.Drawing.Size(165, 24)
        Me.cmbExamination.TabIndex = 54
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(3, 61)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(341, 16)
        Me.Label31.TabIndex = 53
        Me.Label31.Text = "List of all the students who have passed the examination "
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage10.Controls.Add(Me.cmbInExam)
        Me.TabPage10.Controls.Add(Me.Label29)
        Me.TabPage10.Controls.Add(Me.cmbSubject)
        Me.TabPage10.Controls.Add(Me.Label32)
        Me.TabPage10.Location = New System.Drawing.Point(4, 88)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(517, 224)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Subject Background"
        '
        'cmbInExam
        '
        Me.cmbInExam.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbInExam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInExam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbInExam.FormattingEnabled = True
        Me.cmbInExam.Location = New System.Drawing.Point(204, 94)
        Me.cmbInExam.Name = "cmbInExam"
        Me.cmbInExam.Size = New System.Drawing.Size(216, 24)
        Me.cmbInExam.TabIndex = 60
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(70, 94)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 16)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "in the examination of"
        '
        'cmbSubject
        '
        Me.cmbSubject.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbSubject.FormattingEnabled = True
        Me.cmbSubject.Location = New System.Drawing.Point(346, 54)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(125, 24)
        Me.cmbSubject.TabIndex = 58
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(44, 57)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(296, 16)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "List of all the students who have taken the subject"
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage11.Controls.Add(Me.txtMarksTo)
        Me.TabPage11.Controls.Add(Me.txtMarksFrom)
        Me.TabPage11.Controls.Add(Me.Label35)
        Me.TabPage11.Controls.Add(Me.cmbInTheExam)
        Me.TabPage11.Controls.Add(Me.Label33)
        Me.TabPage11.Controls.Add(Me.Label34)
        Me.TabPage11.Location = New System.Drawing.Point(4, 88)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(517, 224)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Marks In Previous Exam."
        '
        'txtMarksTo
        '
        Me.txtMarksTo.BackColor = System.Drawing.Color.White
        Me.txtMarksTo.Location = New System.Drawing.Point(437, 44)
        Me.txtMarksTo.Name = "txtMarksTo"
        Me.txtMarksTo.Size = New System.Drawing.Size(42, 22)
        Me.txtMarksTo.TabIndex = 67
        '
        'txtMarksFrom
        '
        Me.txtMarksFrom.BackColor = System.Drawing.Color.White
        Me.txtMarksFrom.Location = New System.Drawing.Point(364, 44)
        Me.txtMarksFrom.Name = "txtMarksFrom"
        Me.txtMarksFrom.Size = New System.Drawing.Size(42, 22)
        Me.txtMarksFrom.TabIndex = 66
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(412, 47)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 16)
        Me.Label35.TabIndex = 65
        Me.Label35.Text = "to"
        '
        'cmbInTheExam
        '
        Me.cmbInTheExam.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbInTheExam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInTheExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInTheExam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbInTheExam.FormattingEnabled = True
        Me.cmbInTheExam.Location = New System.Drawing.Point(170, 93)
        Me.cmbInTheExam.Name = "cmbInTheExam"
        Me.cmbInTheExam.Size = New System.Drawing.Size(216, 24)
        Me.cmbInTheExam.TabIndex = 64
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(50, 93)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(114, 16)
        Me.Label33.TabIndex = 63
        Me.Label33.Text = "in the examination"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(16, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(333, 16)
        Me.Label34.TabIndex = 61
        Me.Label34.Text = "List of all the students who have got the marks between "
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage12.Controls.Add(Me.cmbPreSchool)
        Me.TabPage12.Controls.Add(Me.Label36)
        Me.TabPage12.Location = New System.Drawing.Point(4, 88)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(517, 224)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Previous School/College"
        '
        'cmbPreSchool
        '
        Me.cmbPreSchool.BackColor = System.Drawing.SystemColors.Info
        Me.cmbPreSchool.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPreSchool.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPreSchool.FormattingEnabled = True
        Me.cmbPreSchool.Location = New System.Drawing.Point(116, 85)
        Me.cmbPreSchool.Name = "cmbPreSchool"
        Me.cmbPreSchool.Size = New System.Drawing.Size(273, 28)
        Me.cmbPreSchool.TabIndex = 57
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(112, 62)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(277, 20)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "Name Of The Previous School/College"
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.ForeColor = System.Drawing.Color.Black
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(145, 43)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(73, 24)
        Me.cmbSessionCode.TabIndex = 23
        '
        'lblSessionDesc
        '
        Me.lblSessionDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSessionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessionDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSessionDesc.Location = New System.Drawing.Point(236, 43)
        Me.lblSessionDesc.Name = "lblSessionDesc"
        Me.lblSessionDesc.Size = New System.Drawing.Size(265, 23)
        Me.lblSessionDesc.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(59, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "In Session"
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(393, 493)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 26)
        Me.cmdSend.TabIndex = 4
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'chkShowInDetail
        '
        Me.chkShowInDetail.AutoSize = True
        Me.chkShowInDetail.ForeColor = System.Drawing.Color.Navy
        Me.chkShowInDetail.Location = New System.Drawing.Point(393, 463)
        Me.chkShowInDetail.Name = "chkShowInDetail"
        Me.chkShowInDetail.Size = New System.Drawing.Size(146, 20)
        Me.chkShowInDetail.TabIndex = 24
        Me.chkShowInDetail.Text = "Show All Information"
        Me.chkShowInDetail.UseVisualStyleBackColor = True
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
        Me.cmdExit.Location = New System.Drawing.Point(393, 525)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(144, 28)
        Me.cmdExit.TabIndex = 50
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkLeft)
        Me.GroupBox2.Controls.Add(Me.chkComplete)
        Me.GroupBox2.Controls.Add(Me.chkFail)
        Me.GroupBox2.Controls.Add(Me.chkContinue)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(16, 463)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 90)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Student's Status"
        '
        'chkLeft
        '
        Me.chkLeft.AutoSize = True
        Me.chkLeft.Location = New System.Drawing.Point(28, 61)
        Me.chkLeft.Name = "chkLeft"
        Me.chkLeft.Size = New System.Drawing.Size(48, 20)
        Me.chkLeft.TabIndex = 3
        Me.chkLeft.Text = "Left"
        Me.chkLeft.UseVisualStyleBackColor = True
        '
        'chkComplete
        '
        Me.chkComplete.AutoSize = True
        Me.chkComplete.Location = New System.Drawing.Point(119, 61)
        Me.chkComplete.Name = "chkComplete"
        Me.chkComplete.Size = New System.Drawing.Size(85, 20)
        Me.chkComplete.TabIndex = 2
        Me.chkComplete.Text = "Complete"
        Me.chkComplete.UseVisualStyleBackColor = True
        '
        'chkFail
        '
        Me.chkFail.AutoSize = True
        Me.chkFail.Location = New System.Drawing.Point(120, 25)
        Me.chkFail.Name = "chkFail"
        Me.chkFail.Size = New System.Drawing.Size(49, 20)
        Me.chkFail.TabIndex = 1
        Me.chkFail.Text = "Fail"
        Me.chkFail.UseVisualStyleBackColor = True
        '
        'chkContinue
        '
        Me.chkContinue.AutoSize = True
        Me.chkContinue.Checked = True
        Me.chkContinue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkContinue.Location = New System.Drawing.Point(28, 25)
        Me.chkContinue.Name = "chkContinue"
        Me.chkContinue.Size = New System.Drawing.Size(79, 20)
        Me.chkContinue.TabIndex = 0
        Me.chkContinue.Text = "Continue"
        Me.chkContinue.UseVisualStyleBackColor = True
        '
        'cmbEnrollmentType
        '
        Me.cmbEnrollmentType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbEnrollmentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnrollmentType.FormattingEnabled = True
        Me.cmbEnrollmentType.ItemHeight = 16
        Me.cmbEnrollmentType.Items.AddRange(New Object() {"All", "Regular", "Private"})
        Me.cmbEnrollmentType.Location = New System.Drawing.Point(240, 486)
        Me.cmbEnrollmentType.MaxLength = 15
        Me.cmbEnrollmentType.Name = "cmbEnrollmentType"
        Me.cmbEnrollmentType.Size = New System.Drawing.Size(129, 24)
        Me.cmbEnrollmentType.TabIndex = 53
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(237, 467)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(106, 16)
        Me.Label41.TabIndex = 52
        Me.Label41.Text = "Enrollment Type"
        '
        'cmbCourseCodeG
        '
        Me.cmbCourseCodeG.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCodeG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCodeG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCodeG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCourseCodeG.FormattingEnabled = True
        Me.cmbCourseCodeG.Location = New System.Drawing.Point(119, 79)
        Me.cmbCourseCodeG.Name = "cmbCourseCodeG"
        Me.cmbCourseCodeG.Size = New System.Drawing.Size(142, 24)
        Me.cmbCourseCodeG.TabIndex = 55
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(62, 85)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 16)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "Course"
        '
        'cmbPartG
        '
        Me.cmbPartG.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPartG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPartG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPartG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPartG.FormattingEnabled = True
        Me.cmbPartG.Location = New System.Drawing.Point(119, 111)
        Me.cmbPartG.Name = "cmbPartG"
        Me.cmbPartG.Size = New System.Drawing.Size(142, 24)
        Me.cmbPartG.TabIndex = 57
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(81, 114)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 16)
        Me.Label43.TabIndex = 56
        Me.Label43.Text = "Part"
        '
        'txtCourseDescriptionG
        '
        Me.txtCourseDescriptionG.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescriptionG.Enabled = False
        Me.txtCourseDescriptionG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescriptionG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescriptionG.Location = New System.Drawing.Point(272, 79)
        Me.txtCourseDescriptionG.Name = "txtCourseDescriptionG"
        Me.txtCourseDescriptionG.ReadOnly = True
        Me.txtCourseDescriptionG.Size = New System.Drawing.Size(229, 22)
        Me.txtCourseDescriptionG.TabIndex = 58
        '
        'cmbStudentType
        '
        Me.cmbStudentType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbStudentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStudentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStudentType.FormattingEnabled = True
        Me.cmbStudentType.Items.AddRange(New Object() {"All", "Ex-Students", "Continued-Students"})
        Me.cmbStudentType.Location = New System.Drawing.Point(240, 529)
        Me.cmbStudentType.Name = "cmbStudentType"
        Me.cmbStudentType.Size = New System.Drawing.Size(129, 24)
        Me.cmbStudentType.TabIndex = 200
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(237, 513)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(88, 16)
        Me.Label44.TabIndex = 199
        Me.Label44.Text = "Student Type"
        '
        'isFeeSubmitted
        '
        Me.isFeeSubmitted.AutoSize = True
        Me.isFeeSubmitted.Checked = True
        Me.isFeeSubmitted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.isFeeSubmitted.Location = New System.Drawing.Point(272, 115)
        Me.isFeeSubmitted.Name = "isFeeSubmitted"
        Me.isFeeSubmitted.Size = New System.Drawing.Size(271, 20)
        Me.isFeeSubmitted.TabIndex = 201
        Me.isFeeSubmitted.Text = "Only the students who have submitted fee"
        Me.isFeeSubmitted.UseVisualStyleBackColor = True
        '
        'frmStudentList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(549, 561)
        Me.Controls.Add(Me.isFeeSubmitted)
        Me.Controls.Add(Me.cmbStudentType)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txtCourseDescriptionG)
        Me.Controls.Add(Me.cmbPartG)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.cmbCourseCodeG)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.cmbEnrollmentType)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.chkShowInDetail)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmbSessionCode)
        Me.Controls.Add(Me.lblSessionDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmStudentList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Students List"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
