<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageManagement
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkTransport = New System.Windows.Forms.CheckBox
        Me.chkHostel = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAll1 = New System.Windows.Forms.CheckBox
        Me.txtRegNoTo = New System.Windows.Forms.TextBox
        Me.txtRegNoFrom = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.picPhotograph = New System.Windows.Forms.PictureBox
        Me.rdbStampSize = New System.Windows.Forms.RadioButton
        Me.rdbPassportSize = New System.Windows.Forms.RadioButton
        Me.cmbExit = New System.Windows.Forms.Button
        Me.cmbSave = New System.Windows.Forms.Button
        Me.cmbSetPhotograph = New System.Windows.Forms.Button
        Me.txtRegNumber = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCourse = New System.Windows.Forms.TextBox
        Me.txtFatherName = New System.Windows.Forms.TextBox
        Me.txtStudentName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtImageID = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtOperation1 = New System.Windows.Forms.Label
        Me.cmdExitImg = New System.Windows.Forms.Button
        Me.cmdSaveImg = New System.Windows.Forms.Button
        Me.SetImage = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.StudentPhotoDia = New System.Windows.Forms.OpenFileDialog
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picPhotograph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(714, 60)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(131, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(457, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Image/Photograph Management"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(1, 0)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkTransport)
        Me.GroupBox1.Controls.Add(Me.chkHostel)
        Me.GroupBox1.Location = New System.Drawing.Point(148, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 83)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Only the students"
        '
        'chkTransport
        '
        Me.chkTransport.AutoSize = True
        Me.chkTransport.Location = New System.Drawing.Point(32, 47)
        Me.chkTransport.Name = "chkTransport"
        Me.chkTransport.Size = New System.Drawing.Size(118, 17)
        Me.chkTransport.TabIndex = 7
        Me.chkTransport.Text = "Who avail transport"
        Me.chkTransport.UseVisualStyleBackColor = True
        '
        'chkHostel
        '
        Me.chkHostel.AutoSize = True
        Me.chkHostel.Location = New System.Drawing.Point(32, 21)
        Me.chkHostel.Name = "chkHostel"
        Me.chkHostel.Size = New System.Drawing.Size(144, 17)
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
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "------Or------"
        '
        'chkAll1
        '
        Me.chkAll1.AutoSize = True
        Me.chkAll1.Location = New System.Drawing.Point(177, 77)
        Me.chkAll1.Name = "chkAll1"
        Me.chkAll1.Size = New System.Drawing.Size(179, 17)
        Me.chkAll1.TabIndex = 4
        Me.chkAll1.Text = "&All Students of Selected Session"
        Me.chkAll1.UseVisualStyleBackColor = True
        '
        'txtRegNoTo
        '
        Me.txtRegNoTo.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegNoTo.Location = New System.Drawing.Point(359, 33)
        Me.txtRegNoTo.Name = "txtRegNoTo"
        Me.txtRegNoTo.Size = New System.Drawing.Size(145, 20)
        Me.txtRegNoTo.TabIndex = 3
        '
        'txtRegNoFrom
        '
        Me.txtRegNoFrom.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegNoFrom.Location = New System.Drawing.Point(177, 33)
        Me.txtRegNoFrom.Name = "txtRegNoFrom"
        Me.txtRegNoFrom.Size = New System.Drawing.Size(145, 20)
        Me.txtRegNoFrom.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(328, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Registration Number From"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(7, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(692, 359)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.grpOparation)
        Me.TabPage1.Controls.Add(Me.rdbStampSize)
        Me.TabPage1.Controls.Add(Me.rdbPassportSize)
        Me.TabPage1.Controls.Add(Me.cmbExit)
        Me.TabPage1.Controls.Add(Me.cmbSave)
        Me.TabPage1.Controls.Add(Me.cmbSetPhotograph)
        Me.TabPage1.Controls.Add(Me.txtRegNumber)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtCourse)
        Me.TabPage1.Controls.Add(Me.txtFatherName)
        Me.TabPage1.Controls.Add(Me.txtStudentName)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(684, 253)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Photograph of Students"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.picPhotograph)
        Me.Panel3.Location = New System.Drawing.Point(316, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(220, 241)
        Me.Panel3.TabIndex = 0
        '
        'picPhotograph
        '
        Me.picPhotograph.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.picPhotograph.Location = New System.Drawing.Point(3, 3)
        Me.picPhotograph.Name = "picPhotograph"
        Me.picPhotograph.Size = New System.Drawing.Size(130, 140)
        Me.picPhotograph.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPhotograph.TabIndex = 1
        Me.picPhotograph.TabStop = False
        '
        'rdbStampSize
        '
        Me.rdbStampSize.AutoSize = True
        Me.rdbStampSize.ForeColor = System.Drawing.Color.Navy
        Me.rdbStampSize.Location = New System.Drawing.Point(167, 62)
        Me.rdbStampSize.Name = "rdbStampSize"
        Me.rdbStampSize.Size = New System.Drawing.Size(141, 20)
        Me.rdbStampSize.TabIndex = 33
        Me.rdbStampSize.Text = "Student's Signature"
        Me.rdbStampSize.UseVisualStyleBackColor = True
        '
        'rdbPassportSize
        '
        Me.rdbPassportSize.AutoSize = True
        Me.rdbPassportSize.Checked = True
        Me.rdbPassportSize.ForeColor = System.Drawing.Color.Navy
        Me.rdbPassportSize.Location = New System.Drawing.Point(167, 40)
        Me.rdbPassportSize.Name = "rdbPassportSize"
        Me.rdbPassportSize.Size = New System.Drawing.Size(147, 20)
        Me.rdbPassportSize.TabIndex = 32
        Me.rdbPassportSize.TabStop = True
        Me.rdbPassportSize.Text = "Passport Size Photo"
        Me.rdbPassportSize.UseVisualStyleBackColor = True
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.Tan
        Me.cmbExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmbExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExit.Location = New System.Drawing.Point(213, 205)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(75, 28)
        Me.cmbExit.TabIndex = 31
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'cmbSave
        '
        Me.cmbSave.BackColor = System.Drawing.Color.Tan
        Me.cmbSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmbSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSave.Location = New System.Drawing.Point(132, 205)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(75, 28)
        Me.cmbSave.TabIndex = 30
        Me.cmbSave.Text = "&Save"
        Me.cmbSave.UseVisualStyleBackColor = False
        '
        'cmbSetPhotograph
        '
        Me.cmbSetPhotograph.BackColor = System.Drawing.Color.Tan
        Me.cmbSetPhotograph.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSetPhotograph.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmbSetPhotograph.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSetPhotograph.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSetPhotograph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSetPhotograph.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSetPhotograph.Location = New System.Drawing.Point(168, 6)
        Me.cmbSetPhotograph.Name = "cmbSetPhotograph"
        Me.cmbSetPhotograph.Size = New System.Drawing.Size(129, 28)
        Me.cmbSetPhotograph.TabIndex = 29
        Me.cmbSetPhotograph.Text = "S&et Photograph"
        Me.cmbSetPhotograph.UseVisualStyleBackColor = False
        '
        'txtRegNumber
        '
        Me.txtRegNumber.BackColor = System.Drawing.Color.White
        Me.txtRegNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNumber.Location = New System.Drawing.Point(161, 88)
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(149, 22)
        Me.txtRegNumber.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(7, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Registration Number"
        '
        'txtCourse
        '
        Me.txtCourse.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourse.Enabled = False
        Me.txtCourse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourse.Location = New System.Drawing.Point(115, 172)
        Me.txtCourse.Name = "txtCourse"
        Me.txtCourse.Size = New System.Drawing.Size(195, 22)
        Me.txtCourse.TabIndex = 26
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtFatherName.Enabled = False
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(115, 144)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(195, 22)
        Me.txtFatherName.TabIndex = 24
        '
        'txtStudentName
        '
        Me.txtStudentName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtStudentName.Enabled = False
        Me.txtStudentName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudentName.Location = New System.Drawing.Point(115, 116)
        Me.txtStudentName.Name = "txtStudentName"
        Me.txtStudentName.Size = New System.Drawing.Size(195, 22)
        Me.txtStudentName.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(13, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Course"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(7, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Father's Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(6, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Student's Name"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage3.Controls.Add(Me.txtImageID)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.cmdExitImg)
        Me.TabPage3.Controls.Add(Me.cmdSaveImg)
        Me.TabPage3.Controls.Add(Me.SetImage)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(684, 330)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Used Images"
        '
        'txtImageID
        '
        Me.txtImageID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtImageID.FormattingEnabled = True
        Me.txtImageID.Location = New System.Drawing.Point(12, 98)
        Me.txtImageID.Name = "txtImageID"
        Me.txtImageID.Size = New System.Drawing.Size(214, 24)
        Me.txtImageID.TabIndex = 31
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.txtOperation1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(108, 60)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Operation"
        '
        'txtOperation1
        '
        Me.txtOperation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation1.Location = New System.Drawing.Point(3, 18)
        Me.txtOperation1.Name = "txtOperation1"
        Me.txtOperation1.Size = New System.Drawing.Size(99, 27)
        Me.txtOperation1.TabIndex = 0
        Me.txtOperation1.Text = "NEW"
        Me.txtOperation1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExitImg
        '
        Me.cmdExitImg.BackColor = System.Drawing.Color.Tan
        Me.cmdExitImg.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExitImg.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExitImg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExitImg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExitImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExitImg.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExitImg.Location = New System.Drawing.Point(12, 213)
        Me.cmdExitImg.Name = "cmdExitImg"
        Me.cmdExitImg.Size = New System.Drawing.Size(119, 27)
        Me.cmdExitImg.TabIndex = 34
        Me.cmdExitImg.Text = "E&xit"
        Me.cmdExitImg.UseVisualStyleBackColor = False
        '
        'cmdSaveImg
        '
        Me.cmdSaveImg.BackColor = System.Drawing.Color.Tan
        Me.cmdSaveImg.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSaveImg.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSaveImg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSaveImg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSaveImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveImg.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSaveImg.Location = New System.Drawing.Point(12, 184)
        Me.cmdSaveImg.Name = "cmdSaveImg"
        Me.cmdSaveImg.Size = New System.Drawing.Size(119, 27)
        Me.cmdSaveImg.TabIndex = 33
        Me.cmdSaveImg.Text = "&Save"
        Me.cmdSaveImg.UseVisualStyleBackColor = False
        '
        'SetImage
        '
        Me.SetImage.BackColor = System.Drawing.Color.Tan
        Me.SetImage.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SetImage.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SetImage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SetImage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SetImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetImage.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.SetImage.Location = New System.Drawing.Point(12, 130)
        Me.SetImage.Name = "SetImage"
        Me.SetImage.Size = New System.Drawing.Size(123, 27)
        Me.SetImage.TabIndex = 32
        Me.SetImage.Text = "&Set Image"
        Me.SetImage.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.picImage)
        Me.Panel2.Location = New System.Drawing.Point(238, 11)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(443, 316)
        Me.Panel2.TabIndex = 31
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(3, 3)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(300, 225)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(9, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 16)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Image ID"
        '
        'StudentPhotoDia
        '
        Me.StudentPhotoDia.FileName = "OpenFileDialog1"
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Tan
        Me.cmdPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrint.Location = New System.Drawing.Point(265, 427)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(156, 27)
        Me.cmdPrint.TabIndex = 64
        Me.cmdPrint.Text = "&Print Image To File"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'frmImageManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(711, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmImageManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Management"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picPhotograph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTransport As System.Windows.Forms.CheckBox
    Friend WithEvents chkHostel As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkAll1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtRegNoTo As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNoFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtCourse As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtStudentName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRegNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents cmbSetPhotograph As System.Windows.Forms.Button
    Friend WithEvents rdbStampSize As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPassportSize As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdExitImg As System.Windows.Forms.Button
    Friend WithEvents cmdSaveImg As System.Windows.Forms.Button
    Friend WithEvents SetImage As System.Windows.Forms.Button
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents StudentPhotoDia As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation1 As System.Windows.Forms.Label
    Friend WithEvents txtImageID As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picPhotograph As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
