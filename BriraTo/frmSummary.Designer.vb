<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSummary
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.lblSessionDesc = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmbPart1 = New System.Windows.Forms.ComboBox
        Me.txtCourseDescription1 = New System.Windows.Forms.TextBox
        Me.cmbCourseCode1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdSend = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkLeft = New System.Windows.Forms.CheckBox
        Me.chkComplete = New System.Windows.Forms.CheckBox
        Me.chkFail = New System.Windows.Forms.CheckBox
        Me.chkContinue = New System.Windows.Forms.CheckBox
        Me.cmbEnrollmentType = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.isFeeSubmitted = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(553, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Summary"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.ForeColor = System.Drawing.Color.Black
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(142, 41)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(73, 24)
        Me.cmbSessionCode.TabIndex = 26
        '
        'lblSessionDesc
        '
        Me.lblSessionDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSessionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessionDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSessionDesc.Location = New System.Drawing.Point(233, 41)
        Me.lblSessionDesc.Name = "lblSessionDesc"
        Me.lblSessionDesc.Size = New System.Drawing.Size(265, 23)
        Me.lblSessionDesc.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(56, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "In Session"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(16, 71)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(518, 262)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage1.Controls.Add(Me.cmbPart)
        Me.TabPage1.Controls.Add(Me.txtCourseDescription)
        Me.TabPage1.Controls.Add(Me.cmbCourseCode)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(510, 233)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Category Summary"
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(122, 76)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(142, 24)
        Me.cmbPart.TabIndex = 53
        '
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescription.Location = New System.Drawing.Point(270, 45)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.ReadOnly = True
        Me.txtCourseDescription.Size = New System.Drawing.Size(229, 22)
        Me.txtCourseDescription.TabIndex = 54
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(122, 46)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(142, 24)
        Me.cmbCourseCode.TabIndex = 52
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(84, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Part"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(24, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Select Course"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage2.Controls.Add(Me.cmbPart1)
        Me.TabPage2.Controls.Add(Me.txtCourseDescription1)
        Me.TabPage2.Controls.Add(Me.cmbCourseCode1)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(510, 233)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Subjects Summary"
        '
        'cmbPart1
        '
        Me.cmbPart1.BackColor = System.Drawing.SystemColors.Info
        Me.cmbPart1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbPart1.FormattingEnabled = True
        Me.cmbPart1.Location = New System.Drawing.Point(116, 76)
        Me.cmbPart1.Name = "cmbPart1"
        Me.cmbPart1.Size = New System.Drawing.Size(142, 24)
        Me.cmbPart1.TabIndex = 60
        '
        'txtCourseDescription1
        '
        Me.txtCourseDescription1.BackColor = System.Drawing.SystemColors.Info
        Me.txtCourseDescription1.Enabled = False
        Me.txtCourseDescription1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCourseDescription1.Location = New System.Drawing.Point(264, 45)
        Me.txtCourseDescription1.Name = "txtCourseDescription1"
        Me.txtCourseDescription1.ReadOnly = True
        Me.txtCourseDescription1.Size = New System.Drawing.Size(229, 22)
        Me.txtCourseDescription1.TabIndex = 61
        '
        'cmbCourseCode1
        '
        Me.cmbCourseCode1.BackColor = System.Drawing.SystemColors.Info
        Me.cmbCourseCode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCourseCode1.FormattingEnabled = True
        Me.cmbCourseCode1.Location = New System.Drawing.Point(116, 46)
        Me.cmbCourseCode1.Name = "cmbCourseCode1"
        Me.cmbCourseCode1.Size = New System.Drawing.Size(142, 24)
        Me.cmbCourseCode1.TabIndex = 59
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(78, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Part"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(18, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 16)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Select Course"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(510, 233)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "..."
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.Tan
        Me.cmdSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSend.Location = New System.Drawing.Point(278, 400)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(144, 27)
        Me.cmdSend.TabIndex = 28
        Me.cmdSend.Text = "&Send In MS Excel"
        Me.cmdSend.UseVisualStyleBackColor = False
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
        Me.cmdExit.Location = New System.Drawing.Point(428, 400)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 51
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
        Me.GroupBox2.Location = New System.Drawing.Point(20, 339)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 90)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Student's Status"
        '
        'chkLeft
        '
        Me.chkLeft.AutoSize = True
        Me.chkLeft.Location = New System.Drawing.Point(28, 61)
        Me.chkLeft.Name = "chkLeft"
        Me.chkLeft.Size = New System.Drawing.Size(44, 17)
        Me.chkLeft.TabIndex = 3
        Me.chkLeft.Text = "Left"
        Me.chkLeft.UseVisualStyleBackColor = True
        '
        'chkComplete
        '
        Me.chkComplete.AutoSize = True
        Me.chkComplete.Location = New System.Drawing.Point(119, 61)
        Me.chkComplete.Name = "chkComplete"
        Me.chkComplete.Size = New System.Drawing.Size(70, 17)
        Me.chkComplete.TabIndex = 2
        Me.chkComplete.Text = "Complete"
        Me.chkComplete.UseVisualStyleBackColor = True
        '
        'chkFail
        '
        Me.chkFail.AutoSize = True
        Me.chkFail.Location = New System.Drawing.Point(120, 25)
        Me.chkFail.Name = "chkFail"
        Me.chkFail.Size = New System.Drawing.Size(42, 17)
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
        Me.chkContinue.Size = New System.Drawing.Size(68, 17)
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
        Me.cmbEnrollmentType.Location = New System.Drawing.Point(363, 345)
        Me.cmbEnrollmentType.MaxLength = 15
        Me.cmbEnrollmentType.Name = "cmbEnrollmentType"
        Me.cmbEnrollmentType.Size = New System.Drawing.Size(129, 24)
        Me.cmbEnrollmentType.TabIndex = 55
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(251, 348)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(106, 16)
        Me.Label41.TabIndex = 54
        Me.Label41.Text = "Enrollment Type"
        '
        'isFeeSubmitted
        '
        Me.isFeeSubmitted.AutoSize = True
        Me.isFeeSubmitted.Checked = True
        Me.isFeeSubmitted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.isFeeSubmitted.Location = New System.Drawing.Point(254, 375)
        Me.isFeeSubmitted.Name = "isFeeSubmitted"
        Me.isFeeSubmitted.Size = New System.Drawing.Size(224, 17)
        Me.isFeeSubmitted.TabIndex = 56
        Me.isFeeSubmitted.Text = "Only the students who have submitted fee"
        Me.isFeeSubmitted.UseVisualStyleBackColor = True
        '
        'frmSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(548, 442)
        Me.Controls.Add(Me.isFeeSubmitted)
        Me.Controls.Add(Me.cmbEnrollmentType)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmbSessionCode)
        Me.Controls.Add(Me.lblSessionDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmSummary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Summary"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSessionDesc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents txtCourseDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPart1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtCourseDescription1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLeft As System.Windows.Forms.CheckBox
    Friend WithEvents chkComplete As System.Windows.Forms.CheckBox
    Friend WithEvents chkFail As System.Windows.Forms.CheckBox
    Friend WithEvents chkContinue As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEnrollmentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents isFeeSubmitted As System.Windows.Forms.CheckBox
End Class
