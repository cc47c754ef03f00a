<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnrollmentNoFeeding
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnrollmentNoFeeding))
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCourseName = New System.Windows.Forms.TextBox
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.grpSort = New System.Windows.Forms.GroupBox
        Me.rdbStudName = New System.Windows.Forms.RadioButton
        Me.rdbEnrollment = New System.Windows.Forms.RadioButton
        Me.rdbReg = New System.Windows.Forms.RadioButton
        Me.chkCarry = New System.Windows.Forms.CheckBox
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
        Me.lblHeading.Size = New System.Drawing.Size(694, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Enrollment Number Feeding"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(7, 150)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.FixedRows = 5
        Me.Grid.FixedCols = 5
        Me.Grid.Size = New System.Drawing.Size(675, 391)
        Me.Grid.TabIndex = 15
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(132, 119)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(149, 24)
        Me.cmbPart.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(12, 119)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Part"
        '
        'txtCourseName
        '
        Me.txtCourseName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseName.Enabled = False
        Me.txtCourseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseName.Location = New System.Drawing.Point(132, 90)
        Me.txtCourseName.Name = "txtCourseName"
        Me.txtCourseName.Size = New System.Drawing.Size(232, 22)
        Me.txtCourseName.TabIndex = 33
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(132, 62)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(149, 24)
        Me.cmbCourseCode.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(12, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Course Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(12, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 16)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "For Course Code"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(300, 119)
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
        Me.cmdExit.Location = New System.Drawing.Point(401, 119)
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
        Me.TxtTemp.Location = New System.Drawing.Point(332, 282)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(76, 22)
        Me.TxtTemp.TabIndex = 64
        Me.TxtTemp.Visible = False
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.rdbStudName)
        Me.grpSort.Controls.Add(Me.rdbEnrollment)
        Me.grpSort.Controls.Add(Me.rdbReg)
        Me.grpSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSort.ForeColor = System.Drawing.Color.Navy
        Me.grpSort.Location = New System.Drawing.Point(503, 46)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(179, 98)
        Me.grpSort.TabIndex = 65
        Me.grpSort.TabStop = False
        Me.grpSort.Text = "Sort By"
        '
        'rdbStudName
        '
        Me.rdbStudName.AutoSize = True
        Me.rdbStudName.Checked = True
        Me.rdbStudName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbStudName.ForeColor = System.Drawing.Color.Navy
        Me.rdbStudName.Location = New System.Drawing.Point(29, 71)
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
        Me.rdbEnrollment.Location = New System.Drawing.Point(29, 47)
        Me.rdbEnrollment.Name = "rdbEnrollment"
        Me.rdbEnrollment.Size = New System.Drawing.Size(113, 20)
        Me.rdbEnrollment.TabIndex = 1
        Me.rdbEnrollment.TabStop = True
        Me.rdbEnrollment.Text = "Enrollment No."
        Me.rdbEnrollment.UseVisualStyleBackColor = True
        '
        'rdbReg
        '
        Me.rdbReg.AutoSize = True
        Me.rdbReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbReg.ForeColor = System.Drawing.Color.Navy
        Me.rdbReg.Location = New System.Drawing.Point(29, 21)
        Me.rdbReg.Name = "rdbReg"
        Me.rdbReg.Size = New System.Drawing.Size(122, 20)
        Me.rdbReg.TabIndex = 0
        Me.rdbReg.TabStop = True
        Me.rdbReg.Text = "Registration No."
        Me.rdbReg.UseVisualStyleBackColor = True
        '
        'chkCarry
        '
        Me.chkCarry.AutoSize = True
        Me.chkCarry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkCarry.Location = New System.Drawing.Point(547, 547)
        Me.chkCarry.Name = "chkCarry"
        Me.chkCarry.Size = New System.Drawing.Size(109, 17)
        Me.chkCarry.TabIndex = 66
        Me.chkCarry.Text = "Entry Carry Below"
        Me.chkCarry.UseVisualStyleBackColor = True
        '
        'frmEnrollmentNoFeeding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(693, 567)
        Me.Controls.Add(Me.chkCarry)
        Me.Controls.Add(Me.grpSort)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmbPart)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtCourseName)
        Me.Controls.Add(Me.cmbCourseCode)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEnrollmentNoFeeding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enrollment Number Feeding"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCourseName As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents rdbReg As System.Windows.Forms.RadioButton
    Friend WithEvents rdbStudName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEnrollment As System.Windows.Forms.RadioButton
    Friend WithEvents chkCarry As System.Windows.Forms.CheckBox
End Class
