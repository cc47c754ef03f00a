<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents TopStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSStudentProfile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSFormSelling As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSLock As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSImageMngt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSystemSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutheniticationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SessionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CourseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartsInCourseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormSellingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MistakeCorrectionPanelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdmissionFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpgradationFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManagePhotographToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeCourseOfStudentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormSaleReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormSubmissionSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormTypeSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNShowChalanDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeReceiptFnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefundVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptHeadsCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashTransactionByFeeReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionSummaryByFeeVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashTransactionByReceiptVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashTransactionByRefundVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionByReceiptVoucherHeadWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionByFeeReceiptHeadWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentsFeeDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentsLedgerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransportaionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransportChargesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransportationFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransportationQueriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangesInTransportationChargeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutProductToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QueriesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeStructureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConcessionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaulterListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdentificationCardsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueryOnReceiptVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CertificationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CharacterCertificateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferCertificateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueryOnCertificationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HostelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLedgers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionHeadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsFeeRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowLedgersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeHeadCreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingFHInReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallmentSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingChargesOnSubjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConcessionFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdditionalChargesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RequiredDocumentsSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnExaminations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExamDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarksEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnrollmentNumberFeedingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HostelMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HostelAllotmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RollNumberFeedingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhotographUploaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeReceiptGeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PostAmountToLedgersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueriesOnHostel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueriesOnExaminationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestExamDateSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargesOnSubjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarksSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NominalRollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferLockerAmountToBankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnNominalRollEmprovment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSFeeReceipt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSFeeReceiptGen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSReceiptVoucher As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MNViewLayoutSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MNDailyAttendanceEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNAttendanceRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MNAdmitCardPrinting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNRollNumberFeeding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNModuleSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNVerificationSheetPrinting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MNAttendanceReportMonthly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNPapersInSubject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMarksEntryForMarksSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNMarksSheetPrinting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNInteranceTestMarksEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSheetLimits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNAdmissionMeritList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNLedgerQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNFeeDifferenceList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNFeeDistributionSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNFeeDistributionRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSetVoucherForCourse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNFeeTally As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSummaryFeeRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnScholarRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowChalanDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSubjectSelectionSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSubjectsOptedList As System.Windows.Forms.ToolStripMenuItem
End Class
