<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmitCardPrinting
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.RegistrationNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Course = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Part = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FatherName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MotherName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnrollmentNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnrollType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdShowList = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbNominalRollEmprovent = New System.Windows.Forms.RadioButton()
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox()
        Me.rbNominalRoll = New System.Windows.Forms.RadioButton()
        Me.lblSessionDesc = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbReferenceID = New System.Windows.Forms.ComboBox()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.chkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.cmdInFolder = New System.Windows.Forms.Button()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.grpPrintSetup = New System.Windows.Forms.GroupBox()
        Me.cmdPrintPreview = New System.Windows.Forms.Button()
        Me.cmdPageSetting = New System.Windows.Forms.Button()
        Me.cmdPrintReport = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpPrintSetup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(537, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Admit Card Printing"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Peru
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.RegistrationNo, Me.Course, Me.Part, Me.StudentName, Me.FatherName, Me.MotherName, Me.DOB, Me.EnrollmentNo, Me.EnrollType})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.GridColor = System.Drawing.Color.DarkRed
        Me.Grid.Location = New System.Drawing.Point(3, 279)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSalmon
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 4
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Grid.ShowEditingIcon = False
        Me.Grid.Size = New System.Drawing.Size(520, 279)
        Me.Grid.TabIndex = 2
        '
        'Check
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.NullValue = False
        Me.Check.DefaultCellStyle = DataGridViewCellStyle3
        Me.Check.HeaderText = "Check"
        Me.Check.Name = "Check"
        '
        'RegistrationNo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.NullValue = Nothing
        Me.RegistrationNo.DefaultCellStyle = DataGridViewCellStyle4
        Me.RegistrationNo.HeaderText = "Reg. No."
        Me.RegistrationNo.Name = "RegistrationNo"
        Me.RegistrationNo.ReadOnly = True
        '
        'Course
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Course.DefaultCellStyle = DataGridViewCellStyle5
        Me.Course.HeaderText = "Course"
        Me.Course.Name = "Course"
        Me.Course.ReadOnly = True
        '
        'Part
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Part.DefaultCellStyle = DataGridViewCellStyle6
        Me.Part.HeaderText = "Part"
        Me.Part.Name = "Part"
        Me.Part.ReadOnly = True
        '
        'StudentName
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StudentName.DefaultCellStyle = DataGridViewCellStyle8
        Me.StudentName.HeaderText = "Student's Name"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        '
        'FatherName
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FatherName.DefaultCellStyle = DataGridViewCellStyle9
        Me.FatherName.HeaderText = "Father's Name"
        Me.FatherName.Name = "FatherName"
        Me.FatherName.ReadOnly = True
        '
        'MotherName
        '
        Me.MotherName.HeaderText = "MotherName"
        Me.MotherName.Name = "MotherName"
        Me.MotherName.Visible = False
        '
        'DOB
        '
        Me.DOB.HeaderText = "DOB"
        Me.DOB.Name = "DOB"
        Me.DOB.Visible = False
        '
        'EnrollmentNo
        '
        Me.EnrollmentNo.HeaderText = "EnrollmentNo"
        Me.EnrollmentNo.Name = "EnrollmentNo"
        Me.EnrollmentNo.Visible = False
        '
        'EnrollType
        '
        Me.EnrollType.HeaderText = "EnrollType"
        Me.EnrollType.Name = "EnrollType"
        Me.EnrollType.Visible = False
        '
        'cmdShowList
        '
        Me.cmdShowList.BackColor = System.Drawing.Color.Tan
        Me.cmdShowList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdShowList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowList.FlatAppearance.BorderSize = 2
        Me.cmdShowList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowList.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdShowList.Location = New System.Drawing.Point(29, 69)
        Me.cmdShowList.Name = "cmdShowList"
        Me.cmdShowList.Size = New System.Drawing.Size(117, 47)
        Me.cmdShowList.TabIndex = 55
        Me.cmdShowList.Text = "&Show List of Students"
        Me.cmdShowList.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rbNominalRollEmprovent)
        Me.Panel1.Controls.Add(Me.cmbSessionCode)
        Me.Panel1.Controls.Add(Me.rbNominalRoll)
        Me.Panel1.Controls.Add(Me.lblSessionDesc)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cmbReferenceID)
        Me.Panel1.Controls.Add(Me.cmdShowList)
        Me.Panel1.Location = New System.Drawing.Point(5, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(518, 135)
        Me.Panel1.TabIndex = 56
        '
        'rbNominalRollEmprovent
        '
        Me.rbNominalRollEmprovent.AutoSize = True
        Me.rbNominalRollEmprovent.ForeColor = System.Drawing.Color.Navy
        Me.rbNominalRollEmprovent.Location = New System.Drawing.Point(246, 50)
        Me.rbNominalRollEmprovent.Name = "rbNominalRollEmprovent"
        Me.rbNominalRollEmprovent.Size = New System.Drawing.Size(152, 17)
        Me.rbNominalRollEmprovent.TabIndex = 202
        Me.rbNominalRollEmprovent.Text = "Nominal Roll (Emprovment)"
        Me.rbNominalRollEmprovent.UseVisualStyleBackColor = True
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.ForeColor = System.Drawing.Color.Black
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(150, 9)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(73, 24)
        Me.cmbSessionCode.TabIndex = 64
        '
        'rbNominalRoll
        '
        Me.rbNominalRoll.AutoSize = True
        Me.rbNominalRoll.Checked = True
        Me.rbNominalRoll.ForeColor = System.Drawing.Color.Navy
        Me.rbNominalRoll.Location = New System.Drawing.Point(156, 50)
        Me.rbNominalRoll.Name = "rbNominalRoll"
        Me.rbNominalRoll.Size = New System.Drawing.Size(84, 17)
        Me.rbNominalRoll.TabIndex = 199
        Me.rbNominalRoll.TabStop = True
        Me.rbNominalRoll.Text = "Nominal Roll"
        Me.rbNominalRoll.UseVisualStyleBackColor = True
        '
        'lblSessionDesc
        '
        Me.lblSessionDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSessionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessionDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSessionDesc.Location = New System.Drawing.Point(236, 9)
        Me.lblSessionDesc.Name = "lblSessionDesc"
        Me.lblSessionDesc.Size = New System.Drawing.Size(178, 23)
        Me.lblSessionDesc.TabIndex = 63
        Me.lblSessionDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(66, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "In Session"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(153, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "Reference ID"
        '
        'cmbReferenceID
        '
        Me.cmbReferenceID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReferenceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReferenceID.FormattingEnabled = True
        Me.cmbReferenceID.Location = New System.Drawing.Point(156, 92)
        Me.cmbReferenceID.Name = "cmbReferenceID"
        Me.cmbReferenceID.Size = New System.Drawing.Size(180, 24)
        Me.cmbReferenceID.TabIndex = 201
        '
        'chkPrintToFile
        '
        Me.chkPrintToFile.AutoSize = True
        Me.chkPrintToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintToFile.ForeColor = System.Drawing.Color.Navy
        Me.chkPrintToFile.Location = New System.Drawing.Point(5, 186)
        Me.chkPrintToFile.Name = "chkPrintToFile"
        Me.chkPrintToFile.Size = New System.Drawing.Size(114, 20)
        Me.chkPrintToFile.TabIndex = 58
        Me.chkPrintToFile.Text = "&Print Image To"
        Me.chkPrintToFile.UseVisualStyleBackColor = True
        '
        'cmdInFolder
        '
        Me.cmdInFolder.BackColor = System.Drawing.Color.Tan
        Me.cmdInFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInFolder.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdInFolder.FlatAppearance.BorderSize = 0
        Me.cmdInFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdInFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdInFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInFolder.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdInFolder.Location = New System.Drawing.Point(117, 183)
        Me.cmdInFolder.Name = "cmdInFolder"
        Me.cmdInFolder.Size = New System.Drawing.Size(47, 25)
        Me.cmdInFolder.TabIndex = 59
        Me.cmdInFolder.Text = "&File"
        Me.cmdInFolder.UseVisualStyleBackColor = False
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.ForeColor = System.Drawing.Color.Maroon
        Me.lblPath.Location = New System.Drawing.Point(170, 187)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(0, 16)
        Me.lblPath.TabIndex = 60
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkAll.Checked = True
        Me.ChkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAll.Location = New System.Drawing.Point(7, 280)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(42, 20)
        Me.ChkAll.TabIndex = 61
        Me.ChkAll.Text = "&All"
        Me.ChkAll.UseVisualStyleBackColor = False
        '
        'grpPrintSetup
        '
        Me.grpPrintSetup.Controls.Add(Me.cmdPrintPreview)
        Me.grpPrintSetup.Controls.Add(Me.cmdPageSetting)
        Me.grpPrintSetup.Controls.Add(Me.cmdPrintReport)
        Me.grpPrintSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintSetup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpPrintSetup.Location = New System.Drawing.Point(75, 214)
        Me.grpPrintSetup.Name = "grpPrintSetup"
        Me.grpPrintSetup.Size = New System.Drawing.Size(377, 60)
        Me.grpPrintSetup.TabIndex = 188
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
        'frmAdmitCardPrinting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(534, 562)
        Me.Controls.Add(Me.grpPrintSetup)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.cmdInFolder)
        Me.Controls.Add(Me.chkPrintToFile)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdmitCardPrinting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admit Card Printing"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpPrintSetup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShowList As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents cmdInFolder As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents rbNominalRoll As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbReferenceID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSessionDesc As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbNominalRollEmprovent As System.Windows.Forms.RadioButton
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents RegistrationNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Course As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Part As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FatherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnrollmentNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnrollType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpPrintSetup As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
End Class
