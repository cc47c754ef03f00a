Partial Class frmAdmission
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdmission))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtRegNumber = New System.Windows.Forms.TextBox
        Me.txtStudentName = New System.Windows.Forms.TextBox
        Me.txtFatherName = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.cmbCity = New System.Windows.Forms.ComboBox
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.txtContact1 = New System.Windows.Forms.TextBox
        Me.txtContact2 = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.txtSessionDescription = New System.Windows.Forms.TextBox
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.txtSection = New System.Windows.Forms.TextBox
        Me.chkHostel = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtEnrollmentNumber = New System.Windows.Forms.TextBox
        Me.picStudentPhoto = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkLinked = New System.Windows.Forms.CheckBox
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmbYesNo = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbEnrollmentType = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cmdMarksSheetInfo = New System.Windows.Forms.Button
        Me.cmdConcession = New System.Windows.Forms.Button
        Me.cmdTransportation = New System.Windows.Forms.Button
        Me.cmdFeeRecipt2 = New System.Windows.Forms.Button
        Me.cmdFeeRecipt1 = New System.Windows.Forms.Button
        Me.cmdDSSInfo = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtFormNo = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtMotherName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtDOB = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.CmbSub6 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.CmbSub5 = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.CmbSub4 = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.CmbSub3 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.CmbSub2 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.CmbSub1 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblSemester = New System.Windows.Forms.Label
        Me.cmbSemester = New System.Windows.Forms.ComboBox
        Me.cmdAddSubjects = New System.Windows.Forms.Button
        Me.lstSubInPart = New System.Windows.Forms.ComboBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtStudCast = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.cmbReligion = New System.Windows.Forms.ComboBox
        Me.cmbCitizenship = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.chkAllDocuments = New System.Windows.Forms.CheckBox
        Me.lstDocuments = New System.Windows.Forms.CheckedListBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.chkImagePreview = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbFormType = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmbPreSchool = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtAadhaarNo = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtNAD = New System.Windows.Forms.TextBox
        CType(Me.picStudentPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(243, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Admission Form"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(15, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Registration No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(15, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Student's Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(15, 234)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Fathre's Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(15, 324)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(23, 356)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Location/Village"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(55, 387)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City/District"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(321, 451)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "PIN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(15, 448)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Phone     A)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(429, 451)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Email"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(19, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Course Code"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(4, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Session"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(19, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Part"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(590, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 16)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Section"
        '
        'txtRegNumber
        '
        Me.txtRegNumber.BackColor = System.Drawing.Color.White
        Me.txtRegNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNumber.Location = New System.Drawing.Point(134, 178)
        Me.txtRegNumber.MaxLength = 10
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(135, 22)
        Me.txtRegNumber.TabIndex = 22
        '
        'txtStudentName
        '
        Me.txtStudentName.BackColor = System.Drawing.Color.White
        Me.txtStudentName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudentName.Location = New System.Drawing.Point(134, 206)
        Me.txtStudentName.MaxLength = 35
        Me.txtStudentName.Name = "txtStudentName"
        Me.txtStudentName.Size = New System.Drawing.Size(259, 22)
        Me.txtStudentName.TabIndex = 25
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.Color.White
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(134, 234)
        Me.txtFatherName.MaxLength = 35
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(259, 22)
        Me.txtFatherName.TabIndex = 26
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(134, 324)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(259, 22)
        Me.txtAddress.TabIndex = 30
        '
        'cmbLocation
        '
        Me.cmbLocation.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.ItemHeight = 16
        Me.cmbLocation.Location = New System.Drawing.Point(134, 353)
        Me.cmbLocation.MaxLength = 50
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(259, 24)
        Me.cmbLocation.TabIndex = 31
        '
        'cmbCity
        '
        Me.cmbCity.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.ItemHeight = 16
        Me.cmbCity.Location = New System.Drawing.Point(134, 384)
        Me.cmbCity.MaxLength = 15
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.Size = New System.Drawing.Size(171, 24)
        Me.cmbCity.TabIndex = 32
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.ItemHeight = 16
        Me.cmbState.Location = New System.Drawing.Point(134, 416)
        Me.cmbState.MaxLength = 15
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(171, 24)
        Me.cmbState.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(89, 416)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "State"
        '
        'txtPIN
        '
        Me.txtPIN.BackColor = System.Drawing.Color.White
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(355, 448)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(67, 22)
        Me.txtPIN.TabIndex = 34
        '
        'txtContact1
        '
        Me.txtContact1.BackColor = System.Drawing.Color.White
        Me.txtContact1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact1.Location = New System.Drawing.Point(89, 445)
        Me.txtContact1.MaxLength = 15
        Me.txtContact1.Name = "txtContact1"
        Me.txtContact1.Size = New System.Drawing.Size(97, 22)
        Me.txtContact1.TabIndex = 35
        '
        'txtContact2
        '
        Me.txtContact2.BackColor = System.Drawing.Color.White
        Me.txtContact2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact2.Location = New System.Drawing.Point(214, 445)
        Me.txtContact2.MaxLength = 15
        Me.txtContact2.Name = "txtContact2"
        Me.txtContact2.Size = New System.Drawing.Size(91, 22)
        Me.txtContact2.TabIndex = 36
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(473, 448)
        Me.txtEmail.MaxLength = 35
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(152, 22)
        Me.txtEmail.TabIndex = 37
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(193, 448)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 16)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "B)"
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(118, 6)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(149, 24)
        Me.cmbCourseCode.TabIndex = 18
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.Location = New System.Drawing.Point(270, 8)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.Size = New System.Drawing.Size(222, 22)
        Me.txtCourseDescription.TabIndex = 19
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Enabled = False
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(64, 4)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(70, 24)
        Me.cmbSessionCode.TabIndex = 16
        '
        'txtSessionDescription
        '
        Me.txtSessionDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtSessionDescription.Enabled = False
        Me.txtSessionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSessionDescription.Location = New System.Drawing.Point(135, 5)
        Me.txtSessionDescription.Name = "txtSessionDescription"
        Me.txtSessionDescription.Size = New System.Drawing.Size(108, 22)
        Me.txtSessionDescription.TabIndex = 17
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(118, 36)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(149, 24)
        Me.cmbPart.TabIndex = 20
        '
        'txtSection
        '
        Me.txtSection.BackColor = System.Drawing.Color.White
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.Location = New System.Drawing.Point(649, 36)
        Me.txtSection.MaxLength = 1
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(26, 22)
        Me.txtSection.TabIndex = 21
        '
        'chkHostel
        '
        Me.chkHostel.AutoSize = True
        Me.chkHostel.Enabled = False
        Me.chkHostel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHostel.ForeColor = System.Drawing.Color.Navy
        Me.chkHostel.Location = New System.Drawing.Point(18, 478)
        Me.chkHostel.Name = "chkHostel"
        Me.chkHostel.Size = New System.Drawing.Size(111, 20)
        Me.chkHostel.TabIndex = 50
        Me.chkHostel.Text = "Hostel Alloted"
        Me.chkHostel.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(138, 481)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "University Enrollment No."
        '
        'txtEnrollmentNumber
        '
        Me.txtEnrollmentNumber.BackColor = System.Drawing.Color.White
        Me.txtEnrollmentNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnrollmentNumber.Location = New System.Drawing.Point(305, 478)
        Me.txtEnrollmentNumber.MaxLength = 30
        Me.txtEnrollmentNumber.Name = "txtEnrollmentNumber"
        Me.txtEnrollmentNumber.Size = New System.Drawing.Size(180, 22)
        Me.txtEnrollmentNumber.TabIndex = 51
        '
        'picStudentPhoto
        '
        Me.picStudentPhoto.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.picStudentPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStudentPhoto.ErrorImage = CType(resources.GetObject("picStudentPhoto.ErrorImage"), System.Drawing.Image)
        Me.picStudentPhoto.InitialImage = CType(resources.GetObject("picStudentPhoto.InitialImage"), System.Drawing.Image)
        Me.picStudentPhoto.Location = New System.Drawing.Point(3, 3)
        Me.picStudentPhoto.Name = "picStudentPhoto"
        Me.picStudentPhoto.Size = New System.Drawing.Size(150, 167)
        Me.picStudentPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStudentPhoto.TabIndex = 42
        Me.picStudentPhoto.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.chkLinked)
        Me.Panel1.Controls.Add(Me.grpOparation)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(-1, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 51)
        Me.Panel1.TabIndex = 1
        '
        'chkLinked
        '
        Me.chkLinked.AutoSize = True
        Me.chkLinked.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLinked.ForeColor = System.Drawing.Color.White
        Me.chkLinked.Location = New System.Drawing.Point(643, 18)
        Me.chkLinked.Name = "chkLinked"
        Me.chkLinked.Size = New System.Drawing.Size(199, 20)
        Me.chkLinked.TabIndex = 61
        Me.chkLinked.Text = "Linked With Fee Voucher"
        Me.chkLinked.UseVisualStyleBackColor = True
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
        Me.grpOparation.TabIndex = 42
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.txtRemark)
        Me.Panel2.Controls.Add(Me.cmbStatus)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.txtSessionDescription)
        Me.Panel2.Controls.Add(Me.cmbSessionCode)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Location = New System.Drawing.Point(1, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(683, 50)
        Me.Panel2.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(364, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 16)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Remark"
        '
        'txtRemark
        '
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(367, 23)
        Me.txtRemark.MaxLength = 35
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(311, 22)
        Me.txtRemark.TabIndex = 26
        '
        'cmbStatus
        '
        Me.cmbStatus.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Continue", "Fail", "Left", "Complete"})
        Me.cmbStatus.Location = New System.Drawing.Point(254, 21)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(107, 24)
        Me.cmbStatus.TabIndex = 19
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(251, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 16)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Student Status"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cmbYesNo)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.cmbEnrollmentType)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txtSection)
        Me.Panel3.Controls.Add(Me.cmbPart)
        Me.Panel3.Controls.Add(Me.txtCourseDescription)
        Me.Panel3.Controls.Add(Me.cmbCourseCode)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Location = New System.Drawing.Point(1, 105)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(683, 67)
        Me.Panel3.TabIndex = 3
        '
        'cmbYesNo
        '
        Me.cmbYesNo.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbYesNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYesNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYesNo.FormattingEnabled = True
        Me.cmbYesNo.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbYesNo.Location = New System.Drawing.Point(604, 6)
        Me.cmbYesNo.Name = "cmbYesNo"
        Me.cmbYesNo.Size = New System.Drawing.Size(71, 24)
        Me.cmbYesNo.TabIndex = 96
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(509, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 16)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "Is Ex-Student?"
        '
        'cmbEnrollmentType
        '
        Me.cmbEnrollmentType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbEnrollmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnrollmentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnrollmentType.FormattingEnabled = True
        Me.cmbEnrollmentType.Items.AddRange(New Object() {"Regular", "Private"})
        Me.cmbEnrollmentType.Location = New System.Drawing.Point(452, 36)
        Me.cmbEnrollmentType.Name = "cmbEnrollmentType"
        Me.cmbEnrollmentType.Size = New System.Drawing.Size(132, 24)
        Me.cmbEnrollmentType.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(340, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 16)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Enrollment Type"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.cmdMarksSheetInfo)
        Me.Panel4.Controls.Add(Me.cmdConcession)
        Me.Panel4.Controls.Add(Me.cmdTransportation)
        Me.Panel4.Controls.Add(Me.cmdFeeRecipt2)
        Me.Panel4.Controls.Add(Me.cmdFeeRecipt1)
        Me.Panel4.Controls.Add(Me.cmdDSSInfo)
        Me.Panel4.Location = New System.Drawing.Point(1, 541)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(630, 75)
        Me.Panel4.TabIndex = 46
        '
        'cmdMarksSheetInfo
        '
        Me.cmdMarksSheetInfo.BackColor = System.Drawing.Color.Tan
        Me.cmdMarksSheetInfo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdMarksSheetInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdMarksSheetInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdMarksSheetInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarksSheetInfo.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdMarksSheetInfo.Location = New System.Drawing.Point(391, 4)
        Me.cmdMarksSheetInfo.Name = "cmdMarksSheetInfo"
        Me.cmdMarksSheetInfo.Size = New System.Drawing.Size(223, 30)
        Me.cmdMarksSheetInfo.TabIndex = 59
        Me.cmdMarksSheetInfo.Text = "Marks Sheet Info."
        Me.cmdMarksSheetInfo.UseVisualStyleBackColor = False
        '
        'cmdConcession
        '
        Me.cmdConcession.BackColor = System.Drawing.Color.Tan
        Me.cmdConcession.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdConcession.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdConcession.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdConcession.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConcession.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdConcession.Location = New System.Drawing.Point(200, 4)
        Me.cmdConcession.Name = "cmdConcession"
        Me.cmdConcession.Size = New System.Drawing.Size(185, 30)
        Me.cmdConcession.TabIndex = 58
        Me.cmdConcession.Text = "Concession Form"
        Me.cmdConcession.UseVisualStyleBackColor = False
        '
        'cmdTransportation
        '
        Me.cmdTransportation.BackColor = System.Drawing.Color.Tan
        Me.cmdTransportation.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdTransportation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdTransportation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdTransportation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransportation.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdTransportation.Location = New System.Drawing.Point(6, 3)
        Me.cmdTransportation.Name = "cmdTransportation"
        Me.cmdTransportation.Size = New System.Drawing.Size(185, 30)
        Me.cmdTransportation.TabIndex = 57
        Me.cmdTransportation.Text = "Transportation Form"
        Me.cmdTransportation.UseVisualStyleBackColor = False
        '
        'cmdFeeRecipt2
        '
        Me.cmdFeeRecipt2.BackColor = System.Drawing.Color.Tan
        Me.cmdFeeRecipt2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFeeRecipt2.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdFeeRecipt2.Location = New System.Drawing.Point(200, 37)
        Me.cmdFeeRecipt2.Name = "cmdFeeRecipt2"
        Me.cmdFeeRecipt2.Size = New System.Drawing.Size(185, 30)
        Me.cmdFeeRecipt2.TabIndex = 55
        Me.cmdFeeRecipt2.Text = "Fee Receipt(Gen)"
        Me.cmdFeeRecipt2.UseVisualStyleBackColor = False
        '
        'cmdFeeRecipt1
        '
        Me.cmdFeeRecipt1.BackColor = System.Drawing.Color.Tan
        Me.cmdFeeRecipt1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFeeRecipt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFeeRecipt1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdFeeRecipt1.Location = New System.Drawing.Point(6, 36)
        Me.cmdFeeRecipt1.Name = "cmdFeeRecipt1"
        Me.cmdFeeRecipt1.Size = New System.Drawing.Size(185, 30)
        Me.cmdFeeRecipt1.TabIndex = 54
        Me.cmdFeeRecipt1.Text = "Fee Receipt"
        Me.cmdFeeRecipt1.UseVisualStyleBackColor = False
        '
        'cmdDSSInfo
        '
        Me.cmdDSSInfo.BackColor = System.Drawing.Color.Tan
        Me.cmdDSSInfo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDSSInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDSSInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDSSInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSSInfo.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDSSInfo.Location = New System.Drawing.Point(392, 37)
        Me.cmdDSSInfo.Name = "cmdDSSInfo"
        Me.cmdDSSInfo.Size = New System.Drawing.Size(223, 30)
        Me.cmdDSSInfo.TabIndex = 56
        Me.cmdDSSInfo.Text = "DSS Related Information"
        Me.cmdDSSInfo.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(537, 479)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 28)
        Me.cmdSave.TabIndex = 52
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtFormNo
        '
        Me.txtFormNo.BackColor = System.Drawing.Color.White
        Me.txtFormNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormNo.Location = New System.Drawing.Point(592, 175)
        Me.txtFormNo.MaxLength = 10
        Me.txtFormNo.Name = "txtFormNo"
        Me.txtFormNo.Size = New System.Drawing.Size(85, 22)
        Me.txtFormNo.TabIndex = 24
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.picStudentPhoto)
        Me.Panel5.Location = New System.Drawing.Point(403, 220)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(172, 192)
        Me.Panel5.TabIndex = 49
        '
        'txtMotherName
        '
        Me.txtMotherName.BackColor = System.Drawing.Color.White
        Me.txtMotherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherName.Location = New System.Drawing.Point(134, 262)
        Me.txtMotherName.MaxLength = 35
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Size = New System.Drawing.Size(259, 22)
        Me.txtMotherName.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(15, 262)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 16)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Mother's Name"
        '
        'dtDOB
        '
        Me.dtDOB.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtDOB.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtDOB.CustomFormat = "dd-MMM-yyyy"
        Me.dtDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDOB.Location = New System.Drawing.Point(134, 290)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Size = New System.Drawing.Size(118, 22)
        Me.dtDOB.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(15, 293)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 16)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Date of Birth"
        '
        'cmbGender
        '
        Me.cmbGender.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGender.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(305, 290)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(88, 24)
        Me.cmbGender.TabIndex = 29
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(252, 293)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 16)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "Gender"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.CmbSub6)
        Me.Panel12.Controls.Add(Me.Label43)
        Me.Panel12.Controls.Add(Me.CmbSub5)
        Me.Panel12.Controls.Add(Me.Label42)
        Me.Panel12.Controls.Add(Me.CmbSub4)
        Me.Panel12.Controls.Add(Me.Label41)
        Me.Panel12.Controls.Add(Me.CmbSub3)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.CmbSub2)
        Me.Panel12.Controls.Add(Me.Label39)
        Me.Panel12.Controls.Add(Me.CmbSub1)
        Me.Panel12.Controls.Add(Me.Label38)
        Me.Panel12.Controls.Add(Me.lblSemester)
        Me.Panel12.Controls.Add(Me.cmbSemester)
        Me.Panel12.Controls.Add(Me.cmdAddSubjects)
        Me.Panel12.Controls.Add(Me.lstSubInPart)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Location = New System.Drawing.Point(752, 52)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(238, 389)
        Me.Panel12.TabIndex = 38
        '
        'CmbSub6
        '
        Me.CmbSub6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub6.FormattingEnabled = True
        Me.CmbSub6.ItemHeight = 16
        Me.CmbSub6.Location = New System.Drawing.Point(5, 337)
        Me.CmbSub6.MaxLength = 10
        Me.CmbSub6.Name = "CmbSub6"
        Me.CmbSub6.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub6.TabIndex = 73
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(6, 318)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 16)
        Me.Label43.TabIndex = 72
        Me.Label43.Text = "Subject-6"
        '
        'CmbSub5
        '
        Me.CmbSub5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub5.FormattingEnabled = True
        Me.CmbSub5.ItemHeight = 16
        Me.CmbSub5.Location = New System.Drawing.Point(5, 287)
        Me.CmbSub5.MaxLength = 10
        Me.CmbSub5.Name = "CmbSub5"
        Me.CmbSub5.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub5.TabIndex = 71
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(6, 268)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 16)
        Me.Label42.TabIndex = 70
        Me.Label42.Text = "Subject-5"
        '
        'CmbSub4
        '
        Me.CmbSub4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub4.FormattingEnabled = True
        Me.CmbSub4.ItemHeight = 16
        Me.CmbSub4.Location = New System.Drawing.Point(5, 236)
        Me.CmbSub4.MaxLength = 10
        Me.CmbSub4.Name = "CmbSub4"
        Me.CmbSub4.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub4.TabIndex = 69
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(6, 217)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 16)
        Me.Label41.TabIndex = 68
        Me.Label41.Text = "Subject-4"
        '
        'CmbSub3
        '
        Me.CmbSub3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub3.FormattingEnabled = True
        Me.CmbSub3.ItemHeight = 16
        Me.CmbSub3.Location = New System.Drawing.Point(5, 186)
        Me.CmbSub3.MaxLength = 10
        Me.CmbSub3.Name = "CmbSub3"
        Me.CmbSub3.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub3.TabIndex = 67
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(6, 167)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 16)
        Me.Label40.TabIndex = 66
        Me.Label40.Text = "Subject-3"
        '
        'CmbSub2
        '
        Me.CmbSub2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub2.FormattingEnabled = True
        Me.CmbSub2.ItemHeight = 16
        Me.CmbSub2.Location = New System.Drawing.Point(5, 136)
        Me.CmbSub2.MaxLength = 10
        Me.CmbSub2.Name = "CmbSub2"
        Me.CmbSub2.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub2.TabIndex = 65
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(6, 117)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 16)
        Me.Label39.TabIndex = 64
        Me.Label39.Text = "Subject-2"
        '
        'CmbSub1
        '
        Me.CmbSub1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.CmbSub1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSub1.FormattingEnabled = True
        Me.CmbSub1.ItemHeight = 16
        Me.CmbSub1.Location = New System.Drawing.Point(3, 87)
        Me.CmbSub1.MaxLength = 10
        Me.CmbSub1.Name = "CmbSub1"
        Me.CmbSub1.Size = New System.Drawing.Size(226, 24)
        Me.CmbSub1.TabIndex = 63
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(4, 68)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 16)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Subject-1"
        '
        'lblSemester
        '
        Me.lblSemester.AutoSize = True
        Me.lblSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemester.ForeColor = System.Drawing.Color.Navy
        Me.lblSemester.Location = New System.Drawing.Point(135, 37)
        Me.lblSemester.Name = "lblSemester"
        Me.lblSemester.Size = New System.Drawing.Size(43, 16)
        Me.lblSemester.TabIndex = 61
        Me.lblSemester.Text = "Sem."
        '
        'cmbSemester
        '
        Me.cmbSemester.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSemester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemester.FormattingEnabled = True
        Me.cmbSemester.Location = New System.Drawing.Point(184, 34)
        Me.cmbSemester.Name = "cmbSemester"
        Me.cmbSemester.Size = New System.Drawing.Size(48, 24)
        Me.cmbSemester.TabIndex = 40
        '
        'cmdAddSubjects
        '
        Me.cmdAddSubjects.BackColor = System.Drawing.Color.Tan
        Me.cmdAddSubjects.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddSubjects.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddSubjects.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAddSubjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddSubjects.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdAddSubjects.Location = New System.Drawing.Point(7, 34)
        Me.cmdAddSubjects.Name = "cmdAddSubjects"
        Me.cmdAddSubjects.Size = New System.Drawing.Size(121, 28)
        Me.cmdAddSubjects.TabIndex = 42
        Me.cmdAddSubjects.Text = "Add Subjects"
        Me.cmdAddSubjects.UseVisualStyleBackColor = False
        '
        'lstSubInPart
        '
        Me.lstSubInPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lstSubInPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSubInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSubInPart.FormattingEnabled = True
        Me.lstSubInPart.Location = New System.Drawing.Point(145, 2)
        Me.lstSubInPart.Name = "lstSubInPart"
        Me.lstSubInPart.Size = New System.Drawing.Size(90, 24)
        Me.lstSubInPart.TabIndex = 39
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel13.Controls.Add(Me.Label26)
        Me.Panel13.Location = New System.Drawing.Point(-1, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(143, 28)
        Me.Panel13.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(24, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 16)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "Subjects In Part"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtStudCast)
        Me.Panel6.Controls.Add(Me.Label35)
        Me.Panel6.Controls.Add(Me.cmbCategory)
        Me.Panel6.Controls.Add(Me.cmbReligion)
        Me.Panel6.Controls.Add(Me.cmbCitizenship)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(580, 206)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(170, 234)
        Me.Panel6.TabIndex = 43
        '
        'txtStudCast
        '
        Me.txtStudCast.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtStudCast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudCast.FormattingEnabled = True
        Me.txtStudCast.ItemHeight = 16
        Me.txtStudCast.Location = New System.Drawing.Point(6, 201)
        Me.txtStudCast.MaxLength = 20
        Me.txtStudCast.Name = "txtStudCast"
        Me.txtStudCast.Size = New System.Drawing.Size(153, 24)
        Me.txtStudCast.TabIndex = 75
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(5, 182)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 16)
        Me.Label35.TabIndex = 47
        Me.Label35.Text = "Cast"
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.ItemHeight = 16
        Me.cmbCategory.Location = New System.Drawing.Point(6, 146)
        Me.cmbCategory.MaxLength = 10
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(152, 24)
        Me.cmbCategory.TabIndex = 46
        '
        'cmbReligion
        '
        Me.cmbReligion.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReligion.FormattingEnabled = True
        Me.cmbReligion.ItemHeight = 16
        Me.cmbReligion.Location = New System.Drawing.Point(7, 100)
        Me.cmbReligion.MaxLength = 10
        Me.cmbReligion.Name = "cmbReligion"
        Me.cmbReligion.Size = New System.Drawing.Size(152, 24)
        Me.cmbReligion.TabIndex = 45
        '
        'cmbCitizenship
        '
        Me.cmbCitizenship.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCitizenship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCitizenship.FormattingEnabled = True
        Me.cmbCitizenship.ItemHeight = 16
        Me.cmbCitizenship.Location = New System.Drawing.Point(7, 47)
        Me.cmbCitizenship.MaxLength = 10
        Me.cmbCitizenship.Name = "cmbCitizenship"
        Me.cmbCitizenship.Size = New System.Drawing.Size(152, 24)
        Me.cmbCitizenship.TabIndex = 44
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(4, 127)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 16)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Category"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(4, 81)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 16)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Religion"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(3, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 16)
        Me.Label28.TabIndex = 24
        Me.Label28.Text = "Citizenship"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(159, 28)
        Me.Panel7.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(22, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(123, 20)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Category Info."
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.chkAllDocuments)
        Me.Panel8.Controls.Add(Me.lstDocuments)
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Location = New System.Drawing.Point(640, 446)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(350, 170)
        Me.Panel8.TabIndex = 47
        '
        'chkAllDocuments
        '
        Me.chkAllDocuments.AutoSize = True
        Me.chkAllDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllDocuments.ForeColor = System.Drawing.Color.Navy
        Me.chkAllDocuments.Location = New System.Drawing.Point(7, 28)
        Me.chkAllDocuments.Name = "chkAllDocuments"
        Me.chkAllDocuments.Size = New System.Drawing.Size(15, 14)
        Me.chkAllDocuments.TabIndex = 48
        Me.chkAllDocuments.UseVisualStyleBackColor = True
        '
        'lstDocuments
        '
        Me.lstDocuments.BackColor = System.Drawing.Color.LightCyan
        Me.lstDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDocuments.FormattingEnabled = True
        Me.lstDocuments.Location = New System.Drawing.Point(6, 45)
        Me.lstDocuments.Name = "lstDocuments"
        Me.lstDocuments.Size = New System.Drawing.Size(227, 106)
        Me.lstDocuments.TabIndex = 49
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(25, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(207, 21)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "List of submitted documents"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel9.Controls.Add(Me.Label31)
        Me.Panel9.Location = New System.Drawing.Point(24, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(241, 28)
        Me.Panel9.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(52, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(142, 20)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Documents Info."
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(537, 510)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 28)
        Me.cmdExit.TabIndex = 53
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'chkImagePreview
        '
        Me.chkImagePreview.AutoSize = True
        Me.chkImagePreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImagePreview.ForeColor = System.Drawing.Color.Navy
        Me.chkImagePreview.Location = New System.Drawing.Point(459, 201)
        Me.chkImagePreview.Name = "chkImagePreview"
        Me.chkImagePreview.Size = New System.Drawing.Size(96, 17)
        Me.chkImagePreview.TabIndex = 60
        Me.chkImagePreview.Text = "Image Preview"
        Me.chkImagePreview.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(527, 178)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 16)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "Form No."
        '
        'cmbFormType
        '
        Me.cmbFormType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFormType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbFormType.FormattingEnabled = True
        Me.cmbFormType.Location = New System.Drawing.Point(362, 174)
        Me.cmbFormType.Name = "cmbFormType"
        Me.cmbFormType.Size = New System.Drawing.Size(166, 24)
        Me.cmbFormType.TabIndex = 23
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(280, 177)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 16)
        Me.Label33.TabIndex = 72
        Me.Label33.Text = "Form Type"
        '
        'cmbPreSchool
        '
        Me.cmbPreSchool.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPreSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPreSchool.FormattingEnabled = True
        Me.cmbPreSchool.ItemHeight = 16
        Me.cmbPreSchool.Location = New System.Drawing.Point(175, 510)
        Me.cmbPreSchool.MaxLength = 100
        Me.cmbPreSchool.Name = "cmbPreSchool"
        Me.cmbPreSchool.Size = New System.Drawing.Size(353, 24)
        Me.cmbPreSchool.TabIndex = 74
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(16, 516)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(157, 16)
        Me.Label34.TabIndex = 73
        Me.Label34.Text = "Previous School/College"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(317, 424)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(84, 16)
        Me.Label36.TabIndex = 75
        Me.Label36.Text = "Aadhaar No."
        '
        'txtAadhaarNo
        '
        Me.txtAadhaarNo.BackColor = System.Drawing.Color.White
        Me.txtAadhaarNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadhaarNo.Location = New System.Drawing.Point(403, 420)
        Me.txtAadhaarNo.MaxLength = 16
        Me.txtAadhaarNo.Name = "txtAadhaarNo"
        Me.txtAadhaarNo.Size = New System.Drawing.Size(172, 22)
        Me.txtAadhaarNo.TabIndex = 37
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(321, 380)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 16)
        Me.Label37.TabIndex = 77
        Me.Label37.Text = "NAD Id"
        '
        'txtNAD
        '
        Me.txtNAD.BackColor = System.Drawing.Color.White
        Me.txtNAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAD.Location = New System.Drawing.Point(311, 399)
        Me.txtNAD.MaxLength = 20
        Me.txtNAD.Name = "txtNAD"
        Me.txtNAD.Size = New System.Drawing.Size(86, 22)
        Me.txtNAD.TabIndex = 38
        '
        'frmAdmission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1001, 622)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtNAD)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtAadhaarNo)
        Me.Controls.Add(Me.cmbPreSchool)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmbFormType)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.chkImagePreview)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.cmbGender)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.dtDOB)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtEnrollmentNumber)
        Me.Controls.Add(Me.txtMotherName)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkHostel)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtFormNo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtContact2)
        Me.Controls.Add(Me.txtContact1)
        Me.Controls.Add(Me.txtPIN)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.cmbCity)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtFatherName)
        Me.Controls.Add(Me.txtStudentName)
        Me.Controls.Add(Me.txtRegNumber)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmAdmission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admission Form"
        CType(Me.picStudentPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
