Option Strict Off
Option Explicit On
Module ModuleLinkLibrary
    ''' <summary>
    ''' Mode shared through the module instead of a form property. Only ShowSetupForm writes it, so
    ''' it holds the last mode passed there until the next call.
    ''' </summary>
    Public G__OPERATION As Byte

    ''' <summary>
    ''' Mode codes passed as Operation. They are Short but the parameters are Byte, which compiles
    ''' only because Option Strict is Off. Any new code must stay within 0 to 255.
    ''' </summary>
    Public Const GC__ADDNEW As Short = 1
    Public Const GC__MODIFY As Short = 2
    Public Const GC__DELETE As Short = 3
    Public Const GC__QUIT As Short = 4
    Public Const GC__DISPLAY As Short = 5
    ''' <summary>
    ''' The same codes by name. VB names ignore case, so 001's Add/Modify/Delete are these; its
    ''' Show and 005's BROWSE are both the display mode.
    ''' </summary>
    Public Enum Operation As Byte
        ADD = GC__ADDNEW
        MODIFY = GC__MODIFY
        DELETE = GC__DELETE
        BROWSE = GC__DISPLAY
        Show = GC__DISPLAY
    End Enum
    Public Const ADDNEW As Byte = GC__ADDNEW, MODIFY As Byte = GC__MODIFY, DELETEREC As Byte = GC__DELETE
    Public G_LASTREGNO As String
    Public G_LINK_FEEVOUCHER As Boolean

#Region "SetupForms"

    ''' <summary>
    ''' Each call builds a new instance and shows it modeless, so several copies of the same screen
    ''' can be open at once and this call returns at once.
    ''' </summary>
    Public Sub ShowUserCreationForm(ByVal Operation As Byte)
        'Create Instance For User Creation Form
        With New frmUserCreation
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Unlike the other setup screens, the mode goes through G__OPERATION and not byteOperation, so
    ''' it must be set before the form is shown. ShowDialog uses the default instance and blocks
    ''' until that screen closes.
    ''' </summary>
    Public Sub ShowSetupForm(ByVal Operation As Byte)
        'Pass Creation Mode to Setup Form
        G__OPERATION = Operation
        'Show Setup Form
        frmSetup.ShowDialog()
    End Sub
    Public Sub ShowSessionForm(ByVal Operation As Byte)
        'Create Instance
        With New frmSession
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowCourseForm(ByVal Operation As Byte)
        'Create Instance
        With New frmCourse
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowSeetLimitsForm(ByVal Operation As Byte)
        'Create Instance
        With New frmSeetLimits
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCategoryForm(ByVal Operation As Byte)
        'Create Instance
        With New frmCategory
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCoursePartForm(ByVal Operation As Byte)
        'Create Instance
        With New frmCoursePart
            'Pass Creation Mode to Form
            .byteOperation = Operation

            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCourseSubjectForm(ByVal Operation As Byte)
        'Create Instance
        With New frmCourseSubject
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowPapersInSubjectForm(ByVal Operation As Byte)
        'Create Instance
        With New frmPapersSubject
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowSubjectSelectionSetForm(ByVal Operation As Byte)
        'Create Instance
        With New frmSubjectSelectionSetting
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowRequiredDocumentForm(ByVal Operation As Byte)
        'Create Instance
        With New frmRequiredDocument
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region
#Region "Admission"
    ''' <summary>
    ''' RegistrationNumber defaults to 0 when the caller gives none, and 0 is passed on to the form
    ''' as it stands.
    ''' </summary>
    Public Sub ShowAdmissionForm(ByVal Operation As Byte, Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmAdmission
            'Pass Creation Mode to Form
            .byteOperation = Operation
            'Pass Registration Number
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' No mode is passed here, only the registration number, which has no default and must be
    ''' given.
    ''' </summary>
    Public Sub ShowStudentAdditionalInfoForm(ByVal RegistrationNumber As Long)
        'Create Instance
        With New frmStudentAdditionalInfo
            'Pass Registration Number
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowUpgradationForm(ByVal Operation As Byte)
        'Create Instance
        With New frmUpgradation
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Opens the lookup list modally, so the line after ShowDialog runs only once the list is
    ''' closed.
    ''' </summary>
    Public Sub ShowFindAndSetRegistrationNo(ByRef RegistrationTextBox As TextBox)
        With New frmGetRegistrationNumberList

            'Show Form
            .ShowDialog()
            ' A number already typed in the box is kept, and the lookup result is written only
            ' when the box is blank or holds only spaces.
            If Trim(RegistrationTextBox.Text) = "" Then
                ' lngRegNo is turned into text by implicit conversion under Option Strict Off. For
                ' example, 1024 becomes "1024".
                RegistrationTextBox.Text = .lngRegNo
            End If
            .Dispose()
        End With
    End Sub
#End Region
#Region "Fee Voucher"

    ''' <summary>
    ''' VoucherNumber defaults to 0 when no voucher is named, and the form gets that 0 unchanged.
    ''' </summary>
    Public Sub ShowFormSaleReceipt(ByVal Operation As Byte, Optional ByVal VoucherNumber As Long = 0)
        'Create Instance
        With New frmFormSale
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngVoucherNumber = VoucherNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowFormSubmission(ByVal Operation As Byte)
        'Create Instance
        With New frmFormSubmission
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region

