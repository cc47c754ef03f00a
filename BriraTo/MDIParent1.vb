' Acts as the program's MDI main window. On load it shows frmMenu and links frmMenu's session
' label to a dialog, and it keeps frmMenu at the back whenever the active child changes. Each menu
' item and toolbar button opens a form in one of two ways: it calls a Show* helper from the
' imported libraries, usually with GC__ADDNEW as the first argument, or it parents a VB default
' form instance to this window and shows it. BlockUnauthorisedServices is the access layer: for
' any user other than ADMIN it disables each control whose service code CheckAuthentication
' rejects. A disabled ToolStripItem raises no Click, so disabling a control is what keeps its
' handler below from running. That method only ever sets Enabled to False, so it has to run after
' the controls exist, and it cannot restore access that an earlier call removed.
Imports DatabaseLibrary
Imports CommonLibrary
Imports ModuleLinkLibrary

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when this window first loads. frmMenu is reached through its VB default instance,
    ''' so the later references in this class (SendToBack, lblSession, ExitPointFromSoftware) all
    ''' act on the same frmMenu object while it stays open.
    ''' </summary>
    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMenu.Show()
        ' Double-clicking the session that frmMenu shows opens frmJumpToSession, which changes it.
        AddHandler frmMenu.lblSession.DoubleClick, Sub() frmJumpToSession.ShowDialog()
    End Sub

    ''' <summary>
    ''' MdiChildActivate fires whenever the active MDI child changes, including when a child closes.
    ''' Pushing frmMenu to the back each time keeps it from covering the child that has just come
    ''' forward.
    ''' </summary>
    Private Sub MDIParent1_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate

        frmMenu.SendToBack()

    End Sub

    ''' <summary>
    ''' Disables controls; nothing here enables one. A True result from CheckAuthentication leaves a
    ''' control as it already was, and a later call for another user cannot undo an earlier block.
    ''' The UID is trimmed before the comparison, so " ADMIN " with spaces is treated as the admin
    ''' and skips every check, while any other value goes through all of them.
    ''' </summary>
    Public Sub BlockUnauthorisedServices()

        ' Worked case: with G__CURRENT_UID = "CLERK", CheckAuthentication(140, "CLERK") returning
        ' False and every other code returning True, the result is that
        ' FeeReceiptFnToolStripMenuItem and TSFeeReceipt are disabled, along with the three items
        ' below that no code can keep enabled.
        If Trim(G__CURRENT_UID) <> "ADMIN" Then
            ' User creation, service authentication and layout settings are not tied to any
            ' service code. They are disabled for every non-admin user, whatever
            ' CheckAuthentication would say, so only ADMIN can manage users and their permissions.
            AddNewUserToolStripMenuItem.Enabled = False
            AutheniticationToolStripMenuItem.Enabled = False

            MNViewLayoutSetting.Enabled = False

            'ITEM-CODE:0100
            If CheckAuthentication(100, G__CURRENT_UID) = False Then
                ' Every block below follows one pattern. The code in the ITEM-CODE comment is
                ' passed to CheckAuthentication with the current UID, and a False result disables
                ' every control inside that If. One code can gate several controls at once.
                StudentCategoryToolStripMenuItem.Enabled = False
            End If

            'ITEM-CODE:0110
            If CheckAuthentication(110, G__CURRENT_UID) = False Then
                AdmissionFormToolStripMenuItem.Enabled = False
                ' TSStudentProfile is the toolbar button for the same form as
                ' AdmissionFormToolStripMenuItem, since both call ShowAdmissionForm(GC__ADDNEW, 0).
                ' Disabling only the menu item would leave the form reachable from the toolbar.
                TSStudentProfile.Enabled = False

            End If

            'ITEM-CODE:0120
            If CheckAuthentication(120, G__CURRENT_UID) = False Then
                ' Upgradation (120) and course change (122) have separate codes, so a user can be
                ' granted one without the other.
                UpgradationFormToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0122
            If CheckAuthentication(122, G__CURRENT_UID) = False Then
                ChangeCourseOfStudentToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0130
            If CheckAuthentication(130, G__CURRENT_UID) = False Then
                ' Code 130 covers all three routes into frmImageManagement from this window
                ' (ImageManagementToolStripMenuItem, ManagePhotographToolStripMenuItem and the
                ' TSImageMngt button) and also the photograph uploader. Denying it therefore
                ' blocks every shown path to that form.
                ImageManagementToolStripMenuItem.Enabled = False
                PhotographUploaderToolStripMenuItem.Enabled = False
                ManagePhotographToolStripMenuItem.Enabled = False

                TSImageMngt.Enabled = False
            End If

            'ITEM-CODE:0140
            If CheckAuthentication(140, G__CURRENT_UID) = False Then
                FeeReceiptFnToolStripMenuItem.Enabled = False
                ' TSFeeReceipt and FeeReceiptFnToolStripMenuItem both call
                ' ShowFeeReceipt(GC__ADDNEW, 0, 0), so they must be disabled under the same code.
                TSFeeReceipt.Enabled = False

            End If

            'ITEM-CODE:0150
            If CheckAuthentication(150, G__CURRENT_UID) = False Then
                FeeReceiptGeneralToolStripMenuItem.Enabled = False
                ' Same pairing as code 140: the toolbar button and the menu item both call
                ' ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0).
                TSFeeReceiptGen.Enabled = False

            End If

            'ITEM-CODE:0160
            If CheckAuthentication(160, G__CURRENT_UID) = False Then
                ' The refund voucher has no toolbar twin in this class, so this one item is all
                ' that code 160 disables.
                RefundVoucherToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0200
            If CheckAuthentication(200, G__CURRENT_UID) = False Then
                ' Code 200 pairs the cash-by-fee-receipt report with the detailed fee register.
                ' The other cash-transaction and collection-summary reports handled further down
                ' are not disabled by any check in this method.
                CashTransactionByFeeReceiptToolStripMenuItem.Enabled = False
                DetailsFeeRegisterToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0210
            If CheckAuthentication(210, G__CURRENT_UID) = False Then
                StudentsFeeDetailsToolStripMenuItem.Enabled = False
                StudentsLedgerToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0220
            If CheckAuthentication(220, G__CURRENT_UID) = False Then
                ' Head-wise collection by fee receipt has its own code (220). The receipt-voucher
                ' head-wise collection item is not disabled by any check in this method.
                CollectionByFeeReceiptHeadWiseToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0300
            If CheckAuthentication(300, G__CURRENT_UID) = False Then
                StudentListToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0310
            If CheckAuthentication(310, G__CURRENT_UID) = False Then
                ' Both items under code 310 open frmFeeStructure, and
                ' ConcessionListToolStripMenuItem under code 320 opens the same form. Denying only
                ' one of these codes therefore leaves frmFeeStructure reachable through the other.
                FeeStructureToolStripMenuItem.Enabled = False
                ChargesOnSubjectToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0320
            If CheckAuthentication(320, G__CURRENT_UID) = False Then
                ConcessionListToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0322
            If CheckAuthentication(322, G__CURRENT_UID) = False Then
                DefaulterListToolStripMenuItem.Enabled = False

            End If


            'ITEM-CODE:0330
            If CheckAuthentication(330, G__CURRENT_UID) = False Then
                IdentificationCardsToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0400
            If CheckAuthentication(400, G__CURRENT_UID) = False Then
                ' Code 400 gates session creation only. Changing the current session through
                ' frmMenu's label and frmJumpToSession is not checked here.
                SessionToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0410
            If CheckAuthentication(410, G__CURRENT_UID) = False Then
                ' Code 410 gates the whole course-setup chain together: course, course parts,
                ' subjects, papers in a subject and required documents. A user either gets all
                ' five or none of them.
                CourseToolStripMenuItem.Enabled = False
                PartsInCourseToolStripMenuItem.Enabled = False
                SubjectToolStripMenuItem.Enabled = False
                MNPapersInSubject.Enabled = False
                RequiredDocumentsSettingToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0420
            If CheckAuthentication(420, G__CURRENT_UID) = False Then
                FeeHeadCreationToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0430
            If CheckAuthentication(430, G__CURRENT_UID) = False Then
                SettingFHInReceiptToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0440
            If CheckAuthentication(440, G__CURRENT_UID) = False Then
                ' Code 440 disables both the installment setting item and the charges-on-subject
                ' setting item. The report-side charges-on-subject item falls under code 310
                ' instead.
                InstallmentSettingToolStripMenuItem.Enabled = False
                SettingChargesOnSubjectToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0450
            If CheckAuthentication(450, G__CURRENT_UID) = False Then
                ConcessionFormToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0452
            If CheckAuthentication(452, G__CURRENT_UID) = False Then
                AdditionalChargesToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0454
            If CheckAuthentication(454, G__CURRENT_UID) = False Then
                FeeAdjustmentToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0460
            If CheckAuthentication(CCCID.__SETTING, G__CURRENT_UID) = False Then
                ' mnSetup is the item that calls ShowSetupForm(GC__ADDNEW). Code 460 gates the
                ' setup form only through this item.
                mnSetup.Enabled = False

            End If

            'ITEM-CODE:0500
            If CheckAuthentication(500, G__CURRENT_UID) = False Then
                ' Backup, restore and connection each have their own code (500, 510, 520). A user
                ' can therefore be allowed to back up without being able to restore or to replace
                ' the connection string.
                BackupDatabaseToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0510
            If CheckAuthentication(510, G__CURRENT_UID) = False Then
                RestoreDatabaseToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0520
            If CheckAuthentication(520, G__CURRENT_UID) = False Then
                ' The handler for this item calls ReSetConnectionString, so denying code 520 keeps
                ' the user from changing the connection from this window.
                ConnectionToDatabaseToolStripMenuItem.Enabled = False


            End If

            'ITEM-CODE:0610
            If CheckAuthentication(610, G__CURRENT_UID) = False Then
                ' Form-sale receipts (610), submission slips (620), form-type setting (630) and
                ' test-exam date setting (633) are each gated separately, although their handlers
                ' all call Show* helpers with GC__ADDNEW.
                FormSaleReceiptToolStripMenuItem.Enabled = False
                ' The toolbar button and the menu item both call
                ' ShowFormSaleReceipt(GC__ADDNEW, 0), so they stay together under code 610.
                TSFormSelling.Enabled = False

            End If

            'ITEM-CODE:0620
            If CheckAuthentication(620, G__CURRENT_UID) = False Then
                FormSubmissionSlipToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0630
            If CheckAuthentication(630, G__CURRENT_UID) = False Then
                FormTypeSettingToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0633
            If CheckAuthentication(633, G__CURRENT_UID) = False Then
                TestExamDateSettingToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0640
            If CheckAuthentication(640, G__CURRENT_UID) = False Then
                ' ReportsToolStripMenuItem opens frmFormSellingReport and QueriesToolStripMenuItem
                ' opens frmFormSaleQuery. Codes 640 and 650 therefore gate those two forms.
                ReportsToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0650
            If CheckAuthentication(650, G__CURRENT_UID) = False Then
                QueriesToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0651
            If CheckAuthentication(651, G__CURRENT_UID) = False Then
                ' Codes 651 to 653 gate the merit-related items one by one, so each can be granted
                ' on its own.
                MNInteranceTestMarksEntry.Enabled = False

            End If

            'ITEM-CODE:0652
            If CheckAuthentication(652, G__CURRENT_UID) = False Then
                MNSheetLimits.Enabled = False

            End If

            'ITEM-CODE:0653
            If CheckAuthentication(653, G__CURRENT_UID) = False Then
                MNAdmissionMeritList.Enabled = False

            End If


            'ITEM-CODE:0700
            If CheckAuthentication(700, G__CURRENT_UID) = False Then
                ' Code 700 disables both the transport-point item and the
                ' change-of-transport-charge item. The transport form (710) and transport queries
                ' (720) are checked separately.
                TransportChargesToolStripMenuItem.Enabled = False
                ChangesInTransportationChargeToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0710
            If CheckAuthentication(710, G__CURRENT_UID) = False Then
                TransportationFormToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0720
            If CheckAuthentication(720, G__CURRENT_UID) = False Then
                TransportationQueriesToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0800
            If CheckAuthentication(800, G__CURRENT_UID) = False Then
                ReceiptVoucherToolStripMenuItem.Enabled = False
                ReceiptHeadsCreationToolStripMenuItem.Enabled = False
                ' TSReceiptVoucher and ReceiptVoucherToolStripMenuItem both call
                ' ShowReceiptVoucher(GC__ADDNEW, 0). Receipt head creation shares code 800 with
                ' them.
                TSReceiptVoucher.Enabled = False

            End If

            'ITEM-CODE:0850
            If CheckAuthentication(850, G__CURRENT_UID) = False Then
                ' The hostel master (850), hostel allotment (855) and hostel queries (860) are
                ' checked independently.
                HostelMasterToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0855
            If CheckAuthentication(855, G__CURRENT_UID) = False Then
                HostelAllotmentToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0860
            If CheckAuthentication(860, G__CURRENT_UID) = False Then
                QueriesOnHostel.Enabled = False

            End If

            'ITEM-CODE:0900
            If CheckAuthentication(900, G__CURRENT_UID) = False Then
                EnrollmentNumberFeedingToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0905
            If CheckAuthentication(905, G__CURRENT_UID) = False Then
                ' Code 905 disables the marks sheet item and RollNumberFeedingToolStripMenuItem.
                ' MNRollNumberFeeding falls under code 911 instead, so the two roll-number entries
                ' are gated independently of each other.
                MarksSheetToolStripMenuItem.Enabled = False
                RollNumberFeedingToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0910
            If CheckAuthentication(910, G__CURRENT_UID) = False Then
                ' Code 910 disables both nominal roll items together.
                mnNominalRollEmprovment.Enabled = False
                NominalRollToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0911
            If CheckAuthentication(911, G__CURRENT_UID) = False Then
                MNRollNumberFeeding.Enabled = False

            End If

            'ITEM-CODE:0912
            If CheckAuthentication(912, G__CURRENT_UID) = False Then
                MNAdmitCardPrinting.Enabled = False

            End If

            'ITEM-CODE:0913
            If CheckAuthentication(913, G__CURRENT_UID) = False Then
                MNVerificationSheetPrinting.Enabled = False

            End If

            'ITEM-CODE:0914
            If CheckAuthentication(914, G__CURRENT_UID) = False Then
                MNMarksSheetPrinting.Enabled = False

            End If

            'ITEM-CODE:0915
            If CheckAuthentication(915, G__CURRENT_UID) = False Then
                ExamDetailsToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0920
            If CheckAuthentication(920, G__CURRENT_UID) = False Then
                ' MarksEntryToolStripMenuItem is gated by 920 and mnMarksEntryForMarksSheet by
                ' 921, so the two marks-entry paths can be granted separately.
                MarksEntryToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0921
            If CheckAuthentication(921, G__CURRENT_UID) = False Then
                mnMarksEntryForMarksSheet.Enabled = False

            End If

            'ITEM-CODE:0925
            If CheckAuthentication(925, G__CURRENT_UID) = False Then
                QueriesOnExaminationToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0950
            If CheckAuthentication(950, G__CURRENT_UID) = False Then
                ' The character certificate (950), transfer certificate (955) and certification
                ' queries (960) each have their own check.
                CharacterCertificateToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:0955
            If CheckAuthentication(955, G__CURRENT_UID) = False Then
                TransferCertificateToolStripMenuItem.Enabled = False

            End If


            'ITEM-CODE:0960
            If CheckAuthentication(960, G__CURRENT_UID) = False Then
                QueryOnCertificationToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1000
            If CheckAuthentication(1000, G__CURRENT_UID) = False Then
                ' The ledger service codes (1000 to 1025) map one to one onto the accounting
                ' items, except for code 1015, which disables two.
                TransactionHeadsToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1005
            If CheckAuthentication(1005, G__CURRENT_UID) = False Then
                LedgerCreationToolStripMenuItem.Enabled = False

            End If


            'ITEM-CODE:1010
            If CheckAuthentication(1010, G__CURRENT_UID) = False Then
                LedgerTransactionToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1015
            If CheckAuthentication(1015, G__CURRENT_UID) = False Then
                ' Code 1015 disables both ledger display items. ShowLedgersToolStripMenuItem's
                ' handler calls ShowLedgers.
                ShowLedgersToolStripMenuItem.Enabled = False
                MNLedgerQuery.Enabled = False


            End If

            'ITEM-CODE:1020
            If CheckAuthentication(1020, G__CURRENT_UID) = False Then
                PostAmountToLedgersToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1025
            If CheckAuthentication(1025, G__CURRENT_UID) = False Then
                TransferLockerAmountToBankToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1050
            If CheckAuthentication(1050, G__CURRENT_UID) = False Then
                ' The mistake-correction panel is gated only by code 1050. No handler for it
                ' appears in this class.
                MistakeCorrectionPanelToolStripMenuItem.Enabled = False

            End If

            'ITEM-CODE:1060
            If CheckAuthentication(1060, G__CURRENT_UID) = False Then
                ' Daily attendance entry (1060), the attendance register (1061) and the monthly
                ' attendance report (1062) are each checked separately.
                MNDailyAttendanceEntry.Enabled = False

            End If

            'ITEM-CODE:1061
            If CheckAuthentication(1061, G__CURRENT_UID) = False Then
                MNAttendanceRegister.Enabled = False

            End If

            'ITEM-CODE:1062
            If CheckAuthentication(1062, G__CURRENT_UID) = False Then
                MNAttendanceReportMonthly.Enabled = False

            End If

            ' Payroll (part 001): its service codes as 001 checks them.
            If CheckAuthentication(825, G__CURRENT_UID) = False Then mnPayBandAndHRASetting.Enabled = False
            ' These single-line checks still run inside the non-admin branch, so ADMIN skips them
            ' as well.
            If CheckAuthentication(830, G__CURRENT_UID) = False Then mnIncrementInBasicPay.Enabled = False
            ' Code 920 is also checked above for MarksEntryToolStripMenuItem. One result from
            ' CheckAuthentication(920) therefore decides both that item and MnDeductionSetting.
            If CheckAuthentication(920, G__CURRENT_UID) = False Then MnDeductionSetting.Enabled = False
            If CheckAuthentication(940, G__CURRENT_UID) = False Then mnArrearBill.Enabled = False
            ' Code 950 is also checked above for CharacterCertificateToolStripMenuItem, so
            ' mnBonusBill and the character certificate item are granted or denied together.
            If CheckAuthentication(950, G__CURRENT_UID) = False Then mnBonusBill.Enabled = False
            ' ToolStripMenuItem2 is the item whose handler calls
            ' ModuleLinkLibrary.ShowPayBillMonthWiseReport. Code 1030 gates it.
            If CheckAuthentication(1030, G__CURRENT_UID) = False Then ToolStripMenuItem2.Enabled = False

        End If

    End Sub




    ''' <summary>
    ''' No check in BlockUnauthorisedServices touches mnChangePassword, so every logged-in user can
    ''' open the password form as a child of this window.
    ''' </summary>
    Private Sub mnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnChangePassword.Click
        frmChangePassword.MdiParent = Me
        frmChangePassword.Show()

    End Sub

    ''' <summary>
    ''' Once BlockUnauthorisedServices has run, only ADMIN reaches this handler, because the item is
    ''' disabled for every other UID without a service check.
    ''' </summary>
    Private Sub AddNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewUserToolStripMenuItem.Click
        ShowUserCreationForm(GC__ADDNEW)

    End Sub


    ''' <summary>
    ''' mnSetup is gated by the CCCID.__SETTING check, not by a numeric literal like the other
    ''' items, so which service code applies depends on that member's value.
    ''' </summary>
    Private Sub mnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSetup.Click
        ShowSetupForm(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' frmBackupSQLServer is shown without MdiParent, so it opens as a separate top-level window,
    ''' not inside this one. The restore handler below does the same.
    ''' </summary>
    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click
        frmBackupSQLServer.Show()

    End Sub

    Private Sub RestoreDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreDatabaseToolStripMenuItem.Click
        frmRestoreToSQLServer.Show()

    End Sub

    ''' <summary>
    ''' ReSetConnectionString reports success as a Boolean. On False the user gets a critical
    ''' message and the handler stops. On True the message asks for a restart, and this handler does
    ''' nothing else to reopen connections.
    ''' </summary>
    Private Sub ConnectionToDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionToDatabaseToolStripMenuItem.Click
        If ReSetConnectionString() = False Then
            MsgBox("Fail to make connection to the Database Server.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        MsgBox("Exit from software and restart again to get effect of new Database Connection.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Like user creation, this item is disabled for non-admin users without a code check, so only
    ''' ADMIN reaches the service-authentication form.
    ''' </summary>
    Private Sub AutheniticationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutheniticationToolStripMenuItem.Click
        frmServiceAuthentication.MdiParent = Me
        frmServiceAuthentication.Show()

    End Sub

    Private Sub UserManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Three handlers open frmImageManagement: this one, TSImageMngt_Click and
    ''' ManagePhotographToolStripMenuItem_Click_1. Each sets MdiParent before Show because a closed
    ''' default instance is recreated on next access, and the new instance needs its parent again.
    ''' </summary>
    Private Sub ImageManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageManagementToolStripMenuItem.Click
        frmImageManagement.MdiParent = Me
        frmImageManagement.Show()

    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so this window accepts no input until frmTerminalLock closes. No
    ''' service code gates the lock button.
    ''' </summary>
    Private Sub TSLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLock.Click
        frmTerminalLock.ShowDialog()

    End Sub

    Private Sub TSStudentProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSStudentProfile.Click
        ShowAdmissionForm(GC__ADDNEW, 0)

    End Sub

    ''' <summary>
    ''' The toolbar handlers in this group call the same Show* helpers, with the same trailing zero
    ''' arguments, as their menu counterparts. Changing the arguments on one route and not the other
    ''' would make the two routes open the form differently.
    ''' </summary>
    Private Sub TSFeeReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFeeReceipt.Click
        ShowFeeReceipt(GC__ADDNEW, 0, 0)

    End Sub

    Private Sub TSFeeReceiptGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFeeReceiptGen.Click
        ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)

    End Sub

    ''' <summary>
    ''' The receipt-voucher button shares code 800 with the menu item and with receipt-head
    ''' creation, so all three are enabled or disabled together.
    ''' </summary>
    Private Sub TSReceiptVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSReceiptVoucher.Click
        ShowReceiptVoucher(GC__ADDNEW, 0)

    End Sub

    Private Sub TSFormSelling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFormSelling.Click
        ShowFormSaleReceipt(GC__ADDNEW, 0)

    End Sub

    Private Sub TSImageMngt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSImageMngt.Click
        frmImageManagement.MdiParent = Me
        frmImageManagement.Show()

    End Sub

    ''' <summary>
    ''' The master-data handlers from here on pass only GC__ADDNEW, so each of these forms is opened
    ''' the same way no matter which user clicks.
    ''' </summary>
    Private Sub SessionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SessionToolStripMenuItem.Click
        ShowSessionForm(GC__ADDNEW)

    End Sub

    Private Sub CourseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseToolStripMenuItem.Click
        ShowCourseForm(GC__ADDNEW)

    End Sub

    Private Sub PartsInCourseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartsInCourseToolStripMenuItem.Click
        ShowCoursePartForm(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' This is the menu-side twin of TSStudentProfile_Click, with an identical call, so both
    ''' entries open the admission form the same way.
    ''' </summary>
    Private Sub AdmissionFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdmissionFormToolStripMenuItem.Click
        ShowAdmissionForm(GC__ADDNEW, 0)

    End Sub

    Private Sub UpgradationFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradationFormToolStripMenuItem.Click
        ShowUpgradationForm(GC__ADDNEW)

    End Sub

    Private Sub ManagePhotographToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManagePhotographToolStripMenuItem.Click
        frmImageManagement.MdiParent = Me
        frmImageManagement.Show()

    End Sub

    ''' <summary>
    ''' frmCourseChange is opened as a default instance parented to this window, not through a
    ''' library helper, so its MdiParent has to be set here before Show.
    ''' </summary>
    Private Sub ChangeCourseOfStudentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCourseOfStudentToolStripMenuItem.Click
        frmCourseChange.MdiParent = Me
        frmCourseChange.Show()

    End Sub

    Private Sub FormSaleReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSaleReceiptToolStripMenuItem.Click
        ShowFormSaleReceipt(GC__ADDNEW, 0)

    End Sub

    Private Sub FormSubmissionSlipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSubmissionSlipToolStripMenuItem.Click
        ShowFormSubmission(GC__ADDNEW)

    End Sub

    Private Sub FormTypeSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormTypeSettingToolStripMenuItem.Click
        ShowFormTypeSetting(GC__ADDNEW)

    End Sub

    Private Sub TestExamDateSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestExamDateSettingToolStripMenuItem.Click
        ShowTestExamDateSetting(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Code 640 gates this handler. It opens the form-selling report as an MDI child.
    ''' </summary>
    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click
        frmFormSellingReport.MdiParent = Me
        frmFormSellingReport.Show()

    End Sub

    Private Sub QueriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueriesToolStripMenuItem.Click
        frmFormSaleQuery.MdiParent = Me
        frmFormSaleQuery.Show()

    End Sub

    Private Sub SubjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectToolStripMenuItem.Click
        ShowCourseSubjectForm(GC__ADDNEW)

    End Sub

    Private Sub FeeReceiptFnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeReceiptFnToolStripMenuItem.Click
        ShowFeeReceipt(GC__ADDNEW, 0, 0)

    End Sub

    Private Sub FeeReceiptGeneralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeReceiptGeneralToolStripMenuItem.Click
        ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)

    End Sub

    Private Sub RefundVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefundVoucherToolStripMenuItem.Click
        ShowRefundVoucher(GC__ADDNEW, 0)

    End Sub


    Private Sub ReceiptVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptVoucherToolStripMenuItem.Click
        ShowReceiptVoucher(GC__ADDNEW, 0)

    End Sub

    Private Sub ReceiptHeadsCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptHeadsCreationToolStripMenuItem.Click
        ShowReceiptHeadCreation(GC__ADDNEW)

    End Sub

    Private Sub CashTransactionByFeeReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashTransactionByFeeReceiptToolStripMenuItem.Click
        ShowCashTransactionByFeeReceipt()

    End Sub

    ''' <summary>
    ''' No check in BlockUnauthorisedServices disables
    ''' CollectionSummaryByFeeVoucherToolStripMenuItem, so it stays as the designer left it for
    ''' every user.
    ''' </summary>
    Private Sub CollectionSummaryByFeeVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionSummaryByFeeVoucherToolStripMenuItem.Click
        ShowCollectionSummaryByFeeVoucher()

    End Sub

    ''' <summary>
    ''' The receipt-voucher and refund-voucher cash reports and the receipt-voucher head-wise
    ''' collection report below are likewise not disabled by any service check.
    ''' </summary>
    Private Sub CashTransactionByReceiptVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashTransactionByReceiptVoucherToolStripMenuItem.Click
        ShowCashTransactionByReceiptVoucher()

    End Sub

    Private Sub CashTransactionByRefundVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashTransactionByRefundVoucherToolStripMenuItem.Click
        ShowCashTransactionByRefundVoucher()

    End Sub

    Private Sub CollectionByReceiptVoucherHeadWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionByReceiptVoucherHeadWiseToolStripMenuItem.Click
        ShowCollectionReportByReceiptVoucher()

    End Sub

    ''' <summary>
    ''' Unlike the three reports above, this head-wise fee-receipt collection report is gated by
    ''' code 220.
    ''' </summary>
    Private Sub CollectionByFeeReceiptHeadWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionByFeeReceiptHeadWiseToolStripMenuItem.Click
        ShowCollectionReport()


    End Sub

    Private Sub StudentsFeeDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentsFeeDetailsToolStripMenuItem.Click
        ShowStudentFeeDetails()

    End Sub

    Private Sub StudentsLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentsLedgerToolStripMenuItem.Click
        ShowStudentLedger()

    End Sub

    ''' <summary>
    ''' Code 700 gates both this handler and the change-of-charge handler below. The transport form
    ''' uses a separate code, 710.
    ''' </summary>
    Private Sub TransportChargesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransportChargesToolStripMenuItem.Click
        ShowTransportPoint(GC__ADDNEW)

    End Sub

    Private Sub TransportationFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransportationFormToolStripMenuItem.Click
        ' ShowTransportAllowance takes a second argument, 0 here, in addition to GC__ADDNEW.
        ShowTransportAllowance(GC__ADDNEW, 0)

    End Sub

    Private Sub TransportationQueriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransportationQueriesToolStripMenuItem.Click
        frmTransportationQuery.MdiParent = Me
        frmTransportationQuery.Show()
    End Sub

    Private Sub ChangesInTransportationChargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangesInTransportationChargeToolStripMenuItem.Click
        ShowChangesInTransportationCharge(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' SendKeys.Send pushes an F1 keystroke to whichever control has focus. The help that appears
    ''' therefore depends on how the focused form handles F1, not on this handler.
    ''' </summary>
    Private Sub HelpFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFileToolStripMenuItem.Click
        SendKeys.Send("{F1}")

    End Sub

    Private Sub AboutProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutProductToolStripMenuItem.Click
        frmAboutProduct.MdiParent = Me
        frmAboutProduct.Show()

    End Sub

    ''' <summary>
    ''' Code 300 gates the student list. It opens as an MDI child through its default instance.
    ''' </summary>
    Private Sub StudentListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentListToolStripMenuItem.Click
        frmStudentList.MdiParent = Me
        frmStudentList.Show()

    End Sub

    ''' <summary>
    ''' This handler and the next two all show the same frmFeeStructure default instance. Which menu
    ''' item the user picked is not passed to the form.
    ''' </summary>
    Private Sub FeeStructureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeStructureToolStripMenuItem.Click
        frmFeeStructure.MdiParent = Me
        frmFeeStructure.Show()

    End Sub

    Private Sub ChargesOnSubjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargesOnSubjectToolStripMenuItem.Click
        frmFeeStructure.MdiParent = Me
        frmFeeStructure.Show()

    End Sub

    ''' <summary>
    ''' This item sits under code 320, while the two handlers above sit under 310, yet all three
    ''' open frmFeeStructure.
    ''' </summary>
    Private Sub ConcessionListToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcessionListToolStripMenuItem.Click
        frmFeeStructure.MdiParent = Me
        frmFeeStructure.Show()
    End Sub

    ''' <summary>
    ''' Code 322 gates the defaulter list.
    ''' </summary>
    Private Sub DefaulterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaulterListToolStripMenuItem.Click
        frmDefaulterList.MdiParent = Me
        frmDefaulterList.Show()

    End Sub


    ''' <summary>
    ''' Code 330 gates identification card printing.
    ''' </summary>
    Private Sub IdentificationCardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdentificationCardsToolStripMenuItem.Click
        frmCardPrinting.MdiParent = Me
        frmCardPrinting.Show()

    End Sub




    ''' <summary>
    ''' No service check disables QueryOnReceiptVoucherToolStripMenuItem.
    ''' </summary>
    Private Sub QueryOnReceiptVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueryOnReceiptVoucherToolStripMenuItem.Click
        frmQueriesOnReceiptVoucher.MdiParent = Me
        frmQueriesOnReceiptVoucher.Show()

    End Sub

    Private Sub CharacterCertificateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharacterCertificateToolStripMenuItem.Click
        ShowCharacterCertificateForm()

    End Sub

    Private Sub TransferCertificateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferCertificateToolStripMenuItem.Click
        ShowTransferCertificateForm()

    End Sub

    Private Sub QueryOnCertificationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueryOnCertificationToolStripMenuItem.Click
        frmQueriesOnCertification.MdiParent = Me
        frmQueriesOnCertification.Show()

    End Sub

    ''' <summary>
    ''' Exiting is handed to frmMenu.ExitPointFromSoftware, not done by closing this window, so the
    ''' toolbar exit runs whatever shutdown steps frmMenu performs.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        frmMenu.ExitPointFromSoftware()

    End Sub

    ''' <summary>
    ''' Transaction heads (1000), ledger creation (1005) and ledger transactions (1010) are each
    ''' gated by their own code in BlockUnauthorisedServices.
    ''' </summary>
    Private Sub TransactionHeadsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionHeadsToolStripMenuItem.Click
        ShowTransactionHeadsForm(GC__ADDNEW)

    End Sub

    Private Sub LedgerCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerCreationToolStripMenuItem.Click
        ShowLedgerCreationForm(GC__ADDNEW)

    End Sub

    Private Sub DetailsFeeRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsFeeRegisterToolStripMenuItem.Click
        ShowDetailsFeeRegister()

    End Sub

    Private Sub ShowLedgersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowLedgersToolStripMenuItem.Click
        ShowLedgers()

    End Sub


    ''' <summary>
    ''' Code 1020 gates posting amounts to ledgers.
    ''' </summary>
    Private Sub PostAmountToLedgersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAmountToLedgersToolStripMenuItem.Click
        ShowPostAmountToLedger()
    End Sub

    Private Sub LedgerTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerTransactionToolStripMenuItem.Click
        ShowLedgerTransactionForm(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Code 100 gates student categories. This is the first check in BlockUnauthorisedServices.
    ''' </summary>
    Private Sub StudentCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentCategoryToolStripMenuItem.Click
        ShowCategoryForm(GC__ADDNEW)

    End Sub

    Private Sub FeeHeadCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeHeadCreationToolStripMenuItem.Click
        ShowFeeHeadCreationForm(GC__ADDNEW)

    End Sub

    Private Sub SettingFHInReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingFHInReceiptToolStripMenuItem.Click
        ShowSettingHeadsInReceiptForm(GC__ADDNEW)

    End Sub

    Private Sub InstallmentSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallmentSettingToolStripMenuItem.Click
        ShowInstallmentSettingForm(GC__ADDNEW)

    End Sub

    Private Sub SettingChargesOnSubjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingChargesOnSubjectToolStripMenuItem.Click
        ShowChargeOnSubjectForm(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Unlike most master forms, the concession allowance helper receives a literal 0, not
    ''' GC__ADDNEW.
    ''' </summary>
    Private Sub ConcessionFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcessionFormToolStripMenuItem.Click
        ShowConcessionAllowance(0)

    End Sub

    ''' <summary>
    ''' Additional charges (452) and fee adjustment (454) take no arguments and are gated
    ''' separately.
    ''' </summary>
    Private Sub AdditionalChargesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdditionalChargesToolStripMenuItem.Click
        ShowAdditionalCharges()

    End Sub

    Private Sub FeeAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeeAdjustmentToolStripMenuItem.Click
        ShowFeeAdjustment()

    End Sub

    Private Sub RequiredDocumentsSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequiredDocumentsSettingToolStripMenuItem.Click
        ShowRequiredDocumentForm(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Code 915 gates exam details. The marks entry handler below is gated by 920.
    ''' </summary>
    Private Sub ExamDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamDetailsToolStripMenuItem.Click
        ShowExamsForm(GC__ADDNEW)

    End Sub

    Private Sub MarksEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarksEntryToolStripMenuItem.Click
        ShowMarksEntry(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Enrollment numbers (900) and roll numbers (905) pass GC__ADDNEW to their helpers.
    ''' </summary>
    Private Sub EnrollmentNumberFeedingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnrollmentNumberFeedingToolStripMenuItem.Click
        ShowEnrollmentNoFeeding(GC__ADDNEW)

    End Sub

    Private Sub RollNumberFeedingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RollNumberFeedingToolStripMenuItem.Click
        ShowRollNoFeeding(GC__ADDNEW)

    End Sub

    Private Sub HostelMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HostelMasterToolStripMenuItem.Click
        ShowHostelMaster(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' ShowHosteAllotment is called by that exact name. Code 855 gates this item.
    ''' </summary>
    Private Sub HostelAllotmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HostelAllotmentToolStripMenuItem.Click
        ShowHosteAllotment(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Code 130 gates the photograph uploader together with the image-management routes.
    ''' </summary>
    Private Sub PhotographUploaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotographUploaderToolStripMenuItem.Click
        ShowPhotographUploader(GC__ADDNEW)

    End Sub

    ''' <summary>
    ''' Code 860 gates hostel queries. The form opens as an MDI child.
    ''' </summary>
    Private Sub QueriesOnHostel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueriesOnHostel.Click
        frmQueriesOnHostel.MdiParent = Me
        frmQueriesOnHostel.Show()
    End Sub

    ''' <summary>
    ''' Code 925 gates examination queries, which open frmQueriesOnMarks.
    ''' </summary>
    Private Sub QueriesOnExaminationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueriesOnExaminationToolStripMenuItem.Click
        frmQueriesOnMarks.MdiParent = Me
        frmQueriesOnMarks.Show()
    End Sub

    ''' <summary>
    ''' ShowMarksSheetInfo receives a literal 0. Code 905 gates this item.
    ''' </summary>
    Private Sub MarksSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarksSheetToolStripMenuItem.Click
        ShowMarksSheetInfo(0)

    End Sub

#Region "Payroll (part 001)"
    ''' <summary>
    ''' Department creation has no service check in BlockUnauthorisedServices. These payroll
    ''' handlers call ModuleLinkLibrary by its full name even though the module is imported at the
    ''' top.
    ''' </summary>
    Private Sub DepartmentCreation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentCreation.Click
        Call ModuleLinkLibrary.ShowDepartmentForm(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Codes 825 and 830 gate the pay-band and basic-pay-increment items.
    ''' </summary>
    Private Sub mnPayBandAndHRASetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPayBandAndHRASetting.Click
        Call ModuleLinkLibrary.ShowPayBandSettingForm()
    End Sub

    Private Sub mnIncrementInBasicPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnIncrementInBasicPay.Click
        Call ModuleLinkLibrary.ShowIncrementInBasicPayForm()
    End Sub

    Private Sub MnDeductionSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnDeductionSetting.Click
        Call ModuleLinkLibrary.ShowDeductionSettingForm(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Arrear bills are gated by 940 and bonus bills by 950. Code 950 is shared with the character
    ''' certificate.
    ''' </summary>
    Private Sub mnArrearBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnArrearBill.Click
        Call ModuleLinkLibrary.ShowArrearPayBillForm()
    End Sub

    Private Sub mnBonusBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnBonusBill.Click
        Call ModuleLinkLibrary.ShowBonusPayBillForm()
    End Sub

    ''' <summary>
    ''' The NPS pre-details and NPS balance items are not disabled by any service check.
    ''' </summary>
    Private Sub mnNPSPreDetailsSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnNPSPreDetailsSetting.Click
        Call ModuleLinkLibrary.ShowNPSPreDetails()
    End Sub

    Private Sub MnNPSBallanceReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnNPSBallanceReport.Click
        Call ModuleLinkLibrary.ShowNPSBallanceReport()
    End Sub

    ''' <summary>
    ''' Code 1030 gates this month-wise pay bill report item.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Call ModuleLinkLibrary.ShowPayBillMonthWiseReport()
    End Sub

    ''' <summary>
    ''' The month-wise pay detail report has no service check, so it keeps its designer state for
    ''' every user.
    ''' </summary>
    Private Sub MonthWisePayDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWisePayDetailsToolStripMenuItem.Click
        Call ModuleLinkLibrary.ShowPayBillMonthWiseDetailReport()
    End Sub
#End Region
End Class
