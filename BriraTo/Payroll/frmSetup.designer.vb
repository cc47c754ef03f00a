<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDAper = New System.Windows.Forms.TextBox
        Me.cmdAllowanceSetup = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdCurDateSetup = New System.Windows.Forms.Button
        Me.rdbCurDateManual = New System.Windows.Forms.RadioButton
        Me.rdbCurDateAutomatic = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.dtAdminLockDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdAdminLock = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-2, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(498, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Setting Environment"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.cmdExit.Location = New System.Drawing.Point(174, 368)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDAper)
        Me.GroupBox1.Controls.Add(Me.cmdAllowanceSetup)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(444, 76)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Allowance Setting"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(214, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 16)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = " %"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(77, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "D.  A.  Rate"
        '
        'txtDAper
        '
        Me.txtDAper.ForeColor = System.Drawing.Color.Black
        Me.txtDAper.Location = New System.Drawing.Point(158, 22)
        Me.txtDAper.Name = "txtDAper"
        Me.txtDAper.Size = New System.Drawing.Size(54, 22)
        Me.txtDAper.TabIndex = 49
        '
        'cmdAllowanceSetup
        '
        Me.cmdAllowanceSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdAllowanceSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAllowanceSetup.FlatAppearance.BorderSize = 2
        Me.cmdAllowanceSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdAllowanceSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAllowanceSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAllowanceSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllowanceSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdAllowanceSetup.Location = New System.Drawing.Point(336, 22)
        Me.cmdAllowanceSetup.Name = "cmdAllowanceSetup"
        Me.cmdAllowanceSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdAllowanceSetup.TabIndex = 46
        Me.cmdAllowanceSetup.Text = "&Set"
        Me.cmdAllowanceSetup.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCurDateSetup)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateManual)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateAutomatic)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 162)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(444, 82)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Date Setting"
        '
        'cmdCurDateSetup
        '
        Me.cmdCurDateSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdCurDateSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.FlatAppearance.BorderSize = 2
        Me.cmdCurDateSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdCurDateSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCurDateSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCurDateSetup.Location = New System.Drawing.Point(336, 47)
        Me.cmdCurDateSetup.Name = "cmdCurDateSetup"
        Me.cmdCurDateSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdCurDateSetup.TabIndex = 47
        Me.cmdCurDateSetup.Text = "&Set"
        Me.cmdCurDateSetup.UseVisualStyleBackColor = False
        '
        'rdbCurDateManual
        '
        Me.rdbCurDateManual.AutoSize = True
        Me.rdbCurDateManual.Location = New System.Drawing.Point(29, 47)
        Me.rdbCurDateManual.Name = "rdbCurDateManual"
        Me.rdbCurDateManual.Size = New System.Drawing.Size(280, 20)
        Me.rdbCurDateManual.TabIndex = 1
        Me.rdbCurDateManual.TabStop = True
        Me.rdbCurDateManual.Text = "Manual (User can change the current date.)"
        Me.rdbCurDateManual.UseVisualStyleBackColor = True
        '
        'rdbCurDateAutomatic
        '
        Me.rdbCurDateAutomatic.AutoSize = True
        Me.rdbCurDateAutomatic.Location = New System.Drawing.Point(29, 21)
        Me.rdbCurDateAutomatic.Name = "rdbCurDateAutomatic"
        Me.rdbCurDateAutomatic.Size = New System.Drawing.Size(337, 20)
        Me.rdbCurDateAutomatic.TabIndex = 0
        Me.rdbCurDateAutomatic.TabStop = True
        Me.rdbCurDateAutomatic.Text = "Automatic (Current date will be same as server date.)"
        Me.rdbCurDateAutomatic.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtAdminLockDate)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.cmdAdminLock)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(20, 283)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(444, 76)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Admin. Lock"
        '
        'dtAdminLockDate
        '
        Me.dtAdminLockDate.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtAdminLockDate.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtAdminLockDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtAdminLockDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtAdminLockDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAdminLockDate.Location = New System.Drawing.Point(197, 43)
        Me.dtAdminLockDate.Name = "dtAdminLockDate"
        Me.dtAdminLockDate.Size = New System.Drawing.Size(102, 22)
        Me.dtAdminLockDate.TabIndex = 48
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(22, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(277, 16)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Lock The Transaction For Operators Till Date"
        '
        'cmdAdminLock
        '
        Me.cmdAdminLock.BackColor = System.Drawing.Color.Tan
        Me.cmdAdminLock.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAdminLock.FlatAppearance.BorderSize = 2
        Me.cmdAdminLock.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdAdminLock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAdminLock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdAdminLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdminLock.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdAdminLock.Location = New System.Drawing.Point(336, 22)
        Me.cmdAdminLock.Name = "cmdAdminLock"
        Me.cmdAdminLock.Size = New System.Drawing.Size(102, 28)
        Me.cmdAdminLock.TabIndex = 46
        Me.cmdAdminLock.Text = "&Set"
        Me.cmdAdminLock.UseVisualStyleBackColor = False
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(476, 418)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmSetup"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAllowanceSetup As System.Windows.Forms.Button
    Friend WithEvents rdbCurDateManual As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCurDateAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCurDateSetup As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDAper As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dtAdminLockDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdAdminLock As System.Windows.Forms.Button
End Class
