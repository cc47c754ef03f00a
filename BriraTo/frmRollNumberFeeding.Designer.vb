<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRollNumberFeeding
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRollNumberFeeding))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdShowList = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpSort = New System.Windows.Forms.GroupBox
        Me.rdbStudName = New System.Windows.Forms.RadioButton
        Me.rdbEnrollment = New System.Windows.Forms.RadioButton
        Me.rdbReg = New System.Windows.Forms.RadioButton
        Me.txtCourseDescription = New System.Windows.Forms.TextBox
        Me.lblSemester = New System.Windows.Forms.Label
        Me.cmbSemester = New System.Windows.Forms.ComboBox
        Me.cmbPart = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbCourseCode = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblSessionDesc = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Grid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.chkCarry = New System.Windows.Forms.CheckBox
        Me.chkCopy = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.grpSort.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(748, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Roll Number Feeding"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.cmdShowList.Location = New System.Drawing.Point(29, 95)
        Me.cmdShowList.Name = "cmdShowList"
        Me.cmdShowList.Size = New System.Drawing.Size(193, 29)
        Me.cmdShowList.TabIndex = 55
        Me.cmdShowList.Text = "&Show List of Students"
        Me.cmdShowList.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkCopy)
        Me.Panel1.Controls.Add(Me.grpSort)
        Me.Panel1.Controls.Add(Me.txtCourseDescription)
        Me.Panel1.Controls.Add(Me.lblSemester)
        Me.Panel1.Controls.Add(Me.cmbSemester)
        Me.Panel1.Controls.Add(Me.cmbPart)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.cmbCourseCode)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmbSessionCode)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.lblSessionDesc)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(5, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(727, 145)
        Me.Panel1.TabIndex = 56
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.rdbStudName)
        Me.grpSort.Controls.Add(Me.rdbEnrollment)
        Me.grpSort.Controls.Add(Me.rdbReg)
        Me.grpSort.Controls.Add(Me.cmdShowList)
        Me.grpSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSort.ForeColor = System.Drawing.Color.Navy
        Me.grpSort.Location = New System.Drawing.Point(464, 8)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(243, 132)
        Me.grpSort.TabIndex = 209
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
        'txtCourseDescription
        '
        Me.txtCourseDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCourseDescription.Enabled = False
        Me.txtCourseDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourseDescription.Location = New System.Drawing.Point(14, 74)
        Me.txtCourseDescription.Name = "txtCourseDescription"
        Me.txtCourseDescription.Size = New System.Drawing.Size(442, 22)
        Me.txtCourseDescription.TabIndex = 208
        '
        'lblSemester
        '
        Me.lblSemester.AutoSize = True
        Me.lblSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemester.ForeColor = System.Drawing.Color.Navy
        Me.lblSemester.Location = New System.Drawing.Point(392, 8)
        Me.lblSemester.Name = "lblSemester"
        Me.lblSemester.Size = New System.Drawing.Size(43, 16)
        Me.lblSemester.TabIndex = 207
        Me.lblSemester.Text = "Sem."
        Me.lblSemester.Visible = False
        '
        'cmbSemester
        '
        Me.cmbSemester.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSemester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSemester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemester.FormattingEnabled = True
        Me.cmbSemester.Location = New System.Drawing.Point(410, 5)
        Me.cmbSemester.Name = "cmbSemester"
        Me.cmbSemester.Size = New System.Drawing.Size(48, 24)
        Me.cmbSemester.TabIndex = 206
        Me.cmbSemester.Visible = False
        '
        'cmbPart
        '
        Me.cmbPart.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(307, 43)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(149, 24)
        Me.cmbPart.TabIndex = 205
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(269, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "Part"
        '
        'cmbCourseCode
        '
        Me.cmbCourseCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCourseCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCourseCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCourseCode.FormattingEnabled = True
        Me.cmbCourseCode.Location = New System.Drawing.Point(110, 43)
        Me.cmbCourseCode.Name = "cmbCourseCode"
        Me.cmbCourseCode.Size = New System.Drawing.Size(149, 24)
        Me.cmbCourseCode.TabIndex = 203
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(11, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 202
        Me.Label11.Text = "Course Code"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(294, 104)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 28)
        Me.cmdExit.TabIndex = 69
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.ForeColor = System.Drawing.Color.Black
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(108, 5)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(73, 24)
        Me.cmbSessionCode.TabIndex = 64
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(193, 105)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 28)
        Me.cmdSave.TabIndex = 68
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'lblSessionDesc
        '
        Me.lblSessionDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSessionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessionDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblSessionDesc.Location = New System.Drawing.Point(194, 5)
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
        Me.Label3.Location = New System.Drawing.Point(24, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "In Session"
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(5, 197)
        Me.Grid.Name = "Grid"
        Me.Grid.OcxState = CType(resources.GetObject("Grid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grid.FixedRows = 5
        Me.Grid.FixedCols = 5
        Me.Grid.Size = New System.Drawing.Size(727, 362)
        Me.Grid.TabIndex = 57
        '
        'TxtTemp
        '
        Me.TxtTemp.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TxtTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemp.Location = New System.Drawing.Point(447, 356)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(76, 22)
        Me.TxtTemp.TabIndex = 65
        Me.TxtTemp.Visible = False
        '
        'chkCarry
        '
        Me.chkCarry.AutoSize = True
        Me.chkCarry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkCarry.Location = New System.Drawing.Point(604, 577)
        Me.chkCarry.Name = "chkCarry"
        Me.chkCarry.Size = New System.Drawing.Size(109, 17)
        Me.chkCarry.TabIndex = 67
        Me.chkCarry.Text = "Entry Carry Below"
        Me.chkCarry.UseVisualStyleBackColor = True
        '
        'chkCopy
        '
        Me.chkCopy.AutoSize = True
        Me.chkCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkCopy.Location = New System.Drawing.Point(14, 110)
        Me.chkCopy.Name = "chkCopy"
        Me.chkCopy.Size = New System.Drawing.Size(180, 17)
        Me.chkCopy.TabIndex = 210
        Me.chkCopy.Text = "Copy roll number of previous part"
        Me.chkCopy.UseVisualStyleBackColor = True
        '
        'frmRollNumberFeeding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(745, 597)
        Me.Controls.Add(Me.chkCarry)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRollNumberFeeding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roll Number Feeding"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdShowList As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSessionDesc As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents chkCarry As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblSemester As System.Windows.Forms.Label
    Friend WithEvents cmbSemester As System.Windows.Forms.ComboBox
    Friend WithEvents txtCourseDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents rdbStudName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEnrollment As System.Windows.Forms.RadioButton
    Friend WithEvents rdbReg As System.Windows.Forms.RadioButton
    Friend WithEvents chkCopy As System.Windows.Forms.CheckBox
End Class
