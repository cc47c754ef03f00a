<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLedgerTransaction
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLedgerTransaction))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtVoucherDate = New System.Windows.Forms.DateTimePicker
        Me.PP = New System.Windows.Forms.PrintPreviewDialog
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.txtUser = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTransNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAmountBank = New System.Windows.Forms.TextBox
        Me.cmbLedgerID = New System.Windows.Forms.ComboBox
        Me.cmbHeadID = New System.Windows.Forms.ComboBox
        Me.rdbIn = New System.Windows.Forms.RadioButton
        Me.rdbOut = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLedgerSesc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHeadDesc = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtBillDesc = New System.Windows.Forms.TextBox
        Me.txtAmountCash = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblAutoPosted = New System.Windows.Forms.Label
        Me.grpTransMode = New System.Windows.Forms.GroupBox
        Me.cmbFavorof = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbBankName = New System.Windows.Forms.ComboBox
        Me.dtDated = New System.Windows.Forms.DateTimePicker
        Me.txtCheqNo = New System.Windows.Forms.TextBox
        Me.lblCheqNo = New System.Windows.Forms.Label
        Me.lblBank = New System.Windows.Forms.Label
        Me.lblDated = New System.Windows.Forms.Label
        Me.rdbDD = New System.Windows.Forms.RadioButton
        Me.rdbCash = New System.Windows.Forms.RadioButton
        Me.rdbCheque = New System.Windows.Forms.RadioButton
        Me.cmbNarration = New System.Windows.Forms.ComboBox
        Me.Panel3.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpTransMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 16)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Amount From Bank"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.Controls.Add(Me.grpOparation)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(646, 60)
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
        Me.grpOparation.TabIndex = 40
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
        Me.Label1.Location = New System.Drawing.Point(242, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 31)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Ledger Transaction"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(646, 10)
        Me.Panel1.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(18, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 16)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Ledger ID"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(320, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 16)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Transaction Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(27, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 16)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Head ID"
        '
        'dtVoucherDate
        '
        Me.dtVoucherDate.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtVoucherDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVoucherDate.Location = New System.Drawing.Point(432, 79)
        Me.dtVoucherDate.Name = "dtVoucherDate"
        Me.dtVoucherDate.Size = New System.Drawing.Size(103, 22)
        Me.dtVoucherDate.TabIndex = 2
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
        Me.txtUser.Location = New System.Drawing.Point(91, 456)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(286, 25)
        Me.txtUser.TabIndex = 65
        Me.txtUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(3, 460)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 16)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "User Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 411)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Narration"
        '
        'txtTransNo
        '
        Me.txtTransNo.BackColor = System.Drawing.Color.White
        Me.txtTransNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransNo.Location = New System.Drawing.Point(163, 79)
        Me.txtTransNo.Name = "txtTransNo"
        Me.txtTransNo.Size = New System.Drawing.Size(118, 22)
        Me.txtTransNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(27, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 16)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Transaction Number"
        '
        'txtAmountBank
        '
        Me.txtAmountBank.BackColor = System.Drawing.Color.White
        Me.txtAmountBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountBank.Location = New System.Drawing.Point(138, 316)
        Me.txtAmountBank.MaxLength = 10
        Me.txtAmountBank.Name = "txtAmountBank"
        Me.txtAmountBank.Size = New System.Drawing.Size(143, 22)
        Me.txtAmountBank.TabIndex = 10
        '
        'cmbLedgerID
        '
        Me.cmbLedgerID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbLedgerID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLedgerID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLedgerID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbLedgerID.FormattingEnabled = True
        Me.cmbLedgerID.Location = New System.Drawing.Point(91, 240)
        Me.cmbLedgerID.Name = "cmbLedgerID"
        Me.cmbLedgerID.Size = New System.Drawing.Size(131, 24)
        Me.cmbLedgerID.TabIndex = 6
        '
        'cmbHeadID
        '
        Me.cmbHeadID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbHeadID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHeadID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHeadID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbHeadID.FormattingEnabled = True
        Me.cmbHeadID.Location = New System.Drawing.Point(91, 268)
        Me.cmbHeadID.Name = "cmbHeadID"
        Me.cmbHeadID.Size = New System.Drawing.Size(131, 24)
        Me.cmbHeadID.Sorted = True
        Me.cmbHeadID.TabIndex = 8
        '
        'rdbIn
        '
        Me.rdbIn.AutoSize = True
        Me.rdbIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbIn.ForeColor = System.Drawing.Color.Navy
        Me.rdbIn.Location = New System.Drawing.Point(22, 26)
        Me.rdbIn.Name = "rdbIn"
        Me.rdbIn.Size = New System.Drawing.Size(76, 20)
        Me.rdbIn.TabIndex = 4
        Me.rdbIn.Text = "Income"
        Me.rdbIn.UseVisualStyleBackColor = True
        '
        'rdbOut
        '
        Me.rdbOut.AutoSize = True
        Me.rdbOut.Checked = True
        Me.rdbOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbOut.ForeColor = System.Drawing.Color.Navy
        Me.rdbOut.Location = New System.Drawing.Point(143, 26)
        Me.rdbOut.Name = "rdbOut"
        Me.rdbOut.Size = New System.Drawing.Size(86, 20)
        Me.rdbOut.TabIndex = 5
        Me.rdbOut.TabStop = True
        Me.rdbOut.Text = "Expense"
        Me.rdbOut.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbIn)
        Me.GroupBox1.Controls.Add(Me.rdbOut)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 59)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Type"
        '
        'txtLedgerSesc
        '
        Me.txtLedgerSesc.BackColor = System.Drawing.Color.White
        Me.txtLedgerSesc.Enabled = False
        Me.txtLedgerSesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLedgerSesc.Location = New System.Drawing.Point(374, 240)
        Me.txtLedgerSesc.MaxLength = 10
        Me.txtLedgerSesc.Name = "txtLedgerSesc"
        Me.txtLedgerSesc.Size = New System.Drawing.Size(236, 22)
        Me.txtLedgerSesc.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(246, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 16)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Ledger Description"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(255, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 16)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Head Description"
        '
        'txtHeadDesc
        '
        Me.txtHeadDesc.BackColor = System.Drawing.Color.White
        Me.txtHeadDesc.Enabled = False
        Me.txtHeadDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeadDesc.Location = New System.Drawing.Point(374, 268)
        Me.txtHeadDesc.MaxLength = 10
        Me.txtHeadDesc.Name = "txtHeadDesc"
        Me.txtHeadDesc.Size = New System.Drawing.Size(236, 22)
        Me.txtHeadDesc.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(13, 377)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 16)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Bill / Voucher Description"
        '
        'txtBillDesc
        '
        Me.txtBillDesc.BackColor = System.Drawing.Color.White
        Me.txtBillDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillDesc.Location = New System.Drawing.Point(176, 374)
        Me.txtBillDesc.MaxLength = 25
        Me.txtBillDesc.Name = "txtBillDesc"
        Me.txtBillDesc.Size = New System.Drawing.Size(216, 22)
        Me.txtBillDesc.TabIndex = 12
        '
        'txtAmountCash
        '
        Me.txtAmountCash.BackColor = System.Drawing.Color.White
        Me.txtAmountCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountCash.Location = New System.Drawing.Point(467, 316)
        Me.txtAmountCash.MaxLength = 10
        Me.txtAmountCash.Name = "txtAmountCash"
        Me.txtAmountCash.Size = New System.Drawing.Size(143, 22)
        Me.txtAmountCash.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(330, 319)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 16)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Amount From Locker"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(515, 454)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 28)
        Me.cmdExit.TabIndex = 15
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(414, 454)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 28)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'lblAutoPosted
        '
        Me.lblAutoPosted.AutoSize = True
        Me.lblAutoPosted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoPosted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblAutoPosted.Location = New System.Drawing.Point(255, 492)
        Me.lblAutoPosted.Name = "lblAutoPosted"
        Me.lblAutoPosted.Size = New System.Drawing.Size(76, 13)
        Me.lblAutoPosted.TabIndex = 97
        Me.lblAutoPosted.Text = "Auto Posted"
        '
        'grpTransMode
        '
        Me.grpTransMode.Controls.Add(Me.cmbFavorof)
        Me.grpTransMode.Controls.Add(Me.Label22)
        Me.grpTransMode.Controls.Add(Me.cmbBankName)
        Me.grpTransMode.Controls.Add(Me.dtDated)
        Me.grpTransMode.Controls.Add(Me.txtCheqNo)
        Me.grpTransMode.Controls.Add(Me.lblCheqNo)
        Me.grpTransMode.Controls.Add(Me.lblBank)
        Me.grpTransMode.Controls.Add(Me.lblDated)
        Me.grpTransMode.Controls.Add(Me.rdbDD)
        Me.grpTransMode.Controls.Add(Me.rdbCash)
        Me.grpTransMode.Controls.Add(Me.rdbCheque)
        Me.grpTransMode.ForeColor = System.Drawing.Color.Navy
        Me.grpTransMode.Location = New System.Drawing.Point(337, 128)
        Me.grpTransMode.Name = "grpTransMode"
        Me.grpTransMode.Size = New System.Drawing.Size(273, 106)
        Me.grpTransMode.TabIndex = 98
        Me.grpTransMode.TabStop = False
        Me.grpTransMode.Text = "Trans. Mode"
        '
        'cmbFavorof
        '
        Me.cmbFavorof.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbFavorof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFavorof.FormattingEnabled = True
        Me.cmbFavorof.ItemHeight = 13
        Me.cmbFavorof.Location = New System.Drawing.Point(52, 83)
        Me.cmbFavorof.MaxLength = 30
        Me.cmbFavorof.Name = "cmbFavorof"
        Me.cmbFavorof.Size = New System.Drawing.Size(215, 21)
        Me.cmbFavorof.TabIndex = 52
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(6, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "Favor of"
        '
        'cmbBankName
        '
        Me.cmbBankName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankName.FormattingEnabled = True
        Me.cmbBankName.ItemHeight = 13
        Me.cmbBankName.Location = New System.Drawing.Point(44, 60)
        Me.cmbBankName.MaxLength = 30
        Me.cmbBankName.Name = "cmbBankName"
        Me.cmbBankName.Size = New System.Drawing.Size(223, 21)
        Me.cmbBankName.TabIndex = 48
        '
        'dtDated
        '
        Me.dtDated.CalendarMonthBackground = System.Drawing.Color.LavenderBlush
        Me.dtDated.CalendarTitleForeColor = System.Drawing.Color.LavenderBlush
        Me.dtDated.CustomFormat = "dd-MMM-yyyy"
        Me.dtDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDated.Location = New System.Drawing.Point(6, 37)
        Me.dtDated.Name = "dtDated"
        Me.dtDated.Size = New System.Drawing.Size(90, 20)
        Me.dtDated.TabIndex = 47
        '
        'txtCheqNo
        '
        Me.txtCheqNo.Location = New System.Drawing.Point(102, 38)
        Me.txtCheqNo.MaxLength = 30
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.txtCheqNo.Size = New System.Drawing.Size(165, 20)
        Me.txtCheqNo.TabIndex = 45
        '
        'lblCheqNo
        '
        Me.lblCheqNo.AutoSize = True
        Me.lblCheqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheqNo.ForeColor = System.Drawing.Color.Navy
        Me.lblCheqNo.Location = New System.Drawing.Point(102, 25)
        Me.lblCheqNo.Name = "lblCheqNo"
        Me.lblCheqNo.Size = New System.Drawing.Size(70, 13)
        Me.lblCheqNo.TabIndex = 44
        Me.lblCheqNo.Text = "Cheq/DD No"
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBank.ForeColor = System.Drawing.Color.Navy
        Me.lblBank.Location = New System.Drawing.Point(6, 62)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(32, 13)
        Me.lblBank.TabIndex = 43
        Me.lblBank.Text = "Bank"
        '
        'lblDated
        '
        Me.lblDated.AutoSize = True
        Me.lblDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDated.ForeColor = System.Drawing.Color.Navy
        Me.lblDated.Location = New System.Drawing.Point(6, 23)
        Me.lblDated.Name = "lblDated"
        Me.lblDated.Size = New System.Drawing.Size(36, 13)
        Me.lblDated.TabIndex = 42
        Me.lblDated.Text = "Dated"
        '
        'rdbDD
        '
        Me.rdbDD.AutoSize = True
        Me.rdbDD.ForeColor = System.Drawing.Color.Navy
        Me.rdbDD.Location = New System.Drawing.Point(226, 9)
        Me.rdbDD.Name = "rdbDD"
        Me.rdbDD.Size = New System.Drawing.Size(41, 17)
        Me.rdbDD.TabIndex = 38
        Me.rdbDD.Text = "DD"
        Me.rdbDD.UseVisualStyleBackColor = True
        '
        'rdbCash
        '
        Me.rdbCash.AutoSize = True
        Me.rdbCash.Checked = True
        Me.rdbCash.ForeColor = System.Drawing.Color.Navy
        Me.rdbCash.Location = New System.Drawing.Point(77, 9)
        Me.rdbCash.Name = "rdbCash"
        Me.rdbCash.Size = New System.Drawing.Size(49, 17)
        Me.rdbCash.TabIndex = 36
        Me.rdbCash.TabStop = True
        Me.rdbCash.Text = "Cash"
        Me.rdbCash.UseVisualStyleBackColor = True
        '
        'rdbCheque
        '
        Me.rdbCheque.AutoSize = True
        Me.rdbCheque.ForeColor = System.Drawing.Color.Navy
        Me.rdbCheque.Location = New System.Drawing.Point(146, 9)
        Me.rdbCheque.Name = "rdbCheque"
        Me.rdbCheque.Size = New System.Drawing.Size(62, 17)
        Me.rdbCheque.TabIndex = 37
        Me.rdbCheque.Text = "Cheque"
        Me.rdbCheque.UseVisualStyleBackColor = True
        '
        'cmbNarration
        '
        Me.cmbNarration.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbNarration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNarration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbNarration.FormattingEnabled = True
        Me.cmbNarration.Location = New System.Drawing.Point(91, 411)
        Me.cmbNarration.MaxLength = 300
        Me.cmbNarration.Name = "cmbNarration"
        Me.cmbNarration.Size = New System.Drawing.Size(513, 24)
        Me.cmbNarration.TabIndex = 13
        '
        'frmLedgerTransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(644, 516)
        Me.Controls.Add(Me.cmbNarration)
        Me.Controls.Add(Me.grpTransMode)
        Me.Controls.Add(Me.lblAutoPosted)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtAmountCash)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBillDesc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtHeadDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLedgerSesc)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbHeadID)
        Me.Controls.Add(Me.cmbLedgerID)
        Me.Controls.Add(Me.txtAmountBank)
        Me.Controls.Add(Me.txtTransNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtVoucherDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmLedgerTransaction"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger Transaction"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpTransMode.ResumeLayout(False)
        Me.grpTransMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PP As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtUser As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTransNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmountBank As System.Windows.Forms.TextBox
    Friend WithEvents cmbLedgerID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHeadID As System.Windows.Forms.ComboBox
    Friend WithEvents rdbOut As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLedgerSesc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHeadDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBillDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtAmountCash As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblAutoPosted As System.Windows.Forms.Label
    Friend WithEvents grpTransMode As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBankName As System.Windows.Forms.ComboBox
    Friend WithEvents dtDated As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCheqNo As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents lblDated As System.Windows.Forms.Label
    Friend WithEvents rdbDD As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCash As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCheque As System.Windows.Forms.RadioButton
    Friend WithEvents cmbNarration As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFavorof As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
