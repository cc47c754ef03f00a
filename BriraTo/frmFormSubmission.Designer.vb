<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormSubmission
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormSubmission))
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSession = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtFatherName = New System.Windows.Forms.TextBox
        Me.dtVoucherDate = New System.Windows.Forms.DateTimePicker
        Me.PP = New System.Windows.Forms.PrintPreviewDialog
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.txtUser = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFormNumber = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbFormType = New System.Windows.Forms.ComboBox
        Me.lblFormNoPrefix = New System.Windows.Forms.Label
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMarks_H = New System.Windows.Forms.TextBox
        Me.txtMarks_I = New System.Windows.Forms.TextBox
        Me.cmbPreSchool_H = New System.Windows.Forms.ComboBox
        Me.cmbPreSchool_I = New System.Windows.Forms.ComboBox
        Me.cmbPreSchool_G = New System.Windows.Forms.ComboBox
        Me.txtMarks_G = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtRollNo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.frmTestInfo = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtTestExam = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtCounselingDate = New System.Windows.Forms.DateTimePicker
        Me.dtDOB = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtMotherName = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel3.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.frmTestInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.White
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescription.Location = New System.Drawing.Point(123, 278)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.ReadOnly = True
        Me.txtCourseDescription.Size = New System.Drawing.Size(238, 22)
        Me.txtCourseDescription.TabIndex = 67
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(7, 281)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "For Course"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.grpOparation)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(986, 60)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(215, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Form Submission"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 10)
        Me.Panel1.TabIndex = 49
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(0, 202)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(986, 10)
        Me.Panel2.TabIndex = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(7, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 16)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Candidate Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(142, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Submission Date"
        '
        'lblSession
        '
        Me.lblSession.AutoSize = True
        Me.lblSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSession.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSession.Location = New System.Drawing.Point(256, 63)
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
        Me.Label9.Location = New System.Drawing.Point(7, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Father's Name"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(123, 219)
        Me.txtName.MaxLength = 35
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(238, 22)
        Me.txtName.TabIndex = 65
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.Color.White
        Me.txtFatherName.Enabled = False
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.ForeColor = System.Drawing.Color.Black
        Me.txtFatherName.Location = New System.Drawing.Point(123, 249)
        Me.txtFatherName.MaxLength = 35
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(238, 22)
        Me.txtFatherName.TabIndex = 66
        '
        'dtVoucherDate
        '
        Me.dtVoucherDate.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDate.Location = New System.Drawing.Point(258, 82)
        Me.dtVoucherDate.Name = "dtVoucherDate"
        Me.dtVoucherDate.Size = New System.Drawing.Size(133, 22)
        Me.dtVoucherDate.TabIndex = 58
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
        'PD
        '
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.ForeColor = System.Drawing.Color.Black
        Me.txtUser.Location = New System.Drawing.Point(156, 565)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(257, 25)
        Me.txtUser.TabIndex = 65
        Me.txtUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(70, 569)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 16)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "User Name"
        '
        'txtFormNumber
        '
        Me.txtFormNumber.BackColor = System.Drawing.Color.White
        Me.txtFormNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormNumber.ForeColor = System.Drawing.Color.Black
        Me.txtFormNumber.Location = New System.Drawing.Point(458, 150)
        Me.txtFormNumber.MaxLength = 8
        Me.txtFormNumber.Name = "txtFormNumber"
        Me.txtFormNumber.Size = New System.Drawing.Size(67, 22)
        Me.txtFormNumber.TabIndex = 60
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(435, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 16)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Form Number"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(17, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 16)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Form Type"
        '
        'cmbFormType
        '
        Me.cmbFormType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFormType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbFormType.FormattingEnabled = True
        Me.cmbFormType.Location = New System.Drawing.Point(99, 126)
        Me.cmbFormType.Name = "cmbFormType"
        Me.cmbFormType.Size = New System.Drawing.Size(253, 24)
        Me.cmbFormType.TabIndex = 59
        '
        'lblFormNoPrefix
        '
        Me.lblFormNoPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormNoPrefix.ForeColor = System.Drawing.Color.Black
        Me.lblFormNoPrefix.Location = New System.Drawing.Point(310, 153)
        Me.lblFormNoPrefix.Name = "lblFormNoPrefix"
        Me.lblFormNoPrefix.Size = New System.Drawing.Size(142, 16)
        Me.lblFormNoPrefix.TabIndex = 72
        Me.lblFormNoPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Tan
        Me.cmdPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPrint.Location = New System.Drawing.Point(410, 75)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(125, 26)
        Me.cmdPrint.TabIndex = 73
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(191, 414)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 16)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Previous Academic Information"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(68, 442)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Standard"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(68, 473)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 16)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "Heigh School"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(68, 503)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 16)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "Intermediate"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(174, 442)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 16)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Marks(%)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(309, 442)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(225, 16)
        Me.Label14.TabIndex = 80
        Me.Label14.Text = "Previous School/College Name"
        '
        'txtMarks_H
        '
        Me.txtMarks_H.BackColor = System.Drawing.Color.White
        Me.txtMarks_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarks_H.ForeColor = System.Drawing.Color.Black
        Me.txtMarks_H.Location = New System.Drawing.Point(177, 470)
        Me.txtMarks_H.MaxLength = 6
        Me.txtMarks_H.Name = "txtMarks_H"
        Me.txtMarks_H.Size = New System.Drawing.Size(67, 22)
        Me.txtMarks_H.TabIndex = 68
        '
        'txtMarks_I
        '
        Me.txtMarks_I.BackColor = System.Drawing.Color.White
        Me.txtMarks_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarks_I.ForeColor = System.Drawing.Color.Black
        Me.txtMarks_I.Location = New System.Drawing.Point(177, 500)
        Me.txtMarks_I.MaxLength = 6
        Me.txtMarks_I.Name = "txtMarks_I"
        Me.txtMarks_I.Size = New System.Drawing.Size(67, 22)
        Me.txtMarks_I.TabIndex = 70
        '
        'cmbPreSchool_H
        '
        Me.cmbPreSchool_H.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPreSchool_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPreSchool_H.FormattingEnabled = True
        Me.cmbPreSchool_H.ItemHeight = 16
        Me.cmbPreSchool_H.Location = New System.Drawing.Point(310, 470)
        Me.cmbPreSchool_H.MaxLength = 35
        Me.cmbPreSchool_H.Name = "cmbPreSchool_H"
        Me.cmbPreSchool_H.Size = New System.Drawing.Size(224, 24)
        Me.cmbPreSchool_H.TabIndex = 69
        '
        'cmbPreSchool_I
        '
        Me.cmbPreSchool_I.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPreSchool_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPreSchool_I.FormattingEnabled = True
        Me.cmbPreSchool_I.ItemHeight = 16
        Me.cmbPreSchool_I.Location = New System.Drawing.Point(310, 500)
        Me.cmbPreSchool_I.MaxLength = 35
        Me.cmbPreSchool_I.Name = "cmbPreSchool_I"
        Me.cmbPreSchool_I.Size = New System.Drawing.Size(224, 24)
        Me.cmbPreSchool_I.TabIndex = 71
        '
        'cmbPreSchool_G
        '
        Me.cmbPreSchool_G.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPreSchool_G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPreSchool_G.FormattingEnabled = True
        Me.cmbPreSchool_G.ItemHeight = 16
        Me.cmbPreSchool_G.Location = New System.Drawing.Point(310, 530)
        Me.cmbPreSchool_G.MaxLength = 35
        Me.cmbPreSchool_G.Name = "cmbPreSchool_G"
        Me.cmbPreSchool_G.Size = New System.Drawing.Size(224, 24)
        Me.cmbPreSchool_G.TabIndex = 73
        '
        'txtMarks_G
        '
        Me.txtMarks_G.BackColor = System.Drawing.Color.White
        Me.txtMarks_G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarks_G.ForeColor = System.Drawing.Color.Black
        Me.txtMarks_G.Location = New System.Drawing.Point(177, 530)
        Me.txtMarks_G.MaxLength = 6
        Me.txtMarks_G.Name = "txtMarks_G"
        Me.txtMarks_G.Size = New System.Drawing.Size(67, 22)
        Me.txtMarks_G.TabIndex = 72
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(68, 533)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 16)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "Graduation"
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
        Me.cmdSave.Location = New System.Drawing.Point(791, 491)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(102, 28)
        Me.cmdSave.TabIndex = 84
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmbGender
        '
        Me.cmbGender.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGender.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(449, 249)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(88, 24)
        Me.cmbGender.TabIndex = 85
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(379, 252)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 16)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = "Gender"
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.ItemHeight = 16
        Me.cmbCategory.Location = New System.Drawing.Point(449, 279)
        Me.cmbCategory.MaxLength = 10
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(138, 24)
        Me.cmbCategory.TabIndex = 88
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(380, 282)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 16)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Category"
        '
        'txtRollNo
        '
        Me.txtRollNo.BackColor = System.Drawing.Color.White
        Me.txtRollNo.Enabled = False
        Me.txtRollNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollNo.ForeColor = System.Drawing.Color.Black
        Me.txtRollNo.Location = New System.Drawing.Point(449, 221)
        Me.txtRollNo.MaxLength = 35
        Me.txtRollNo.Name = "txtRollNo"
        Me.txtRollNo.Size = New System.Drawing.Size(135, 22)
        Me.txtRollNo.TabIndex = 90
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(380, 224)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "Roll No."
        '
        'frmTestInfo
        '
        Me.frmTestInfo.Controls.Add(Me.Label17)
        Me.frmTestInfo.Controls.Add(Me.dtTestExam)
        Me.frmTestInfo.Controls.Add(Me.Label18)
        Me.frmTestInfo.Controls.Add(Me.dtCounselingDate)
        Me.frmTestInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTestInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.frmTestInfo.Location = New System.Drawing.Point(8, 312)
        Me.frmTestInfo.Name = "frmTestInfo"
        Me.frmTestInfo.Size = New System.Drawing.Size(577, 94)
        Me.frmTestInfo.TabIndex = 97
        Me.frmTestInfo.TabStop = False
        Me.frmTestInfo.Text = "Test/Counceling Information"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(123, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 16)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Test Exam. Date And Time"
        '
        'dtTestExam
        '
        Me.dtTestExam.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtTestExam.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtTestExam.CustomFormat = "dd-MMM-yyyy hh:mm tt"
        Me.dtTestExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTestExam.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTestExam.Location = New System.Drawing.Point(297, 58)
        Me.dtTestExam.Name = "dtTestExam"
        Me.dtTestExam.Size = New System.Drawing.Size(161, 22)
        Me.dtTestExam.TabIndex = 45
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(123, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(168, 16)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Counseling Date And Time"
        '
        'dtCounselingDate
        '
        Me.dtCounselingDate.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtCounselingDate.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtCounselingDate.CustomFormat = "dd-MMM-yyyy hh:mm tt"
        Me.dtCounselingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCounselingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtCounselingDate.Location = New System.Drawing.Point(297, 23)
        Me.dtCounselingDate.Name = "dtCounselingDate"
        Me.dtCounselingDate.Size = New System.Drawing.Size(161, 22)
        Me.dtCounselingDate.TabIndex = 42
        '
        'dtDOB
        '
        Me.dtDOB.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtDOB.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtDOB.CustomFormat = "dd-MMM-yyyy"
        Me.dtDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDOB.Location = New System.Drawing.Point(714, 250)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Size = New System.Drawing.Size(136, 22)
        Me.dtDOB.TabIndex = 105
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(595, 253)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 16)
        Me.Label21.TabIndex = 107
        Me.Label21.Text = "Date of Birth"
        '
        'txtMotherName
        '
        Me.txtMotherName.BackColor = System.Drawing.Color.White
        Me.txtMotherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherName.Location = New System.Drawing.Point(714, 222)
        Me.txtMotherName.MaxLength = 35
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Size = New System.Drawing.Size(259, 22)
        Me.txtMotherName.TabIndex = 104
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(595, 222)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 16)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Mother's Name"
        '
        'frmFormSubmission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(985, 606)
        Me.Controls.Add(Me.dtDOB)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtMotherName)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.frmTestInfo)
        Me.Controls.Add(Me.txtRollNo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.cmbGender)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmbPreSchool_G)
        Me.Controls.Add(Me.txtMarks_G)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbPreSchool_I)
        Me.Controls.Add(Me.cmbPreSchool_H)
        Me.Controls.Add(Me.txtMarks_I)
        Me.Controls.Add(Me.txtMarks_H)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.lblFormNoPrefix)
        Me.Controls.Add(Me.cmbFormType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtFormNumber)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtVoucherDate)
        Me.Controls.Add(Me.txtFatherName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtCourseDescription)
        Me.Controls.Add(Me.Label3)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFormSubmission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Submission"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.frmTestInfo.ResumeLayout(False)
        Me.frmTestInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCourseDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSession As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents dtVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PP As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtUser As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFormNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbFormType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormNoPrefix As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMarks_H As System.Windows.Forms.TextBox
    Friend WithEvents txtMarks_I As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreSchool_H As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPreSchool_I As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPreSchool_G As System.Windows.Forms.ComboBox
    Friend WithEvents txtMarks_G As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRollNo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents frmTestInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtTestExam As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtCounselingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMotherName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
