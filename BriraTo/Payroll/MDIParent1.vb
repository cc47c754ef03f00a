''' <summary>
''' Main MDI window of the payroll program. On load it shows frmMenu, and it pushes that form behind
''' whichever child window becomes active. Each menu or toolbar click opens a form, either through
''' the form's default instance or through a ModuleLinkLibrary helper. BlockUnauthorisedServices
''' disables items for any user other than ADMIN, passing a numeric code and the shared
''' G__CURRENT_UID to CheckAuthentication for each gated item. A disabled ToolStripItem raises no
''' Click when the user clicks it, so that method is what keeps the matching handlers below from
''' running. Several codes gate two items each, and several forms can be reached from two different
''' entries.
''' </summary>
Public Class MDIParent1

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The menu form is opened with Show rather than ShowDialog, so the parent window and its
        ' menus stay usable alongside it from the moment the parent loads.
        Call frmMenu.Show()

    End Sub

    Private Sub MDIParent1_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate

        ' This event fires each time a different MDI child becomes active. Sending frmMenu to the
        ' back on every activation keeps it from covering the window the user just switched to or
        ' opened.
        Call frmMenu.SendToBack()

    End Sub
    '////////////////////////////////////////////////////////////////////
    Public Sub BlockUnauthorisedServices()
        ' ADMIN bypasses every check below, so for that user all items keep whatever Enabled state
        ' they already had. Trim removes surrounding spaces from the stored user id before the
        ' comparison. The method only ever sets Enabled to False, never back to True, so an item
        ' disabled here stays disabled unless other code turns it back on.
        If Trim(G__CURRENT_UID) <> "ADMIN" Then
            ' User creation and the authentication settings screen are refused to every non-ADMIN
            ' user outright, with no per-code check.
            AddNewUserToolStripMenuItem.Enabled = False
            AutheniticationToolStripMenuItem.Enabled = False

            ' Each check passes a fixed numeric code and the current user id to
            ' CheckAuthentication. The item is disabled when the result is False and left alone
            ' otherwise. A new gated entry needs one more line of this form with its code.
            If CheckAuthentication(460, G__CURRENT_UID) = False Then mnSetup.Enabled = False
            If CheckAuthentication(500, G__CURRENT_UID) = False Then BackupDatabaseToolStripMenuItem.Enabled = False
            If CheckAuthentication(510, G__CURRENT_UID) = False Then RestoreDatabaseToolStripMenuItem.Enabled = False
            If CheckAuthentication(520, G__CURRENT_UID) = False Then ConnectionToDatabaseToolStripMenuItem.Enabled = False

            ' Code 130 is checked twice, once for the menu entry and once for the toolbar button
            ' TSImageMngt, because both open frmImageManagement. If the code changes on only one
            ' of these lines, the form stays reachable through the other entry.
            If CheckAuthentication(130, G__CURRENT_UID) = False Then ImageManagementToolStripMenuItem.Enabled = False
            If CheckAuthentication(130, G__CURRENT_UID) = False Then TSImageMngt.Enabled = False

            If CheckAuthentication(600, G__CURRENT_UID) = False Then PayRuleCreationToolStripMenuItem.Enabled = False

            ' Codes 610 and 620 each cover two menu entries that call the same settings helper
            ' with the same argument. Each code therefore disables both routes together in one
            ' block.
            If CheckAuthentication(610, G__CURRENT_UID) = False Then
                ArrearBillSettingToolStripMenuItem.Enabled = False
                mnArrearBillSetting.Enabled = False
            End If
            If CheckAuthentication(620, G__CURRENT_UID) = False Then
                BonusBillSettingToolStripMenuItem.Enabled = False
                mnBonusBillSetting.Enabled = False
            End If

            ' Code 700 is checked separately for GPF rule creation and for GPF footer head
            ' setting, while 710 covers the interest rate setting alone.
            If CheckAuthentication(700, G__CURRENT_UID) = False Then GPFRuleCreationToolStripMenuItem.Enabled = False
            If CheckAuthentication(700, G__CURRENT_UID) = False Then GPFFooterHeadsSettingToolStripMenuItem.Enabled = False
            If CheckAuthentication(710, G__CURRENT_UID) = False Then MNGPFInterestRateSettingToolStripMenuItem.Enabled = False
            If CheckAuthentication(800, G__CURRENT_UID) = False Then mnEmployeeDesignationEntry.Enabled = False
            ' Employee entry is reachable from the menu and from the toolbar button TSMemberEntry,
            ' both calling ShowEmployeeEntryForm(1, 0). For that reason code 810 is checked once
            ' for each item.
            If CheckAuthentication(810, G__CURRENT_UID) = False Then mnEmployeeEntryForm.Enabled = False
            If CheckAuthentication(810, G__CURRENT_UID) = False Then TSMemberEntry.Enabled = False
            If CheckAuthentication(820, G__CURRENT_UID) = False Then SetEmployeeUnderPayRuleToolStripMenuItem.Enabled = False
            If CheckAuthentication(825, G__CURRENT_UID) = False Then mnPayBandAndHRASetting.Enabled = False

            If CheckAuthentication(830, G__CURRENT_UID) = False Then mnIncrementInBasicPay.Enabled = False
            If CheckAuthentication(900, G__CURRENT_UID) = False Then PostAmountToGPFAcToolStripMenuItem.Enabled = False
            If CheckAuthentication(910, G__CURRENT_UID) = False Then PostAmountToPersonalAcToolStripMenuItem.Enabled = False
            If CheckAuthentication(911, G__CURRENT_UID) = False Then PostAmountToIncomeTaxToolStripMenuItem.Enabled = False
            ' Code 912 disables both the single deduction posting entry and the composite posting
            ' entry in one block.
            If CheckAuthentication(912, G__CURRENT_UID) = False Then
                PostAmountToDeductionsToolStripMenuItem.Enabled = False
                CompositPostAmountToolStripMenuItem.Enabled = False

            End If
            ' Code 920 covers both deduction setting screens, the general one and the date limit
            ' one.
            If CheckAuthentication(920, G__CURRENT_UID) = False Then
                MnDeductionSetting.Enabled = False
                MnDeductionDateLimitSetting.Enabled = False
            End If
            If CheckAuthentication(930, G__CURRENT_UID) = False Then MnPayBill.Enabled = False

            If CheckAuthentication(940, G__CURRENT_UID) = False Then mnArrearBill.Enabled = False
            If CheckAuthentication(950, G__CURRENT_UID) = False Then mnBonusBill.Enabled = False

            If CheckAuthentication(960, G__CURRENT_UID) = False Then GPFRegisterToolStripMenuItem.Enabled = False
            If CheckAuthentication(961, G__CURRENT_UID) = False Then ChalanEntryToolStripMenuItem.Enabled = False
            If CheckAuthentication(1000, G__CURRENT_UID) = False Then LoanOnGPFToolStripMenuItem.Enabled = False
            If CheckAuthentication(1010, G__CURRENT_UID) = False Then RecoveryOfLoanToolStripMenuItem.Enabled = False

            ' Code 1020 covers ToolStripMenuItem1 and the toolbar button TSBookEntry, whose Click
            ' handlers both call ShowDetailPayBillRegister.
            If CheckAuthentication(1020, G__CURRENT_UID) = False Then ToolStripMenuItem1.Enabled = False
            If CheckAuthentication(1020, G__CURRENT_UID) = False Then TSBookEntry.Enabled = False
            ' As their Click handlers show, ToolStripMenuItem2, ToolStripMenuItem4 and
            ' ToolStripMenuItem3 open the month-wise pay bill report, the salary statement and the
            ' pay slip.
            If CheckAuthentication(1030, G__CURRENT_UID) = False Then ToolStripMenuItem2.Enabled = False
            If CheckAuthentication(1040, G__CURRENT_UID) = False Then ToolStripMenuItem4.Enabled = False
            If CheckAuthentication(1050, G__CURRENT_UID) = False Then ToolStripMenuItem3.Enabled = False
            If CheckAuthentication(1060, G__CURRENT_UID) = False Then GPFSlipToolStripMenuItem.Enabled = False
            If CheckAuthentication(1070, G__CURRENT_UID) = False Then Form80ToolStripMenuItem.Enabled = False
            If CheckAuthentication(1090, G__CURRENT_UID) = False Then DeductionSlipToolStripMenuItem.Enabled = False
            ' Code 1100 covers both transfer list entries. This method never touches several
            ' items: the arrear and bonus transfer lists, the NPS, department, DA history and pay
            ' bill statement entries, the employee list, pay history and attendance screens,
            ' password change and terminal lock.
            If CheckAuthentication(1100, G__CURRENT_UID) = False Then TransferListToolStripMenuItem.Enabled = False
            If CheckAuthentication(1100, G__CURRENT_UID) = False Then TransferListOfDeductionsToolStripMenuItem.Enabled = False

        End If

    End Sub
    '/////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////
    Private Sub MnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnExit.Click
        ' Shutdown is delegated to frmMenu.ExitPointFromSoftware, so the Exit menu and the menu
        ' form use one exit routine instead of the parent closing itself.
        Call frmMenu.ExitPointFromSoftware()
    End Sub

    Private Sub mnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnChangePassword.Click
        ' BlockUnauthorisedServices does not check this item, so every user can open the password
        ' change form.
        Call frmChangePassword.Show()
    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub AddNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewUserToolStripMenuItem.Click
        ' Only ADMIN can reach this, because BlockUnauthorisedServices disables the item for
        ' everyone else without a code check.
        Call ModuleLinkLibrary.ShowUserCreationForm(1)

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub mnSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnSetup.Click
        ' The setup entry is covered by code 460.
        Call ModuleLinkLibrary.ShowSetupForm(1)

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click
        ' Backup (code 500) and restore (code 510) are opened modelessly on their default
        ' instances. Clicking again while the form is open brings up that same instance rather
        ' than a second window.
        frmBackupSQLServer.Show()

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub RestoreDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreDatabaseToolStripMenuItem.Click
        frmRestoreToSQLServer.Show()

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub ManagePhotographToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmImageManagement.Show()

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub ConnectionToDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionToDatabaseToolStripMenuItem.Click
        ' ReSetConnectionString reports its outcome as a Boolean. On failure the user sees a
        ' critical message, and the handler returns before the restart notice.
        If ReSetConnectionString() = False Then
            MsgBox("Fail to make connection to the Database Server.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' On success nothing is reconnected here. The user is told to restart the program for the
        ' new connection to be used.
        MsgBox("Exit from software and restart again to get effect of new Database Connection.", MsgBoxStyle.Information)

    End Sub
    '/////////////////////////////////////////////////////////////////
    Private Sub AutheniticationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutheniticationToolStripMenuItem.Click
        ' Like user creation, this form can be opened only by ADMIN.
        Call frmServiceAuthentication.Show()

    End Sub

    Private Sub UserManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManualToolStripMenuItem.Click

    End Sub

    Private Sub ImageManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageManagementToolStripMenuItem.Click
        ' The toolbar button TSImageMngt opens the same form, and both entries are covered by code
        ' 130.
        frmImageManagement.Show()

    End Sub


    Private Sub mnEmployeeEntryForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEmployeeEntryForm.Click
        ' This is the same call as TSMemberEntry_Click, so both entries open the employee entry
        ' form in the same way, each covered by code 810.
        Call ModuleLinkLibrary.ShowEmployeeEntryForm(1, 0)
    End Sub


    Private Sub mnEmployeeDesignationEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEmployeeDesignationEntry.Click
        ' Covered by code 800.
        Call ModuleLinkLibrary.ShowEmployeeDesignationForm(1)

    End Sub


    Private Sub MnDeductionSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnDeductionSetting.Click
        ' Covered by code 920, which also covers the deduction date limit setting.
        Call ModuleLinkLibrary.ShowDeductionSettingForm(1)
    End Sub

    Private Sub MnPayBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnPayBill.Click
        ' The pay bill form is covered by code 930. Unlike most helpers here, it takes two
        ' arguments, both passed as 0.
        Call ModuleLinkLibrary.ShowPayBillForm(0, 0)
    End Sub


    Private Sub PayRuleCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayRuleCreationToolStripMenuItem.Click
        ' Covered by code 600.
        Call ModuleLinkLibrary.ShowPayRuleCreationForm(1)
    End Sub


    Private Sub SetEmployeeUnderPayRuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetEmployeeUnderPayRuleToolStripMenuItem.Click
        ' Covered by code 820.
        Call ModuleLinkLibrary.ShowEmployeesInPayRuleForm(1)
    End Sub


    Private Sub GPFRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPFRegisterToolStripMenuItem.Click
        ' The GPF register is covered by code 960.
        Call ModuleLinkLibrary.ShowGPFRegister()
    End Sub

    Private Sub LoanOnGPFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoanOnGPFToolStripMenuItem.Click
        ' The GPF loan is covered by code 1000, and its recovery by code 1010 below.
        Call ModuleLinkLibrary.ShowLoanOnGPF()
    End Sub

    Private Sub RecoveryOfLoanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecoveryOfLoanToolStripMenuItem.Click
        Call ModuleLinkLibrary.ShowLoanRecoveryOfGPF()
    End Sub


    Private Sub GPFRuleCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPFRuleCreationToolStripMenuItem.Click
        ' Rule creation and the footer head setting below are both covered by code 700.
        Call ModuleLinkLibrary.ShowGPFRuleCreationForm(1)
    End Sub

    Private Sub GPFFooterHeadsSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPFFooterHeadsSettingToolStripMenuItem.Click
        Call ModuleLinkLibrary.ShowGPFFooterHeadSettingForm(1)
    End Sub


    Private Sub mnPayBandAndHRASetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPayBandAndHRASetting.Click
        ' Covered by code 825. This helper and the increment helper below take no arguments.
        Call ModuleLinkLibrary.ShowPayBandSettingForm()
    End Sub

    Private Sub mnIncrementInBasicPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnIncrementInBasicPay.Click
        ' Covered by code 830.
        Call ModuleLinkLibrary.ShowIncrementInBasicPayForm()
    End Sub

    Private Sub ArrearBillSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrearBillSettingToolStripMenuItem.Click
        ' This is the same call as mnArrearBillSetting_Click, and code 610 disables both items
        ' together.
        Call ModuleLinkLibrary.ShowArrearBillSettingForm(1)
    End Sub

    Private Sub mnArrearBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnArrearBill.Click
        ' The arrear bill is covered by code 940.
        Call ModuleLinkLibrary.ShowArrearPayBillForm()

    End Sub

    Private Sub PostAmountToGPFAcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAmountToGPFAcToolStripMenuItem.Click
        ' Posting to the GPF account is covered by code 900, and posting to the personal account
        ' below by code 910.
        Call ModuleLinkLibrary.ShowPostAmtToGPF()
    End Sub

    Private Sub PostAmountToPersonalAcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAmountToPersonalAcToolStripMenuItem.Click
        Call ModuleLinkLibrary.ShowPostAmtToPersonal()
    End Sub

    Private Sub TSMemberEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMemberEntry.Click
        ' Toolbar counterpart of mnEmployeeEntryForm_Click, covered by code 810.
        Call ModuleLinkLibrary.ShowEmployeeEntryForm(1, 0)
    End Sub

    Private Sub TSLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLock.Click
        ' ShowDialog makes the lock form modal. It blocks input to the program's other windows,
        ' and this handler does not return until that form closes. TSLock is never disabled by
        ' BlockUnauthorisedServices, so every user can lock the terminal.
        frmTerminalLock.ShowDialog()

    End Sub

    Private Sub TSBookEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBookEntry.Click
        ' Toolbar counterpart of ToolStripMenuItem1_Click, covered by code 1020.
        Call ModuleLinkLibrary.ShowDetailPayBillRegister()

    End Sub

    Private Sub TSImageMngt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSImageMngt.Click
        ' Toolbar counterpart of ImageManagementToolStripMenuItem_Click, covered by code 130.
        Call frmImageManagement.Show()

    End Sub


    Private Sub BonusBillSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BonusBillSettingToolStripMenuItem.Click
        ' This is the same call as mnBonusBillSetting_Click, and code 620 disables both items
        ' together.
        Call ModuleLinkLibrary.ShowBonusBillSettingForm(1)
    End Sub

    Private Sub mnBonusBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnBonusBill.Click
        ' The bonus bill is covered by code 950.
        Call ModuleLinkLibrary.ShowBonusPayBillForm()

    End Sub


    Private Sub GPFInterestRateSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNGPFInterestRateSettingToolStripMenuItem.Click
        ' This handler is wired to MNGPFInterestRateSettingToolStripMenuItem through Handles,
        ' despite its shorter name. It is covered by code 710.
        Call ModuleLinkLibrary.ShowGPFInterestRateSettingForm(1)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Menu counterpart of TSBookEntry_Click, covered by code 1020.
        Call ModuleLinkLibrary.ShowDetailPayBillRegister()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Covered by code 1030.
        Call ModuleLinkLibrary.ShowPayBillMonthWiseReport()

    End Sub

    Private Sub MonthWisePayDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWisePayDetailsToolStripMenuItem.Click
        ' BlockUnauthorisedServices does not check this detail report.
        Call ModuleLinkLibrary.ShowPayBillMonthWiseDetailReport()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' The salary statement is covered by code 1040.
        Call ModuleLinkLibrary.ShowSalaryStatement()
    End Sub


    Private Sub mnArrearBillSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnArrearBillSetting.Click
        ' Second route to the arrear bill setting form, covered by code 610.
        Call ModuleLinkLibrary.ShowArrearBillSettingForm(1)
    End Sub

    Private Sub mnBonusBillSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBonusBillSetting.Click
        ' Second route to the bonus bill setting form, covered by code 620.
        Call ModuleLinkLibrary.ShowBonusBillSettingForm(1)
    End Sub


    Private Sub Form80ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Form80ToolStripMenuItem.Click
        ' Covered by code 1070.
        Call ModuleLinkLibrary.ShowForm_80()
    End Sub

    Private Sub GPFSlipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPFSlipToolStripMenuItem.Click
        ' The GPF slip is covered by code 1060.
        Call ModuleLinkLibrary.ShowGPFSlip()
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The pay slip is covered by code 1050.
        Call ModuleLinkLibrary.ShowPaySlip()
    End Sub

    Private Sub DeductionSlipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeductionSlipToolStripMenuItem.Click
        ' The deduction slip is covered by code 1090.
        Call ModuleLinkLibrary.ShowDeductionSlip()

    End Sub

    Private Sub EmployeeListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeListToolStripMenuItem.Click
        ' This query is not checked in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowEmployeeListQuery()
    End Sub

    Private Sub HelpFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFileToolStripMenuItem.Click
        ' Sends an F1 keystroke to the control that has focus. Any help shown comes from that
        ' control's or its form's own help handling, not from this menu.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Private Sub AboutProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutProductToolStripMenuItem.Click
        frmAboutProduct.Show()
    End Sub

    Private Sub PostAmountToIncomeTaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAmountToIncomeTaxToolStripMenuItem.Click
        ' Covered by code 911.
        Call ModuleLinkLibrary.ShowPostAmtToIncomeTax()

    End Sub

    Private Sub PostAmountToDeductionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAmountToDeductionsToolStripMenuItem.Click
        ' Covered by code 912, which also covers composite posting.
        Call ModuleLinkLibrary.ShowPostAmtToDeduction()

    End Sub

    Private Sub PayBillSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayBillSummaryToolStripMenuItem.Click
        ' This summary is not checked in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowPayBillSummary()

    End Sub

    Private Sub ChalanEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChalanEntryToolStripMenuItem.Click
        ' The challan entry is covered by code 961.
        Call ModuleLinkLibrary.ShowChalanEntryGPF()

    End Sub

    Private Sub TransferListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferListToolStripMenuItem.Click
        ' This entry and the deduction transfer list below are both covered by code 1100.
        Call ModuleLinkLibrary.ShowTransferList()

    End Sub

    Private Sub TransferListOfDeductionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferListOfDeductionsToolStripMenuItem.Click
        Call ModuleLinkLibrary.ShowTransferListofDeductions()

    End Sub


    Private Sub PayHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayHistoryToolStripMenuItem.Click
        ' Opened directly on the form's default instance, with no check in
        ' BlockUnauthorisedServices.
        Call frmPayHistoryOfEmployee.Show()

    End Sub

    Private Sub AttendanceEntryOfEmployeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceEntryOfEmployeeToolStripMenuItem.Click
        ' Opened directly on the form's default instance, with no check in
        ' BlockUnauthorisedServices.
        Call frmAttendanceEntry.Show()
    End Sub

    Private Sub TransferListOfNetAmountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnTransferListArrearNetAmt.Click
        ' This handler is wired to mnTransferListArrearNetAmt through Handles. Unlike the pay bill
        ' transfer lists, this arrear transfer list has no authentication check.
        Call ModuleLinkLibrary.ShowTransferListofArrearNetAmt()

    End Sub

    Private Sub mnTransferListArrearDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnTransferListArrearDeduction.Click
        ' Not covered by any code in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowTransferListofArrearDeductions()
    End Sub

    Private Sub mnTransferListBonusNetAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnTransferListBonusNetAmt.Click
        ' The bonus transfer lists are not covered by any code, unlike the bonus bill itself.
        Call ModuleLinkLibrary.ShowTransferListofBonusNetAmt()
    End Sub

    Private Sub mnTransferListBonusDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnTransferListBonusDeduction.Click
        ' Not covered by any code in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowTransferListofBonusDeductions()
    End Sub


    Private Sub MNDAHistorySetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNDAHistorySetting.Click
        ' The DA history setting is not checked in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowDAHistoryForm(1)
    End Sub

    Private Sub PayBillStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayBillStatement.Click
        ' Not checked in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowPayBillStatement()

    End Sub

    Private Sub DepartmentCreation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentCreation.Click
        ' Department creation and the department-wise summary below are not checked in
        ' BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowDepartmentForm(1)
    End Sub

    Private Sub DepartmentWSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWSummary.Click
        Call ModuleLinkLibrary.ShowDeptWiseSummary()
    End Sub

    Private Sub MnDeductionDateLimitSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnDeductionDateLimitSetting.Click
        ' Covered by code 920, together with the deduction setting.
        Call ModuleLinkLibrary.ShowDeductionDtLimit()

    End Sub

    Private Sub CompositPostAmountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompositPostAmountToolStripMenuItem.Click
        ' Covered by code 912, together with deduction posting.
        Call ModuleLinkLibrary.ShowCompositPostAmtn()
    End Sub

    Private Sub mnNPSPreDetailsSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnNPSPreDetailsSetting.Click
        ' None of the three NPS entries is checked in BlockUnauthorisedServices.
        Call ModuleLinkLibrary.ShowNPSPreDetails()
    End Sub

    Private Sub MnNPSBallanceReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnNPSBallanceReport.Click
        ' Single balance report.
        Call ModuleLinkLibrary.ShowNPSBallanceReport()
    End Sub


    Private Sub mnNPSBalanceReportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnNPSBalanceReportAll.Click
        ' Counterpart of the balance report above that calls ShowNPSBallanceReportAll instead.
        Call ModuleLinkLibrary.ShowNPSBallanceReportAll()

    End Sub
End Class
