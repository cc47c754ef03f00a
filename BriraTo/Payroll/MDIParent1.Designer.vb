<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TopStrip = New System.Windows.Forms.ToolStrip
        Me.TSMemberEntry = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBookEntry = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSLock = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSImageMngt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.mnSystemSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.MNDAHistorySetting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.PayRuleCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrearBillSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BonusBillSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.GPFRuleCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GPFFooterHeadsSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MNGPFInterestRateSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartmentCreation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEmployeeDesignationEntry = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEmployeeEntryForm = New System.Windows.Forms.ToolStripMenuItem
        Me.SetEmployeeUnderPayRuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnPayBandAndHRASetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIncrementInBasicPay = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.PostAmountToGPFAcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostAmountToPersonalAcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostAmountToIncomeTaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostAmountToDeductionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompositPostAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnGeneratePayBill = New System.Windows.Forms.ToolStripMenuItem
        Me.MnDeductionSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.MnDeductionDateLimitSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.MnPayBill = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.PayBillStatement = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartmentWSummary = New System.Windows.Forms.ToolStripMenuItem
        Me.PayBillSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferListOfDeductionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.PayHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceEntryOfEmployeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnNPSPreDetailsSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.MnNPSBallanceReport = New System.Windows.Forms.ToolStripMenuItem
        Me.MnGenerateArrearBill = New System.Windows.Forms.ToolStripMenuItem
        Me.mnArrearBillSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnArrearBill = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnTransferListArrearNetAmt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTransferListArrearDeduction = New System.Windows.Forms.ToolStripMenuItem
        Me.MnGenerateBonusBill = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBonusBillSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBonusBill = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnTransferListBonusNetAmt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTransferListBonusDeduction = New System.Windows.Forms.ToolStripMenuItem
        Me.ProvidentFundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChalanEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GPFRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.LoanOnGPFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecoveryOfLoanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthWisePayDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.GPFSlipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form80ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeductionSlipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnQuery = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.mnChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectionToDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutheniticationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnNPSBalanceReportAll = New System.Windows.Forms.ToolStripMenuItem
        Me.TopStrip.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'TopStrip
        '
        Me.TopStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TopStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TopStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TopStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMemberEntry, Me.ToolStripSeparator1, Me.TSBookEntry, Me.ToolStripSeparator2, Me.TSLock, Me.ToolStripSeparator4, Me.TSImageMngt, Me.ToolStripSeparator6})
        Me.TopStrip.Location = New System.Drawing.Point(0, 0)
        Me.TopStrip.Name = "TopStrip"
        Me.TopStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.TopStrip.Size = New System.Drawing.Size(917, 25)
        Me.TopStrip.TabIndex = 11
        Me.TopStrip.Text = "ToolStrip1"
        '
        'TSMemberEntry
        '
        Me.TSMemberEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMemberEntry.Image = CType(resources.GetObject("TSMemberEntry.Image"), System.Drawing.Image)
        Me.TSMemberEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMemberEntry.Name = "TSMemberEntry"
        Me.TSMemberEntry.Size = New System.Drawing.Size(23, 22)
        Me.TSMemberEntry.Text = "Employee Profile"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSBookEntry
        '
        Me.TSBookEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBookEntry.Image = CType(resources.GetObject("TSBookEntry.Image"), System.Drawing.Image)
        Me.TSBookEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBookEntry.Name = "TSBookEntry"
        Me.TSBookEntry.Size = New System.Drawing.Size(23, 22)
        Me.TSBookEntry.Text = "Detail Pay Bill Register"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSLock
        '
        Me.TSLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLock.Image = CType(resources.GetObject("TSLock.Image"), System.Drawing.Image)
        Me.TSLock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLock.Margin = New System.Windows.Forms.Padding(0)
        Me.TSLock.Name = "TSLock"
        Me.TSLock.Size = New System.Drawing.Size(23, 25)
        Me.TSLock.Text = "Lock Terminal"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSImageMngt
        '
        Me.TSImageMngt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSImageMngt.Image = CType(resources.GetObject("TSImageMngt.Image"), System.Drawing.Image)
        Me.TSImageMngt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImageMngt.Margin = New System.Windows.Forms.Padding(0)
        Me.TSImageMngt.Name = "TSImageMngt"
        Me.TSImageMngt.Size = New System.Drawing.Size(23, 25)
        Me.TSImageMngt.Text = "Image Management"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSystemSetting, Me.mnEmployee, Me.MnGeneratePayBill, Me.MnGenerateArrearBill, Me.MnGenerateBonusBill, Me.ProvidentFundToolStripMenuItem, Me.MnReports, Me.MnQuery, Me.MnUtility, Me.UserManualToolStripMenuItem, Me.MnExit})
        Me.MainMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainMenu.Location = New System.Drawing.Point(0, 25)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(917, 24)
        Me.MainMenu.TabIndex = 12
        Me.MainMenu.Text = "Main Menu"
        '
        'mnSystemSetting
        '
        Me.mnSystemSetting.BackColor = System.Drawing.Color.Transparent
        Me.mnSystemSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewUserToolStripMenuItem, Me.mnSetup, Me.MNDAHistorySetting, Me.ToolStripSeparator7, Me.PayRuleCreationToolStripMenuItem, Me.ArrearBillSettingToolStripMenuItem, Me.BonusBillSettingToolStripMenuItem, Me.ToolStripSeparator8, Me.GPFRuleCreationToolStripMenuItem, Me.GPFFooterHeadsSettingToolStripMenuItem, Me.MNGPFInterestRateSettingToolStripMenuItem})
        Me.mnSystemSetting.ForeColor = System.Drawing.Color.Navy
        Me.mnSystemSetting.Name = "mnSystemSetting"
        Me.mnSystemSetting.Size = New System.Drawing.Size(119, 20)
        Me.mnSystemSetting.Text = "System Setting"
        '
        'AddNewUserToolStripMenuItem
        '
        Me.AddNewUserToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AddNewUserToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AddNewUserToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.AddNewUserToolStripMenuItem.Name = "AddNewUserToolStripMenuItem"
        Me.AddNewUserToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.AddNewUserToolStripMenuItem.Text = "&User Manegement"
        '
        'mnSetup
        '
        Me.mnSetup.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnSetup.ForeColor = System.Drawing.Color.Navy
        Me.mnSetup.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnSetup.Name = "mnSetup"
        Me.mnSetup.ShowShortcutKeys = False
        Me.mnSetup.Size = New System.Drawing.Size(255, 22)
        Me.mnSetup.Text = "&Environment Setting"
        '
        'MNDAHistorySetting
        '
        Me.MNDAHistorySetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MNDAHistorySetting.ForeColor = System.Drawing.Color.Navy
        Me.MNDAHistorySetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MNDAHistorySetting.Name = "MNDAHistorySetting"
        Me.MNDAHistorySetting.Size = New System.Drawing.Size(255, 22)
        Me.MNDAHistorySetting.Text = "D.A. History Setting"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AutoSize = False
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(252, 3)
        '
        'PayRuleCreationToolStripMenuItem
        '
        Me.PayRuleCreationToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PayRuleCreationToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PayRuleCreationToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PayRuleCreationToolStripMenuItem.Name = "PayRuleCreationToolStripMenuItem"
        Me.PayRuleCreationToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.PayRuleCreationToolStripMenuItem.Text = "Pay &Rule Creation"
        '
        'ArrearBillSettingToolStripMenuItem
        '
        Me.ArrearBillSettingToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ArrearBillSettingToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ArrearBillSettingToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ArrearBillSettingToolStripMenuItem.Name = "ArrearBillSettingToolStripMenuItem"
        Me.ArrearBillSettingToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ArrearBillSettingToolStripMenuItem.Text = "Arrear Bill Setting"
        '
        'BonusBillSettingToolStripMenuItem
        '
        Me.BonusBillSettingToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BonusBillSettingToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BonusBillSettingToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.BonusBillSettingToolStripMenuItem.Name = "BonusBillSettingToolStripMenuItem"
        Me.BonusBillSettingToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.BonusBillSettingToolStripMenuItem.Text = "Bonus Bill Setting"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.AutoSize = False
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(252, 3)
        '
        'GPFRuleCreationToolStripMenuItem
        '
        Me.GPFRuleCreationToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GPFRuleCreationToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.GPFRuleCreationToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.GPFRuleCreationToolStripMenuItem.Name = "GPFRuleCreationToolStripMenuItem"
        Me.GPFRuleCreationToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.GPFRuleCreationToolStripMenuItem.Text = "&GPF Rule Creation"
        '
        'GPFFooterHeadsSettingToolStripMenuItem
        '
        Me.GPFFooterHeadsSettingToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GPFFooterHeadsSettingToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.GPFFooterHeadsSettingToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.GPFFooterHeadsSettingToolStripMenuItem.Name = "GPFFooterHeadsSettingToolStripMenuItem"
        Me.GPFFooterHeadsSettingToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.GPFFooterHeadsSettingToolStripMenuItem.Text = "GPF &Footer Heads Setting"
        '
        'MNGPFInterestRateSettingToolStripMenuItem
        '
        Me.MNGPFInterestRateSettingToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MNGPFInterestRateSettingToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MNGPFInterestRateSettingToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MNGPFInterestRateSettingToolStripMenuItem.Name = "MNGPFInterestRateSettingToolStripMenuItem"
        Me.MNGPFInterestRateSettingToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.MNGPFInterestRateSettingToolStripMenuItem.Text = "GPF &Interest Rate Setting"
        '
        'mnEmployee
        '
        Me.mnEmployee.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartmentCreation, Me.mnEmployeeDesignationEntry, Me.mnEmployeeEntryForm, Me.SetEmployeeUnderPayRuleToolStripMenuItem, Me.ToolStripSeparator9, Me.mnPayBandAndHRASetting, Me.mnIncrementInBasicPay, Me.ToolStripSeparator10, Me.PostAmountToGPFAcToolStripMenuItem, Me.PostAmountToPersonalAcToolStripMenuItem, Me.PostAmountToIncomeTaxToolStripMenuItem, Me.PostAmountToDeductionsToolStripMenuItem, Me.CompositPostAmountToolStripMenuItem})
        Me.mnEmployee.ForeColor = System.Drawing.Color.Navy
        Me.mnEmployee.Name = "mnEmployee"
        Me.mnEmployee.Size = New System.Drawing.Size(129, 20)
        Me.mnEmployee.Text = "&Employee Details"
        '
        'DepartmentCreation
        '
        Me.DepartmentCreation.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DepartmentCreation.ForeColor = System.Drawing.Color.Navy
        Me.DepartmentCreation.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.DepartmentCreation.Name = "DepartmentCreation"
        Me.DepartmentCreation.Size = New System.Drawing.Size(289, 22)
        Me.DepartmentCreation.Text = "Department Creation"
        '
        'mnEmployeeDesignationEntry
        '
        Me.mnEmployeeDesignationEntry.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnEmployeeDesignationEntry.ForeColor = System.Drawing.Color.Navy
        Me.mnEmployeeDesignationEntry.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnEmployeeDesignationEntry.Name = "mnEmployeeDesignationEntry"
        Me.mnEmployeeDesignationEntry.Size = New System.Drawing.Size(289, 22)
        Me.mnEmployeeDesignationEntry.Text = "Employee &Designation Creation"
        '
        'mnEmployeeEntryForm
        '
        Me.mnEmployeeEntryForm.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnEmployeeEntryForm.ForeColor = System.Drawing.Color.Navy
        Me.mnEmployeeEntryForm.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnEmployeeEntryForm.Name = "mnEmployeeEntryForm"
        Me.mnEmployeeEntryForm.Size = New System.Drawing.Size(289, 22)
        Me.mnEmployeeEntryForm.Text = "&Employee Profile"
        '
        'SetEmployeeUnderPayRuleToolStripMenuItem
        '
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.Name = "SetEmployeeUnderPayRuleToolStripMenuItem"
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.SetEmployeeUnderPayRuleToolStripMenuItem.Text = "&Set Employee Under Pay Rule"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AutoSize = False
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(286, 3)
        '
        'mnPayBandAndHRASetting
        '
        Me.mnPayBandAndHRASetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnPayBandAndHRASetting.ForeColor = System.Drawing.Color.Navy
        Me.mnPayBandAndHRASetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnPayBandAndHRASetting.Name = "mnPayBandAndHRASetting"
        Me.mnPayBandAndHRASetting.Size = New System.Drawing.Size(289, 22)
        Me.mnPayBandAndHRASetting.Text = "&Pay Band And HRA Setting"
        '
        'mnIncrementInBasicPay
        '
        Me.mnIncrementInBasicPay.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnIncrementInBasicPay.ForeColor = System.Drawing.Color.Navy
        Me.mnIncrementInBasicPay.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnIncrementInBasicPay.Name = "mnIncrementInBasicPay"
        Me.mnIncrementInBasicPay.Size = New System.Drawing.Size(289, 22)
        Me.mnIncrementInBasicPay.Text = "&Increment In Basic Pay"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.AutoSize = False
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(286, 3)
        '
        'PostAmountToGPFAcToolStripMenuItem
        '
        Me.PostAmountToGPFAcToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PostAmountToGPFAcToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PostAmountToGPFAcToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PostAmountToGPFAcToolStripMenuItem.Name = "PostAmountToGPFAcToolStripMenuItem"
        Me.PostAmountToGPFAcToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.PostAmountToGPFAcToolStripMenuItem.Text = "Post Amount To GPF /Ac"
        '
        'PostAmountToPersonalAcToolStripMenuItem
        '
        Me.PostAmountToPersonalAcToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PostAmountToPersonalAcToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PostAmountToPersonalAcToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PostAmountToPersonalAcToolStripMenuItem.Name = "PostAmountToPersonalAcToolStripMenuItem"
        Me.PostAmountToPersonalAcToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.PostAmountToPersonalAcToolStripMenuItem.Text = "Post Amount To Personal A/c"
        '
        'PostAmountToIncomeTaxToolStripMenuItem
        '
        Me.PostAmountToIncomeTaxToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PostAmountToIncomeTaxToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PostAmountToIncomeTaxToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PostAmountToIncomeTaxToolStripMenuItem.Name = "PostAmountToIncomeTaxToolStripMenuItem"
        Me.PostAmountToIncomeTaxToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.PostAmountToIncomeTaxToolStripMenuItem.Text = "Post Amount To Income Tax"
        '
        'PostAmountToDeductionsToolStripMenuItem
        '
        Me.PostAmountToDeductionsToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PostAmountToDeductionsToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PostAmountToDeductionsToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PostAmountToDeductionsToolStripMenuItem.Name = "PostAmountToDeductionsToolStripMenuItem"
        Me.PostAmountToDeductionsToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.PostAmountToDeductionsToolStripMenuItem.Text = "Post Amount To Deductions"
        '
        'CompositPostAmountToolStripMenuItem
        '
        Me.CompositPostAmountToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CompositPostAmountToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.CompositPostAmountToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.CompositPostAmountToolStripMenuItem.Name = "CompositPostAmountToolStripMenuItem"
        Me.CompositPostAmountToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.CompositPostAmountToolStripMenuItem.Text = "Composit Post Amount"
        '
        'MnGeneratePayBill
        '
        Me.MnGeneratePayBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnDeductionSetting, Me.MnDeductionDateLimitSetting, Me.MnPayBill, Me.ToolStripSeparator5, Me.PayBillStatement, Me.DepartmentWSummary, Me.PayBillSummaryToolStripMenuItem, Me.TransferListToolStripMenuItem, Me.TransferListOfDeductionsToolStripMenuItem, Me.ToolStripSeparator13, Me.PayHistoryToolStripMenuItem, Me.AttendanceEntryOfEmployeeToolStripMenuItem, Me.mnNPSPreDetailsSetting, Me.MnNPSBallanceReport, Me.mnNPSBalanceReportAll})
        Me.MnGeneratePayBill.ForeColor = System.Drawing.Color.Navy
        Me.MnGeneratePayBill.Name = "MnGeneratePayBill"
        Me.MnGeneratePayBill.Size = New System.Drawing.Size(65, 20)
        Me.MnGeneratePayBill.Text = "Pay Bill"
        '
        'MnDeductionSetting
        '
        Me.MnDeductionSetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnDeductionSetting.ForeColor = System.Drawing.Color.Navy
        Me.MnDeductionSetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MnDeductionSetting.Name = "MnDeductionSetting"
        Me.MnDeductionSetting.Size = New System.Drawing.Size(287, 22)
        Me.MnDeductionSetting.Text = "&Deduction Setting"
        '
        'MnDeductionDateLimitSetting
        '
        Me.MnDeductionDateLimitSetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnDeductionDateLimitSetting.ForeColor = System.Drawing.Color.Navy
        Me.MnDeductionDateLimitSetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MnDeductionDateLimitSetting.Name = "MnDeductionDateLimitSetting"
        Me.MnDeductionDateLimitSetting.Size = New System.Drawing.Size(287, 22)
        Me.MnDeductionDateLimitSetting.Text = "Deduction Date Limit Setting"
        '
        'MnPayBill
        '
        Me.MnPayBill.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnPayBill.ForeColor = System.Drawing.Color.Navy
        Me.MnPayBill.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MnPayBill.Name = "MnPayBill"
        Me.MnPayBill.Size = New System.Drawing.Size(287, 22)
        Me.MnPayBill.Text = "&Pay Bill"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(284, 3)
        '
        'PayBillStatement
        '
        Me.PayBillStatement.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PayBillStatement.ForeColor = System.Drawing.Color.Navy
        Me.PayBillStatement.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PayBillStatement.Name = "PayBillStatement"
        Me.PayBillStatement.Size = New System.Drawing.Size(287, 22)
        Me.PayBillStatement.Text = "Salary Statement"
        '
        'DepartmentWSummary
        '
        Me.DepartmentWSummary.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DepartmentWSummary.ForeColor = System.Drawing.Color.Navy
        Me.DepartmentWSummary.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.DepartmentWSummary.Name = "DepartmentWSummary"
        Me.DepartmentWSummary.Size = New System.Drawing.Size(287, 22)
        Me.DepartmentWSummary.Text = "Department Wise Summary"
        '
        'PayBillSummaryToolStripMenuItem
        '
        Me.PayBillSummaryToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PayBillSummaryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PayBillSummaryToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PayBillSummaryToolStripMenuItem.Name = "PayBillSummaryToolStripMenuItem"
        Me.PayBillSummaryToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.PayBillSummaryToolStripMenuItem.Text = "Pay Bill Summary(Biil Wise)"
        '
        'TransferListToolStripMenuItem
        '
        Me.TransferListToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TransferListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.TransferListToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.TransferListToolStripMenuItem.Name = "TransferListToolStripMenuItem"
        Me.TransferListToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.TransferListToolStripMenuItem.Text = "Transfer List of Net Amount"
        '
        'TransferListOfDeductionsToolStripMenuItem
        '
        Me.TransferListOfDeductionsToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TransferListOfDeductionsToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.TransferListOfDeductionsToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.TransferListOfDeductionsToolStripMenuItem.Name = "TransferListOfDeductionsToolStripMenuItem"
        Me.TransferListOfDeductionsToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.TransferListOfDeductionsToolStripMenuItem.Text = "Transfer List of Deductions"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(284, 6)
        '
        'PayHistoryToolStripMenuItem
        '
        Me.PayHistoryToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PayHistoryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PayHistoryToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.PayHistoryToolStripMenuItem.Name = "PayHistoryToolStripMenuItem"
        Me.PayHistoryToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.PayHistoryToolStripMenuItem.Text = "Pay History of Employee"
        '
        'AttendanceEntryOfEmployeeToolStripMenuItem
        '
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.Name = "AttendanceEntryOfEmployeeToolStripMenuItem"
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AttendanceEntryOfEmployeeToolStripMenuItem.Text = "Attendance Entry of Employee"
        '
        'mnNPSPreDetailsSetting
        '
        Me.mnNPSPreDetailsSetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnNPSPreDetailsSetting.ForeColor = System.Drawing.Color.Navy
        Me.mnNPSPreDetailsSetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnNPSPreDetailsSetting.Name = "mnNPSPreDetailsSetting"
        Me.mnNPSPreDetailsSetting.Size = New System.Drawing.Size(287, 22)
        Me.mnNPSPreDetailsSetting.Text = "NPS Pre Details Setting"
        '
        'MnNPSBallanceReport
        '
        Me.MnNPSBallanceReport.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnNPSBallanceReport.ForeColor = System.Drawing.Color.Navy
        Me.MnNPSBallanceReport.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MnNPSBallanceReport.Name = "MnNPSBallanceReport"
        Me.MnNPSBallanceReport.Size = New System.Drawing.Size(287, 22)
        Me.MnNPSBallanceReport.Text = "NPS Balance Report"
        '
        'MnGenerateArrearBill
        '
        Me.MnGenerateArrearBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnArrearBillSetting, Me.mnArrearBill, Me.ToolStripSeparator12, Me.mnTransferListArrearNetAmt, Me.mnTransferListArrearDeduction})
        Me.MnGenerateArrearBill.ForeColor = System.Drawing.Color.Navy
        Me.MnGenerateArrearBill.Name = "MnGenerateArrearBill"
        Me.MnGenerateArrearBill.Size = New System.Drawing.Size(64, 20)
        Me.MnGenerateArrearBill.Text = "Arrear"
        '
        'mnArrearBillSetting
        '
        Me.mnArrearBillSetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnArrearBillSetting.ForeColor = System.Drawing.Color.Navy
        Me.mnArrearBillSetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnArrearBillSetting.Name = "mnArrearBillSetting"
        Me.mnArrearBillSetting.Size = New System.Drawing.Size(269, 22)
        Me.mnArrearBillSetting.Text = "Arrear Bill Setting"
        '
        'mnArrearBill
        '
        Me.mnArrearBill.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnArrearBill.ForeColor = System.Drawing.Color.Navy
        Me.mnArrearBill.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnArrearBill.Name = "mnArrearBill"
        Me.mnArrearBill.Size = New System.Drawing.Size(269, 22)
        Me.mnArrearBill.Text = "Arrear Bill"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(266, 6)
        '
        'mnTransferListArrearNetAmt
        '
        Me.mnTransferListArrearNetAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnTransferListArrearNetAmt.ForeColor = System.Drawing.Color.Navy
        Me.mnTransferListArrearNetAmt.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnTransferListArrearNetAmt.Name = "mnTransferListArrearNetAmt"
        Me.mnTransferListArrearNetAmt.Size = New System.Drawing.Size(269, 22)
        Me.mnTransferListArrearNetAmt.Text = "Transfer List of Net Amount"
        '
        'mnTransferListArrearDeduction
        '
        Me.mnTransferListArrearDeduction.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnTransferListArrearDeduction.ForeColor = System.Drawing.Color.Navy
        Me.mnTransferListArrearDeduction.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnTransferListArrearDeduction.Name = "mnTransferListArrearDeduction"
        Me.mnTransferListArrearDeduction.Size = New System.Drawing.Size(269, 22)
        Me.mnTransferListArrearDeduction.Text = "Transfer List of Deductions"
        '
        'MnGenerateBonusBill
        '
        Me.MnGenerateBonusBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBonusBillSetting, Me.mnBonusBill, Me.ToolStripSeparator14, Me.mnTransferListBonusNetAmt, Me.mnTransferListBonusDeduction})
        Me.MnGenerateBonusBill.ForeColor = System.Drawing.Color.Navy
        Me.MnGenerateBonusBill.Name = "MnGenerateBonusBill"
        Me.MnGenerateBonusBill.Size = New System.Drawing.Size(59, 20)
        Me.MnGenerateBonusBill.Text = "Bonus"
        '
        'mnBonusBillSetting
        '
        Me.mnBonusBillSetting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnBonusBillSetting.ForeColor = System.Drawing.Color.Navy
        Me.mnBonusBillSetting.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnBonusBillSetting.Name = "mnBonusBillSetting"
        Me.mnBonusBillSetting.Size = New System.Drawing.Size(269, 22)
        Me.mnBonusBillSetting.Text = "Bonus Bill Setting"
        '
        'mnBonusBill
        '
        Me.mnBonusBill.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnBonusBill.ForeColor = System.Drawing.Color.Navy
        Me.mnBonusBill.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnBonusBill.Name = "mnBonusBill"
        Me.mnBonusBill.Size = New System.Drawing.Size(269, 22)
        Me.mnBonusBill.Text = "Bonus Bill"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(266, 6)
        '
        'mnTransferListBonusNetAmt
        '
        Me.mnTransferListBonusNetAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnTransferListBonusNetAmt.ForeColor = System.Drawing.Color.Navy
        Me.mnTransferListBonusNetAmt.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnTransferListBonusNetAmt.Name = "mnTransferListBonusNetAmt"
        Me.mnTransferListBonusNetAmt.Size = New System.Drawing.Size(269, 22)
        Me.mnTransferListBonusNetAmt.Text = "Transfer List of Net Amount"
        '
        'mnTransferListBonusDeduction
        '
        Me.mnTransferListBonusDeduction.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnTransferListBonusDeduction.ForeColor = System.Drawing.Color.Navy
        Me.mnTransferListBonusDeduction.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnTransferListBonusDeduction.Name = "mnTransferListBonusDeduction"
        Me.mnTransferListBonusDeduction.Size = New System.Drawing.Size(269, 22)
        Me.mnTransferListBonusDeduction.Text = "Transfer List of Deductions"
        '
        'ProvidentFundToolStripMenuItem
        '
        Me.ProvidentFundToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChalanEntryToolStripMenuItem, Me.GPFRegisterToolStripMenuItem, Me.ToolStripSeparator11, Me.LoanOnGPFToolStripMenuItem, Me.RecoveryOfLoanToolStripMenuItem})
        Me.ProvidentFundToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ProvidentFundToolStripMenuItem.Name = "ProvidentFundToolStripMenuItem"
        Me.ProvidentFundToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.ProvidentFundToolStripMenuItem.Text = "&Provident Fund"
        '
        'ChalanEntryToolStripMenuItem
        '
        Me.ChalanEntryToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChalanEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ChalanEntryToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ChalanEntryToolStripMenuItem.Name = "ChalanEntryToolStripMenuItem"
        Me.ChalanEntryToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ChalanEntryToolStripMenuItem.Text = "Chalan Entry"
        '
        'GPFRegisterToolStripMenuItem
        '
        Me.GPFRegisterToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GPFRegisterToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.GPFRegisterToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.GPFRegisterToolStripMenuItem.Name = "GPFRegisterToolStripMenuItem"
        Me.GPFRegisterToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.GPFRegisterToolStripMenuItem.Text = "&G. P. F. Details"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.AutoSize = False
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(200, 3)
        '
        'LoanOnGPFToolStripMenuItem
        '
        Me.LoanOnGPFToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LoanOnGPFToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LoanOnGPFToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.LoanOnGPFToolStripMenuItem.Name = "LoanOnGPFToolStripMenuItem"
        Me.LoanOnGPFToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.LoanOnGPFToolStripMenuItem.Text = "&Loan On G. P. F."
        '
        'RecoveryOfLoanToolStripMenuItem
        '
        Me.RecoveryOfLoanToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RecoveryOfLoanToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RecoveryOfLoanToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.RecoveryOfLoanToolStripMenuItem.Name = "RecoveryOfLoanToolStripMenuItem"
        Me.RecoveryOfLoanToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.RecoveryOfLoanToolStripMenuItem.Text = "&Recovery of Loan"
        '
        'MnReports
        '
        Me.MnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.MonthWisePayDetailsToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ToolStripSeparator3, Me.GPFSlipToolStripMenuItem, Me.Form80ToolStripMenuItem, Me.DeductionSlipToolStripMenuItem})
        Me.MnReports.ForeColor = System.Drawing.Color.Navy
        Me.MnReports.Name = "MnReports"
        Me.MnReports.Size = New System.Drawing.Size(72, 20)
        Me.MnReports.Text = "&Reports"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem1.Text = "Detail Pay Bill Register"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem2.Text = "Month Wise Pay (Summary)"
        '
        'MonthWisePayDetailsToolStripMenuItem
        '
        Me.MonthWisePayDetailsToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MonthWisePayDetailsToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MonthWisePayDetailsToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.MonthWisePayDetailsToolStripMenuItem.Name = "MonthWisePayDetailsToolStripMenuItem"
        Me.MonthWisePayDetailsToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.MonthWisePayDetailsToolStripMenuItem.Text = "Month Wise Pay (Details)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem4.Text = "Salary Statement"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem3.Text = "Pay Slip"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(266, 6)
        '
        'GPFSlipToolStripMenuItem
        '
        Me.GPFSlipToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GPFSlipToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.GPFSlipToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.GPFSlipToolStripMenuItem.Name = "GPFSlipToolStripMenuItem"
        Me.GPFSlipToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.GPFSlipToolStripMenuItem.Text = "G. P. F. Slip"
        '
        'Form80ToolStripMenuItem
        '
        Me.Form80ToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Form80ToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.Form80ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.Form80ToolStripMenuItem.Name = "Form80ToolStripMenuItem"
        Me.Form80ToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.Form80ToolStripMenuItem.Text = "Form-80"
        '
        'DeductionSlipToolStripMenuItem
        '
        Me.DeductionSlipToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DeductionSlipToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.DeductionSlipToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.DeductionSlipToolStripMenuItem.Name = "DeductionSlipToolStripMenuItem"
        Me.DeductionSlipToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.DeductionSlipToolStripMenuItem.Text = "Deduction Slip"
        '
        'MnQuery
        '
        Me.MnQuery.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeListToolStripMenuItem})
        Me.MnQuery.ForeColor = System.Drawing.Color.Navy
        Me.MnQuery.Name = "MnQuery"
        Me.MnQuery.Size = New System.Drawing.Size(69, 20)
        Me.MnQuery.Text = "&Queries"
        '
        'EmployeeListToolStripMenuItem
        '
        Me.EmployeeListToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.EmployeeListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.EmployeeListToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.EmployeeListToolStripMenuItem.Name = "EmployeeListToolStripMenuItem"
        Me.EmployeeListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.EmployeeListToolStripMenuItem.Text = "Employee List"
        '
        'MnUtility
        '
        Me.MnUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnChangePassword, Me.BackupDatabaseToolStripMenuItem, Me.RestoreDatabaseToolStripMenuItem, Me.ConnectionToDatabaseToolStripMenuItem, Me.AutheniticationToolStripMenuItem, Me.ImageManagementToolStripMenuItem})
        Me.MnUtility.ForeColor = System.Drawing.Color.Navy
        Me.MnUtility.Name = "MnUtility"
        Me.MnUtility.Size = New System.Drawing.Size(57, 20)
        Me.MnUtility.Text = "&Utility"
        '
        'mnChangePassword
        '
        Me.mnChangePassword.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnChangePassword.ForeColor = System.Drawing.Color.Navy
        Me.mnChangePassword.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnChangePassword.Name = "mnChangePassword"
        Me.mnChangePassword.Size = New System.Drawing.Size(294, 22)
        Me.mnChangePassword.Text = "&Change Password"
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackupDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BackupDatabaseToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "&Backup Database"
        '
        'RestoreDatabaseToolStripMenuItem
        '
        Me.RestoreDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RestoreDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RestoreDatabaseToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.RestoreDatabaseToolStripMenuItem.Name = "RestoreDatabaseToolStripMenuItem"
        Me.RestoreDatabaseToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.RestoreDatabaseToolStripMenuItem.Text = "&Restore Database"
        '
        'ConnectionToDatabaseToolStripMenuItem
        '
        Me.ConnectionToDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ConnectionToDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ConnectionToDatabaseToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ConnectionToDatabaseToolStripMenuItem.Name = "ConnectionToDatabaseToolStripMenuItem"
        Me.ConnectionToDatabaseToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ConnectionToDatabaseToolStripMenuItem.Text = "Connection To Database &Server"
        '
        'AutheniticationToolStripMenuItem
        '
        Me.AutheniticationToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AutheniticationToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AutheniticationToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.AutheniticationToolStripMenuItem.Name = "AutheniticationToolStripMenuItem"
        Me.AutheniticationToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.AutheniticationToolStripMenuItem.Text = "&Authenitication"
        '
        'ImageManagementToolStripMenuItem
        '
        Me.ImageManagementToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ImageManagementToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ImageManagementToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.ImageManagementToolStripMenuItem.Name = "ImageManagementToolStripMenuItem"
        Me.ImageManagementToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ImageManagementToolStripMenuItem.Text = "Image Management"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpFileToolStripMenuItem, Me.AboutProductToolStripMenuItem})
        Me.UserManualToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.UserManualToolStripMenuItem.Text = "User Ma&nual"
        '
        'HelpFileToolStripMenuItem
        '
        Me.HelpFileToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.HelpFileToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.HelpFileToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.HelpFileToolStripMenuItem.Name = "HelpFileToolStripMenuItem"
        Me.HelpFileToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.HelpFileToolStripMenuItem.Text = "Help File"
        '
        'AboutProductToolStripMenuItem
        '
        Me.AboutProductToolStripMenuItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AboutProductToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AboutProductToolStripMenuItem.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.AboutProductToolStripMenuItem.Name = "AboutProductToolStripMenuItem"
        Me.AboutProductToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AboutProductToolStripMenuItem.Text = "About Product"
        '
        'MnExit
        '
        Me.MnExit.ForeColor = System.Drawing.Color.Navy
        Me.MnExit.Name = "MnExit"
        Me.MnExit.Size = New System.Drawing.Size(43, 20)
        Me.MnExit.Text = "E&xit"
        '
        'mnNPSBalanceReportAll
        '
        Me.mnNPSBalanceReportAll.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnNPSBalanceReportAll.ForeColor = System.Drawing.Color.Navy
        Me.mnNPSBalanceReportAll.Margin = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.mnNPSBalanceReportAll.Name = "mnNPSBalanceReportAll"
        Me.mnNPSBalanceReportAll.Size = New System.Drawing.Size(287, 22)
        Me.mnNPSBalanceReportAll.Text = "NPS Balance Report All"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(917, 356)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.TopStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MDIParent1"
        Me.Text = "CollegePayroll"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TopStrip.ResumeLayout(False)
        Me.TopStrip.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TopStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSMemberEntry As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBookEntry As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSLock As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSImageMngt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSystemSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PayRuleCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPFRuleCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPFFooterHeadsSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNGPFInterestRateSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEmployeeDesignationEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEmployeeEntryForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetEmployeeUnderPayRuleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnGeneratePayBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnDeductionSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnPayBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvidentFundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPFRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoanOnGPFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecoveryOfLoanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutheniticationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPayBandAndHRASetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIncrementInBasicPay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrearBillSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAmountToGPFAcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAmountToPersonalAcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BonusBillSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GPFSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form80ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeductionSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutProductToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAmountToIncomeTaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthWisePayDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PayBillSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChalanEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TransferListOfDeductionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PayHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendanceEntryOfEmployeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnGenerateArrearBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnGenerateBonusBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnArrearBillSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnArrearBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBonusBillSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBonusBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnTransferListArrearNetAmt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransferListArrearDeduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransferListBonusNetAmt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransferListBonusDeduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAmountToDeductionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNDAHistorySetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PayBillStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepartmentCreation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepartmentWSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnDeductionDateLimitSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompositPostAmountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnNPSPreDetailsSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnNPSBallanceReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnNPSBalanceReportAll As System.Windows.Forms.ToolStripMenuItem
End Class
