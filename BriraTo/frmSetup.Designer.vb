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
        Me.lstHintRefresh = New System.Windows.Forms.CheckBox
        Me.chkAdmissionRestrict = New System.Windows.Forms.CheckBox
        Me.cmdGeneralSetup = New System.Windows.Forms.Button
        Me.chkShowPrintPreview = New System.Windows.Forms.CheckBox
        Me.dtAdminLockDate = New System.Windows.Forms.DateTimePicker
        Me.cmbSessionCode = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSessionDescription = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdCurDateSetup = New System.Windows.Forms.Button
        Me.rdbCurDateManual = New System.Windows.Forms.RadioButton
        Me.rdbCurDateAutomatic = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdVoucherSetup = New System.Windows.Forms.Button
        Me.chkVoucherDate = New System.Windows.Forms.CheckBox
        Me.chkDublicateVchrPrn = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdVoucherNoSetup = New System.Windows.Forms.Button
        Me.rdbVoucherNoManual = New System.Windows.Forms.RadioButton
        Me.rdbVoucherNoAutomatic = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbDuplicateCopyPrinting = New System.Windows.Forms.ComboBox
        Me.cmdVoucherPrintingOn = New System.Windows.Forms.Button
        Me.rdbLedger = New System.Windows.Forms.RadioButton
        Me.rdbDotMetrics = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.cmdExit.Location = New System.Drawing.Point(167, 609)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstHintRefresh)
        Me.GroupBox1.Controls.Add(Me.chkAdmissionRestrict)
        Me.GroupBox1.Controls.Add(Me.cmdGeneralSetup)
        Me.GroupBox1.Controls.Add(Me.chkShowPrintPreview)
        Me.GroupBox1.Controls.Add(Me.dtAdminLockDate)
        Me.GroupBox1.Controls.Add(Me.cmbSessionCode)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtSessionDescription)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(444, 167)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Setting"
        '
        'lstHintRefresh
        '
        Me.lstHintRefresh.AutoSize = True
        Me.lstHintRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHintRefresh.ForeColor = System.Drawing.Color.Black
        Me.lstHintRefresh.Location = New System.Drawing.Point(29, 135)
        Me.lstHintRefresh.Name = "lstHintRefresh"
        Me.lstHintRefresh.Size = New System.Drawing.Size(211, 20)
        Me.lstHintRefresh.TabIndex = 48
        Me.lstHintRefresh.Text = "Refresh List Hint On Form Load"
        Me.lstHintRefresh.UseVisualStyleBackColor = True
        '
        'chkAdmissionRestrict
        '
        Me.chkAdmissionRestrict.AutoSize = True
        Me.chkAdmissionRestrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmissionRestrict.ForeColor = System.Drawing.Color.Black
        Me.chkAdmissionRestrict.Location = New System.Drawing.Point(29, 109)
        Me.chkAdmissionRestrict.Name = "chkAdmissionRestrict"
        Me.chkAdmissionRestrict.Size = New System.Drawing.Size(218, 20)
        Me.chkAdmissionRestrict.TabIndex = 47
        Me.chkAdmissionRestrict.Text = "Restrict Admission Only In Part-I."
        Me.chkAdmissionRestrict.UseVisualStyleBackColor = True
        '
        'cmdGeneralSetup
        '
        Me.cmdGeneralSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdGeneralSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.BorderSize = 2
        Me.cmdGeneralSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdGeneralSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeneralSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdGeneralSetup.Location = New System.Drawing.Point(336, 103)
        Me.cmdGeneralSetup.Name = "cmdGeneralSetup"
        Me.cmdGeneralSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdGeneralSetup.TabIndex = 46
        Me.cmdGeneralSetup.Text = "&Set"
        Me.cmdGeneralSetup.UseVisualStyleBackColor = False
        '
        'chkShowPrintPreview
        '
        Me.chkShowPrintPreview.AutoSize = True
        Me.chkShowPrintPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowPrintPreview.ForeColor = System.Drawing.Color.Black
        Me.chkShowPrintPreview.Location = New System.Drawing.Point(29, 83)
        Me.chkShowPrintPreview.Name = "chkShowPrintPreview"
        Me.chkShowPrintPreview.Size = New System.Drawing.Size(293, 20)
        Me.chkShowPrintPreview.TabIndex = 45
        Me.chkShowPrintPreview.Text = "Show Print Preview Before Printing Vouchers."
        Me.chkShowPrintPreview.UseVisualStyleBackColor = True
        '
        'dtAdminLockDate
        '
        Me.dtAdminLockDate.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtAdminLockDate.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtAdminLockDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtAdminLockDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtAdminLockDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAdminLockDate.Location = New System.Drawing.Point(313, 55)
        Me.dtAdminLockDate.Name = "dtAdminLockDate"
        Me.dtAdminLockDate.Size = New System.Drawing.Size(102, 22)
        Me.dtAdminLockDate.TabIndex = 44
        '
        'cmbSessionCode
        '
        Me.cmbSessionCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSessionCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSessionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSessionCode.FormattingEnabled = True
        Me.cmbSessionCode.Location = New System.Drawing.Point(228, 25)
        Me.cmbSessionCode.Name = "cmbSessionCode"
        Me.cmbSessionCode.Size = New System.Drawing.Size(64, 24)
        Me.cmbSessionCode.TabIndex = 43
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(30, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(277, 16)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Lock The Transaction For Operators Till Date"
        '
        'txtSessionDescription
        '
        Me.txtSessionDescription.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtSessionDescription.Enabled = False
        Me.txtSessionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSessionDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSessionDescription.Location = New System.Drawing.Point(298, 27)
        Me.txtSessionDescription.Name = "txtSessionDescription"
        Me.txtSessionDescription.Size = New System.Drawing.Size(117, 22)
        Me.txtSessionDescription.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(30, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 16)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Set Current Academic Session"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCurDateSetup)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateManual)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateAutomatic)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 221)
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdVoucherSetup)
        Me.GroupBox3.Controls.Add(Me.chkVoucherDate)
        Me.GroupBox3.Controls.Add(Me.chkDublicateVchrPrn)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 309)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(444, 96)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Voucher Date Setting"
        '
        'cmdVoucherSetup
        '
        Me.cmdVoucherSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdVoucherSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherSetup.FlatAppearance.BorderSize = 2
        Me.cmdVoucherSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdVoucherSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoucherSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdVoucherSetup.Location = New System.Drawing.Point(336, 42)
        Me.cmdVoucherSetup.Name = "cmdVoucherSetup"
        Me.cmdVoucherSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdVoucherSetup.TabIndex = 47
        Me.cmdVoucherSetup.Text = "&Set"
        Me.cmdVoucherSetup.UseVisualStyleBackColor = False
        '
        'chkVoucherDate
        '
        Me.chkVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoucherDate.ForeColor = System.Drawing.Color.Black
        Me.chkVoucherDate.Location = New System.Drawing.Point(33, 21)
        Me.chkVoucherDate.Name = "chkVoucherDate"
        Me.chkVoucherDate.Size = New System.Drawing.Size(324, 38)
        Me.chkVoucherDate.TabIndex = 46
        Me.chkVoucherDate.Text = "Users are not allowed to change the voucher date. It will be same as the current " & _
            "date."
        Me.chkVoucherDate.UseVisualStyleBackColor = True
        '
        'chkDublicateVchrPrn
        '
        Me.chkDublicateVchrPrn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDublicateVchrPrn.ForeColor = System.Drawing.Color.Black
        Me.chkDublicateVchrPrn.Location = New System.Drawing.Point(33, 57)
        Me.chkDublicateVchrPrn.Name = "chkDublicateVchrPrn"
        Me.chkDublicateVchrPrn.Size = New System.Drawing.Size(324, 32)
        Me.chkDublicateVchrPrn.TabIndex = 48
        Me.chkDublicateVchrPrn.Text = "Allow users to print duplicate voucher as original."
        Me.chkDublicateVchrPrn.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdVoucherNoSetup)
        Me.GroupBox4.Controls.Add(Me.rdbVoucherNoManual)
        Me.GroupBox4.Controls.Add(Me.rdbVoucherNoAutomatic)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(16, 411)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(444, 106)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Voucher Number Policy"
        '
        'cmdVoucherNoSetup
        '
        Me.cmdVoucherNoSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdVoucherNoSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherNoSetup.FlatAppearance.BorderSize = 2
        Me.cmdVoucherNoSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdVoucherNoSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherNoSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherNoSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoucherNoSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdVoucherNoSetup.Location = New System.Drawing.Point(336, 72)
        Me.cmdVoucherNoSetup.Name = "cmdVoucherNoSetup"
        Me.cmdVoucherNoSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdVoucherNoSetup.TabIndex = 47
        Me.cmdVoucherNoSetup.Text = "&Set"
        Me.cmdVoucherNoSetup.UseVisualStyleBackColor = False
        '
        'rdbVoucherNoManual
        '
        Me.rdbVoucherNoManual.AutoSize = True
        Me.rdbVoucherNoManual.ForeColor = System.Drawing.Color.Black
        Me.rdbVoucherNoManual.Location = New System.Drawing.Point(29, 47)
        Me.rdbVoucherNoManual.Name = "rdbVoucherNoManual"
        Me.rdbVoucherNoManual.Size = New System.Drawing.Size(335, 20)
        Me.rdbVoucherNoManual.TabIndex = 1
        Me.rdbVoucherNoManual.TabStop = True
        Me.rdbVoucherNoManual.Text = "Manual (User can assign their own voucher number.)"
        Me.rdbVoucherNoManual.UseVisualStyleBackColor = True
        '
        'rdbVoucherNoAutomatic
        '
        Me.rdbVoucherNoAutomatic.AutoSize = True
        Me.rdbVoucherNoAutomatic.ForeColor = System.Drawing.Color.Black
        Me.rdbVoucherNoAutomatic.Location = New System.Drawing.Point(29, 21)
        Me.rdbVoucherNoAutomatic.Name = "rdbVoucherNoAutomatic"
        Me.rdbVoucherNoAutomatic.Size = New System.Drawing.Size(406, 20)
        Me.rdbVoucherNoAutomatic.TabIndex = 0
        Me.rdbVoucherNoAutomatic.TabStop = True
        Me.rdbVoucherNoAutomatic.Text = "Automatic (New voucher number will be generated automaticaly)"
        Me.rdbVoucherNoAutomatic.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cmbDuplicateCopyPrinting)
        Me.GroupBox5.Controls.Add(Me.cmdVoucherPrintingOn)
        Me.GroupBox5.Controls.Add(Me.rdbLedger)
        Me.GroupBox5.Controls.Add(Me.rdbDotMetrics)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(16, 521)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(444, 84)
        Me.GroupBox5.TabIndex = 44
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Voucher Printing On Printer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(30, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 16)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Printing of Duplicate Copy of Fee Voucher"
        '
        'cmbDuplicateCopyPrinting
        '
        Me.cmbDuplicateCopyPrinting.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbDuplicateCopyPrinting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDuplicateCopyPrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDuplicateCopyPrinting.FormattingEnabled = True
        Me.cmbDuplicateCopyPrinting.Items.AddRange(New Object() {"Top-Down", "Left-Right", "3 Copies"})
        Me.cmbDuplicateCopyPrinting.Location = New System.Drawing.Point(291, 54)
        Me.cmbDuplicateCopyPrinting.Name = "cmbDuplicateCopyPrinting"
        Me.cmbDuplicateCopyPrinting.Size = New System.Drawing.Size(112, 24)
        Me.cmbDuplicateCopyPrinting.TabIndex = 48
        '
        'cmdVoucherPrintingOn
        '
        Me.cmdVoucherPrintingOn.BackColor = System.Drawing.Color.Tan
        Me.cmdVoucherPrintingOn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherPrintingOn.FlatAppearance.BorderSize = 2
        Me.cmdVoucherPrintingOn.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdVoucherPrintingOn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherPrintingOn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdVoucherPrintingOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoucherPrintingOn.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdVoucherPrintingOn.Location = New System.Drawing.Point(336, 17)
        Me.cmdVoucherPrintingOn.Name = "cmdVoucherPrintingOn"
        Me.cmdVoucherPrintingOn.Size = New System.Drawing.Size(102, 28)
        Me.cmdVoucherPrintingOn.TabIndex = 47
        Me.cmdVoucherPrintingOn.Text = "&Set"
        Me.cmdVoucherPrintingOn.UseVisualStyleBackColor = False
        '
        'rdbLedger
        '
        Me.rdbLedger.AutoSize = True
        Me.rdbLedger.Location = New System.Drawing.Point(161, 21)
        Me.rdbLedger.Name = "rdbLedger"
        Me.rdbLedger.Size = New System.Drawing.Size(107, 20)
        Me.rdbLedger.TabIndex = 1
        Me.rdbLedger.TabStop = True
        Me.rdbLedger.Text = "Ledger/ Inkjet"
        Me.rdbLedger.UseVisualStyleBackColor = True
        '
        'rdbDotMetrics
        '
        Me.rdbDotMetrics.AutoSize = True
        Me.rdbDotMetrics.Location = New System.Drawing.Point(29, 21)
        Me.rdbDotMetrics.Name = "rdbDotMetrics"
        Me.rdbDotMetrics.Size = New System.Drawing.Size(93, 20)
        Me.rdbDotMetrics.TabIndex = 0
        Me.rdbDotMetrics.TabStop = True
        Me.rdbDotMetrics.Text = "Dot Metrics"
        Me.rdbDotMetrics.UseVisualStyleBackColor = True
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(476, 644)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmSetup"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdGeneralSetup As System.Windows.Forms.Button
    Friend WithEvents chkShowPrintPreview As System.Windows.Forms.CheckBox
    Friend WithEvents dtAdminLockDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbSessionCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSessionDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdbCurDateManual As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCurDateAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents chkVoucherDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCurDateSetup As System.Windows.Forms.Button
    Friend WithEvents cmdVoucherSetup As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVoucherNoSetup As System.Windows.Forms.Button
    Friend WithEvents rdbVoucherNoManual As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVoucherNoAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVoucherPrintingOn As System.Windows.Forms.Button
    Friend WithEvents rdbLedger As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDotMetrics As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDuplicateCopyPrinting As System.Windows.Forms.ComboBox
    Friend WithEvents chkDublicateVchrPrn As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdmissionRestrict As System.Windows.Forms.CheckBox
    Friend WithEvents lstHintRefresh As System.Windows.Forms.CheckBox
End Class