#Region "Fee Setting"

    Public Sub ShowFormTypeSetting(ByVal Operation As Byte)
        'Create Instance
        With New frmFormType
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowTestExamDateSetting(ByVal Operation As Byte)
        'Create Instance
        With New frmTestExamDateSetting
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowFeeHeadCreationForm(ByVal Operation As Byte)
        'Create Instance
        With New frmFeeHeadCreation
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowSettingHeadsInReceiptForm(ByVal Operation As Byte)
        'Create Instance
        With New frmSettingHeadsInReceipt1
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowInstallmentSettingForm(ByVal Operation As Byte)
        'Create Instance
        With New frmInstallmentSetting
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            AddHandler .FormClosing, AddressOf CloseAfterShow
            'Show Form
            .Show()
            RemoveHandler .FormClosing, AddressOf CloseAfterShow
        End With
    End Sub
    ''' <summary>
    ''' A child screen that closes itself in its own Load (a message, then Close) while Show runs:
    ''' under Mono, Show raises the screen's LocationChanged after its Load, and Mono's MDI code
    ''' then reads the MdiParent that the close has cleared, which throws and ends the program. The
    ''' close is therefore put off until Show has returned.
    ''' </summary>
    Private Sub CloseAfterShow(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        Dim screen As Form = sender
        RemoveHandler screen.FormClosing, AddressOf CloseAfterShow
        e.Cancel = True
        screen.BeginInvoke(New MethodInvoker(AddressOf screen.Close))
    End Sub
    Public Sub ShowChargeOnSubjectForm(ByVal Operation As Byte)
        'Create Instance
        With New frmChargesOnSubject
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region

#Region "Fee Receipt"
    ''' <summary>
    ''' Both numbers are optional and independent. A caller may pass a voucher, a registration
    ''' number, both, or neither, and any one not given reaches the form as 0.
    ''' </summary>
    Public Sub ShowFeeReceipt_Gen(ByVal Operation As Byte, Optional ByVal VoucherNumber As Long = 0, Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmFeeReceipt_Gen
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngVoucherNumber = VoucherNumber
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Same hand-off as ShowFeeReceipt_Gen, but it opens frmFeeReceipt instead.
    ''' </summary>
    Public Sub ShowFeeReceipt(ByVal Operation As Byte, Optional ByVal VoucherNumber As Long = 0, Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmFeeReceipt
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngVoucherNumber = VoucherNumber
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' No mode is passed, only the registration number, which is 0 when the caller gives none.
    ''' </summary>
    Public Sub ShowConcessionAllowance(Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmConcessionAllowance
            'Pass Registration Number
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowAdditionalCharges()
        'Create Instance
        With New frmAdditionalCharges
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Uses the default instance instead of New, so a second call brings back the same form while
    ''' it is still open rather than opening another copy.
    ''' </summary>
    Public Sub ShowFeeAdjustment()
        'Show Default Instance
        frmFeeAdjustment.MdiParent = MDIParent1
        frmFeeAdjustment.Show()

    End Sub

#End Region
#Region "Voucher"

    ''' <summary>
    ''' VoucherNumber is 0 when not given, and that value goes to the form as it stands.
    ''' </summary>
    Public Sub ShowRefundVoucher(ByVal Operation As Byte, Optional ByVal VoucherNumber As Long = 0)
        'Create Instance
        With New frmRefundVoucher
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngVoucherNumber = VoucherNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowReceiptVoucher(ByVal Operation As Byte, Optional ByVal VoucherNumber As Long = 0)
        'Create Instance
        With New frmReceiptVoucher
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngVoucherNumber = VoucherNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowReceiptHeadCreation(ByVal Operation As Byte)
        'Create Instance
        With New frmReceiptHeadCreation
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region

#Region "CashTransactions"


    Public Sub ShowCashTransactionByFeeReceipt()
        'Create Instance
        With New frmCashTransactionByFeeReceipt
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCollectionSummaryByFeeVoucher()
        'Create Instance
        With New frmCashCollectionSummary
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCashTransactionByReceiptVoucher()
        'Create Instance
        With New frmCashTransactionByReceiptVoucher
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowCashTransactionByRefundVoucher()
        'Create Instance
        With New frmCashTransactionByRefundVoucher
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Shown modally, so the caller waits here until the report screen is closed.
    ''' </summary>
    Public Sub ShowCollectionReport()
        'Create Instance
        With New frmCollectionReport
            'Show Form
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Public Sub ShowCollectionReportByReceiptVoucher()
        'Create Instance
        With New frmCollectionReportByReceiptVoucher
            'Show Form
            .ShowDialog()
        End With
    End Sub
#End Region
#Region "Student"

    ''' <summary>
    ''' Modal like the collection reports, so the menu cannot be used until this screen closes.
    ''' </summary>
    Public Sub ShowStudentFeeDetails()
        'Create Instance
        With New frmStudentFeeDetails
            'Show Form
            .ShowDialog()
        End With
    End Sub

    Public Sub ShowStudentLedger()
        'Create Instance
        With New frmStudentLedger
            'Show Form
            .ShowDialog()
        End With
    End Sub
    Public Sub ShowTransportPoint(ByVal Operation As Byte)
        'Create Instance
        With New frmTransportPoint
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowChangesInTransportationCharge(ByVal Operation As Byte)
        'Create Instance
        With New frmChangesInTransportationCharge
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' The only transport screen that also takes a registration number, which is 0 when not given.
    ''' </summary>
    Public Sub ShowTransportAllowance(ByVal Operation As Byte, Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmTransportAllowance
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub


    Public Sub ShowCharacterCertificateForm()
        'Create Instance
        With New frmCharacterCertificate
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowTransferCertificateForm()
        'Create Instance
        With New frmTransferCertificate
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region


#Region "Ledger"
    Public Sub ShowTransactionHeadsForm(ByVal Operation As Byte)
        'Create Instance
        With New frmLTHeads
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowLedgerCreationForm(ByVal Operation As Byte)
        'Create Instance
        With New frmLedgers
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowDetailsFeeRegister()
        'Create Instance
        With New frmDetailFeeRegister
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowSummaryFeeRegister()
        'Create Instance
        With New frmSummaryFeeRegister
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowLedgers()
        'Create Instance
        With New frmShowLedgers
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowPostAmountToLedger()
        'Create Instance
        With New frmPostAmountToLedgers
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowLedgerTransactionForm(ByVal Operation As Byte)
        'Create Instance
        With New frmLedgerTransaction
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region
#Region "Exams"
    Public Sub ShowExamsForm(ByVal Operation As Byte)
        'Create Instance
        With New frmExams
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowMarksEntry(ByVal Operation As Byte)
        'Create Instance
        With New frmExamMarks
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowInteranceTestMarksEntry(ByVal Operation As Byte)
        'Create Instance
        With New frmInteranceTestMarks
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowAdmissionMeritList(ByVal Operation As Byte)
        'Create Instance
        With New frmAdmissionList
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowRollNoFeeding(ByVal Operation As Byte)
        'Create Instance
        With New frmRollNoFeeding
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' No mode is passed, only the registration number, which is 0 when not given.
    ''' </summary>
    Public Sub ShowMarksSheetInfo(Optional ByVal RegistrationNumber As Long = 0)
        'Create Instance
        With New frmMarksSheetInfo
            'Pass Registration Number
            .lngRegistrationNumber = RegistrationNumber
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowEnrollmentNoFeeding(ByVal Operation As Byte)
        'Create Instance
        With New frmEnrollmentNoFeeding
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowPhotographUploader(ByVal Operation As Byte)
        'Create Instance
        With New frmPhotographUploader
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
#End Region

    Public Sub ShowHostelMaster(ByVal Operation As Byte)
        'Create Instance
        With New frmHostelMaster1
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowHosteAllotment(ByVal Operation As Byte)
        'Create Instance
        With New frmHostelAllotment
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowNominalRoll(ByVal Operation As Byte)
        'Create Instance
        With New frmNominalRole
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowMistakeCorrectionForm()
        'Create Instance
        With New frmMistakeCorrection
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowMarksEntryForMarksSheet(ByVal Operation As Byte)
        'Create Instance
        With New frmMarksOnMarksSheet
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' This form comes from the OBREVEXMarksSheetPrint namespace.
    ''' </summary>
    Public Sub ShowMarksSheetPrinting()
        'Create Instance
        With New OBREVEXMarksSheetPrint.frmMarksSheetPrinting
            ' Set before Show so the form opens as a child. MDIParent1 is its default instance and
            ' must be an MDI container, or setting this property throws.
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowFeeDistributionSetting(ByVal Operation As Byte)
        'Create Instance
        With New frmFeeDistributionSetting
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub
    Public Sub ShowFeeDistributionRegister()
        'Create Instance
        With New frmFeeDistributionRegister
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

    Public Sub ShowCourseVoucherSetting(ByVal Operation As Byte)
        'Create Instance
        With New frmSettingCourseVoucher
            'Pass Creation Mode to Form
            .byteOperation = Operation
            .MdiParent = MDIParent1
            'Show Form
            .Show()
        End With
    End Sub

#Region "Payroll"
    Public Sub ShowArrearPayBillForm()
        With New frmArrearBill
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowBonusPayBillForm()
        With New frmBonusBil
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowDeductionSettingForm(ByVal Operation As Byte)
        With New frmDeductionSetting
            .byteOperation = Operation
            .MdiParent = MDIParent1
            AddHandler .FormClosing, AddressOf CloseAfterShow
            .Show()
            RemoveHandler .FormClosing, AddressOf CloseAfterShow
        End With
    End Sub
    Public Sub ShowDepartmentForm(ByVal Operation As Byte)
        With New frmDepartment
            .ByteOperation = Operation
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowPayBandSettingForm()
        With New frmPayBandSetting
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowIncrementInBasicPayForm()
        With New frmIncrementInBasicPay
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowNPSPreDetails()
        With New frmNPSPreDetails
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowNPSBallanceReport()
        With New frmNPSBallenceReport
            .MdiParent = MDIParent1
            .Show()
        End With
    End Sub
    Public Sub ShowPayBillMonthWiseReport()
        With New frmPayBillMonthWiseReport
            .Show()
        End With
    End Sub
    Public Sub ShowPayBillMonthWiseDetailReport()
        With New frmPayBillMonthWiseDetailReport
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Like ShowFindAndSetRegistrationNo: the employee on the current row when the list is closed
    ''' with OK goes into a blank box.
    ''' </summary>
    Public Sub ShowFindAndSetEmpID(ByRef EmpIDTextBox As TextBox)
        With New frmEmployeeList
            .SqlStatement = "Select Emp_ID From PS_Employee Order By Emp_Name"
            .RefreshData()
            If .ShowDialog() = DialogResult.OK And Trim(EmpIDTextBox.Text) = "" And .Grid.CurrentRow IsNot Nothing Then
                EmpIDTextBox.Text = .Grid.CurrentRow.Cells(1).Value
            End If
        End With
    End Sub
#End Region

End Module
