<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarksOnMarksSheet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarksOnMarksSheet))
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.grpSort = New System.Windows.Forms.GroupBox
        Me.rdbRoll = New System.Windows.Forms.RadioButton
        Me.chkFemaleFirst = New System.Windows.Forms.CheckBox
        Me.rdbStudName = New System.Windows.Forms.RadioButton
        Me.rdbEnrollment = New System.Windows.Forms.RadioButton
        Me.rdbReg = New System.Windows.Forms.RadioButton
        Me.cmbSubjectCode = New System.Windows.Forms.ComboBox
        Me.txtSubjectName = New System.Windows.Forms.TextBox
        Me.cmbSemester = New System.Windows.Forms.ComboBox
        Me.lblSemester = New System.Windows.Forms.Label
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPassMarksInt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPassMarksExt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMaxMarksInt = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMaxMarksExt = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbPaperNo = New System.Windows.Forms.ComboBox
        Me.txtPaperName = New System.Windows.Forms.TextBox
        Me.cmdShow = New System.Windows.Forms.Button
        Me.lblSession = New System.Windows.Forms.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(902, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Marks Entry For Marks Sheet"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(7, 237)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.FixedRows = 5
        Me.Grid.FixedCols = 9
        Me.Grid.Size = New System.Drawing.Size(886, 304)
        Me.Grid.TabIndex = 15
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(628, 103)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 28)
        Me.cmdSave.TabIndex = 61
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(628, 135)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 28)
        Me.cmdExit.TabIndex = 63
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(715, 249)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(76, 22)
        Me.TxtTemp.TabIndex = 64
        Me.TxtTemp.Visible = False
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.rdbRoll)
        Me.grpSort.Controls.Add(Me.chkFemaleFirst)
        Me.grpSort.Controls.Add(Me.rdbStudName)
        Me.grpSort.Controls.Add(Me.rdbEnrollment)
        Me.grpSort.Controls.Add(Me.rdbReg)
        Me.grpSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSort.ForeColor = System.Drawing.Color.Navy
        Me.grpSort.Location = New System.Drawing.Point(729, 95)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(164, 133)
        Me.grpSort.TabIndex = 65
        Me.grpSort.TabStop = False
        Me.grpSort.Text = "Sort By"
        '
        'rdbRoll
        '
        Me.rdbRoll.AutoSize = True
        Me.rdbRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRoll.ForeColor = System.Drawing.Color.Navy
        Me.rdbRoll.Location = New System.Drawing.Point(28, 87)
        Me.rdbRoll.Name = "rdbRoll"
        Me.rdbRoll.Size = New System.Drawing.Size(101, 20)
        Me.rdbRoll.TabIndex = 9
        Me.rdbRoll.Text = "Roll Number"
        Me.rdbRoll.UseVisualStyleBackColor = True
        '
        'chkFemaleFirst
        '
        Me.chkFemaleFirst.AutoSize = True
        Me.chkFemaleFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFemaleFirst.Location = New System.Drawing.Point(28, 21)
        Me.chkFemaleFirst.Name = "chkFemaleFirst"
        Me.chkFemaleFirst.Size = New System.Drawing.Size(101, 20)
        Me.chkFemaleFirst.TabIndex = 8
        Me.chkFemaleFirst.Text = "Female First"
        Me.chkFemaleFirst.UseVisualStyleBackColor = True
        '
        'rdbStudName
        '
        Me.rdbStudName.AutoSize = True
        Me.rdbStudName.Checked = True
        Me.rdbStudName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbStudName.ForeColor = System.Drawing.Color.Navy
        Me.rdbStudName.Location = New System.Drawing.Point(28, 45)
        Me.rdbStudName.Name = "rdbStudName"
        Me.rdbStudName.Size = New System.Drawing.Size(121, 20)
        Me.rdbStudName.TabIndex = 7
        Me.rdbStudName.TabStop = True
        Me.rdbStudName.Text = "Student's Name"
        Me.rdbStudName.UseVisualStyleBackColor = True
        '
        'rdbEnrollment
        '
        Me.rdbEnrollment.AutoSize = True
        Me.rdbEnrollment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbEnrollment.ForeColor = System.Drawing.Color.Navy
        Me.rdbEnrollment.Location = New System.Drawing.Point(28, 67)
        Me.rdbEnrollment.Name = "rdbEnrollment"
        Me.rdbEnrollment.Size = New System.Drawing.Size(113, 20)
        Me.rdbEnrollment.TabIndex = 6
        Me.rdbEnrollment.Text = "Enrollment No."
        Me.rdbEnrollment.UseVisualStyleBackColor = True
        '
        'rdbReg
        '
        Me.rdbReg.AutoSize = True
        Me.rdbReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbReg.ForeColor = System.Drawing.Color.Navy
        Me.rdbReg.Location = New System.Drawing.Point(28, 108)
        Me.rdbReg.Name = "rdbReg"
        Me.rdbReg.Size = New System.Drawing.Size(122, 20)
        Me.rdbReg.TabIndex = 5
        Me.rdbReg.Text = "Registration No."
        Me.rdbReg.UseVisualStyleBackColor = True
        '
        'cmbSubjectCode
        '
        Me.cmbSubjectCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSubjectCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubjectCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubjectCode.FormattingEnabled = True
        Me.cmbSubjectCode.Location = New System.Drawing.Point(116, 113)
        Me.cmbSubjectCode.Name = "cmbSubjectCode"
        Me.cmbSubjectCode.Size = New System.Drawing.Size(121, 24)
        Me.cmbSubjectCode.TabIndex = 74
        '
        'txtSubjectName
        '
        Me.txtSubjectName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtSubjectName.Enabled = False
        Me.txtSubjectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubjectName.Location = New System.Drawing.Point(347, 109)
        Me.txtSubjectName.Name = "txtSubjectName"
        Me.txtSubjectName.Size = New System.Drawing.Size(272, 22)
        Me.txtSubjectName.TabIndex = 75
        '
        'cmbSemester
        '
        Me.cmbSemester.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSemester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemester.FormattingEnabled = True
        Me.cmbSemester.Location = New System.Drawing.Point(347, 79)
        Me.cmbSemester.Name = "cmbSemester"
        Me.cmbSemester.Size = New System.Drawing.Size(48, 24)
        Me.cmbSemester.TabIndex = 72
        '
        'lblSemester
        '
        Me.lblSemester.AutoSize = True
        Me.lblSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemester.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSemester.Location = New System.Drawing.Point(255, 82)
        Me.lblSemester.Name = "lblSemester"
        Me.lblSemester.Size = New System.Drawing.Size(74, 16)
        Me.lblSemester.TabIndex = 78
        Me.lblSemester.Text = "Semester"
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(115, 79)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(122, 24)
        Me.cmbPart.TabIndex = 71
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(11, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 16)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Part"
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.Location = New System.Drawing.Point(347, 49)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.Size = New System.Drawing.Size(272, 22)
        Me.txtCourseDescription.TabIndex = 76
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(115, 49)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(121, 24)
        Me.cmbCourseCode.TabIndex = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(255, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 16)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Subject Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(11, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Subject Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(255, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Course Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Course Code"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(256, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Paper Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(14, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Paper Number"
        '
        'txtPassMarksInt
        '
        Me.txtPassMarksInt.BackColor = System.Drawing.Color.White
        Me.txtPassMarksInt.Enabled = False
        Me.txtPassMarksInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassMarksInt.Location = New System.Drawing.Point(409, 205)
        Me.txtPassMarksInt.MaxLength = 5
        Me.txtPassMarksInt.Name = "txtPassMarksInt"
        Me.txtPassMarksInt.Size = New System.Drawing.Size(92, 22)
        Me.txtPassMarksInt.TabIndex = 86
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(255, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(148, 16)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Passing Marks(Internal)"
        '
        'txtPassMarksExt
        '
        Me.txtPassMarksExt.BackColor = System.Drawing.Color.White
        Me.txtPassMarksExt.Enabled = False
        Me.txtPassMarksExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassMarksExt.Location = New System.Drawing.Point(409, 177)
        Me.txtPassMarksExt.MaxLength = 5
        Me.txtPassMarksExt.Name = "txtPassMarksExt"
        Me.txtPassMarksExt.Size = New System.Drawing.Size(92, 22)
        Me.txtPassMarksExt.TabIndex = 84
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(255, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 16)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Passing Marks(External)"
        '
        'txtMaxMarksInt
        '
        Me.txtMaxMarksInt.BackColor = System.Drawing.Color.White
        Me.txtMaxMarksInt.Enabled = False
        Me.txtMaxMarksInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxMarksInt.Location = New System.Drawing.Point(155, 205)
        Me.txtMaxMarksInt.MaxLength = 5
        Me.txtMaxMarksInt.Name = "txtMaxMarksInt"
        Me.txtMaxMarksInt.Size = New System.Drawing.Size(92, 22)
        Me.txtMaxMarksInt.TabIndex = 85
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(17, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 16)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "Max. Marks(Internal)"
        '
        'txtMaxMarksExt
        '
        Me.txtMaxMarksExt.BackColor = System.Drawing.Color.White
        Me.txtMaxMarksExt.Enabled = False
        Me.txtMaxMarksExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxMarksExt.Location = New System.Drawing.Point(155, 177)
        Me.txtMaxMarksExt.MaxLength = 5
        Me.txtMaxMarksExt.Name = "txtMaxMarksExt"
        Me.txtMaxMarksExt.Size = New System.Drawing.Size(92, 22)
        Me.txtMaxMarksExt.TabIndex = 83
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(17, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 16)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Max. Marks(External)"
        '
        'cmbPaperNo
        '
        Me.cmbPaperNo.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPaperNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaperNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaperNo.FormattingEnabled = True
        Me.cmbPaperNo.Location = New System.Drawing.Point(116, 147)
        Me.cmbPaperNo.Name = "cmbPaperNo"
        Me.cmbPaperNo.Size = New System.Drawing.Size(121, 24)
        Me.cmbPaperNo.TabIndex = 91
        '
        'txtPaperName
        '
        Me.txtPaperName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtPaperName.Enabled = False
        Me.txtPaperName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaperName.Location = New System.Drawing.Point(347, 147)
        Me.txtPaperName.Name = "txtPaperName"
        Me.txtPaperName.Size = New System.Drawing.Size(272, 22)
        Me.txtPaperName.TabIndex = 92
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
        Me.cmdShow.Location = New System.Drawing.Point(523, 175)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(148, 27)
        Me.cmdShow.TabIndex = 93
        Me.cmdShow.Text = "Show Records"
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'lblSession
        '
        Me.lblSession.AutoSize = True
        Me.lblSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSession.ForeColor = System.Drawing.Color.Maroon
        Me.lblSession.Location = New System.Drawing.Point(686, 52)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.Size = New System.Drawing.Size(110, 25)
        Me.lblSession.TabIndex = 94
        Me.lblSession.Text = "Session :"
        '
        'frmMarksOnMarksSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(900, 553)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.txtPaperName)
        Me.Controls.Add(Me.cmbPaperNo)
        Me.Controls.Add(Me.txtPassMarksInt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPassMarksExt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtMaxMarksInt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMaxMarksExt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbSubjectCode)
        Me.Controls.Add(Me.txtSubjectName)
        Me.Controls.Add(Me.cmbSemester)
        Me.Controls.Add(Me.lblSemester)
        Me.Controls.Add(Me.cmbPart)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtCourseDescription)
        Me.Controls.Add(Me.cmbCourseCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpSort)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMarksOnMarksSheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marks Entry For Marks Sheet"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSubjectCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtSubjectName As System.Windows.Forms.TextBox
    Friend WithEvents cmbSemester As System.Windows.Forms.ComboBox
    Friend WithEvents lblSemester As System.Windows.Forms.Label
    Friend WithEvents cmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCourseDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPassMarksInt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPassMarksExt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMaxMarksInt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMaxMarksExt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbPaperNo As System.Windows.Forms.ComboBox
    Friend WithEvents txtPaperName As System.Windows.Forms.TextBox
    Friend WithEvents chkFemaleFirst As System.Windows.Forms.CheckBox
    Friend WithEvents rdbStudName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEnrollment As System.Windows.Forms.RadioButton
    Friend WithEvents rdbReg As System.Windows.Forms.RadioButton
    Friend WithEvents rdbRoll As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lblSession As System.Windows.Forms.Label
End Class
